Imports SAP.Middleware.Connector

Namespace RRXWS

    ''' <summary>Proxy of function group RRXWS (web items, views and renderers).</summary>
    Public Class BExGeneratedRRXWS
        Inherits BExGeneratedFunctionGroup

        ''' <summary>
        ''' Every parameter here is a table, so the call is send all, invoke, read all. Each table's
        ''' current rows are copied into the connector's table of the same name, and a table left as
        ''' Nothing goes out empty. After Invoke, each table is cleared and refilled from the
        ''' result, and a Nothing one is replaced by a new instance. Rows a caller leaves in these
        ''' tables before the call are sent as well, so pass them empty or as Nothing when only the
        ''' result is wanted.
        ''' </summary>
        Public Sub RRXWS_RENDERER_GET_I(ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_FIXVAL As RRXW1_FIXVALTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable, ByRef E_T_RETURN As BAPIRET2Table)
            ' CreateFunction raises the shared MetaDataCall flag while the connector looks the
            ' function up on NCoDestination, so NCoDestination must be set before any method of
            ' this proxy runs.
            Dim lFunction As RfcFunction = CreateFunction("RRXWS_RENDERER_GET_I")
            SetTable(lFunction, "E_T_ATTR_DEP", E_T_ATTR_DEP)
            SetTable(lFunction, "E_T_ATTRIBUTE", E_T_ATTRIBUTE)
            SetTable(lFunction, "E_T_FIXVAL", E_T_FIXVAL)
            SetTable(lFunction, "E_T_RENDERER", E_T_RENDERER)
            SetTable(lFunction, "E_T_RETURN", E_T_RETURN)
            ' Invoke raises the shared FunctionCall flag for the length of the round trip. Nothing
            ' the function returns can be read before this line, which is why every read comes
            ' after it.
            Invoke(lFunction)
            GetTable(lFunction, "E_T_ATTR_DEP", E_T_ATTR_DEP)
            GetTable(lFunction, "E_T_ATTRIBUTE", E_T_ATTRIBUTE)
            GetTable(lFunction, "E_T_FIXVAL", E_T_FIXVAL)
            GetTable(lFunction, "E_T_RENDERER", E_T_RENDERER)
            GetTable(lFunction, "E_T_RETURN", E_T_RETURN)
        End Sub

        ''' <summary>
        ''' The six scalar keys are sent as strings, and a key passed as Nothing goes out as "".
        ''' C_S_RETURN travels both ways: the caller's fields are sent in and the returned fields
        ''' come back. The HTML lines arrive in E_T_HTML.
        ''' </summary>
        Public Sub RRXWS_GET_ITEM_TAG(ByVal I_ITEM_NAME As String, ByVal I_ITEMID As String, ByVal I_VIEW_NAME As String, ByVal I_VIEWID As String, ByVal I_WBID_ITEM As String, ByVal I_WBID_VIEW As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_HTML As W3HTMLTable)
            Dim lFunction As RfcFunction = CreateFunction("RRXWS_GET_ITEM_TAG")
            SetValue(lFunction, "I_ITEM_NAME", I_ITEM_NAME)
            SetValue(lFunction, "I_ITEMID", I_ITEMID)
            SetValue(lFunction, "I_VIEW_NAME", I_VIEW_NAME)
            SetValue(lFunction, "I_VIEWID", I_VIEWID)
            SetValue(lFunction, "I_WBID_ITEM", I_WBID_ITEM)
            SetValue(lFunction, "I_WBID_VIEW", I_WBID_VIEW)
            ' SetStructure skips a return structure passed as Nothing and leaves the connector's
            ' own blank structure in place. A filled one has each of its properties copied into
            ' the field of the same name, with Nothing values sent as "".
            SetStructure(lFunction, "C_S_RETURN", C_S_RETURN)
            SetTable(lFunction, "E_T_HTML", E_T_HTML)
            Invoke(lFunction)
            ' GetStructure builds a new BAPIRET2 from the returned fields, and the ByRef
            ' assignment puts it in the caller's variable. The instance passed in is only read and
            ' is never changed. For example, passing Nothing still leaves a filled BAPIRET2 in the
            ' caller's variable after the call.
            C_S_RETURN = GetStructure(Of BAPIRET2)(lFunction, "C_S_RETURN")
            GetTable(lFunction, "E_T_HTML", E_T_HTML)
        End Sub

        ''' <summary>
        ''' E_SUBRC is output only: whatever the caller passes in is never sent. All three tables
        ''' are both sent and read back, including the I_T_PARAMS input.
        ''' </summary>
        Public Sub RRXWS_WEBPUBGETF4(ByRef E_SUBRC As Integer, ByRef E_T_CHAVT As RSWEBPUB_S_ATR_F4Table, ByRef E_T_HTML As W3HTMLTable, ByRef I_T_PARAMS As RSWEBPUB_S_PARAMETERTable)
            Dim lFunction As RfcFunction = CreateFunction("RRXWS_WEBPUBGETF4")
            SetTable(lFunction, "E_T_CHAVT", E_T_CHAVT)
            SetTable(lFunction, "E_T_HTML", E_T_HTML)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            ' The return code is read as an integer from the function's own exports after the
            ' call.
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_CHAVT", E_T_CHAVT)
            GetTable(lFunction, "E_T_HTML", E_T_HTML)
            ' Because I_T_PARAMS is refilled here, after the call the caller's parameter table
            ' holds the rows the function left in it, not the rows that were sent.
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' This call takes the same six keys as RRXWS_GET_ITEM_TAG but has no return structure. Its
        ''' only result is the E_T_ITEM table of lines.
        ''' </summary>
        Public Sub RRXWS_GET_ITEM_TAG_I(ByVal I_ITEM_NAME As String, ByVal I_ITEMID As String, ByVal I_VIEW_NAME As String, ByVal I_VIEWID As String, ByVal I_WBID_ITEM As String, ByVal I_WBID_VIEW As String, ByRef E_T_ITEM As W3HTMLTable)
            Dim lFunction As RfcFunction = CreateFunction("RRXWS_GET_ITEM_TAG_I")
            SetValue(lFunction, "I_ITEM_NAME", I_ITEM_NAME)
            SetValue(lFunction, "I_ITEMID", I_ITEMID)
            SetValue(lFunction, "I_VIEW_NAME", I_VIEW_NAME)
            SetValue(lFunction, "I_VIEWID", I_VIEWID)
            SetValue(lFunction, "I_WBID_ITEM", I_WBID_ITEM)
            SetValue(lFunction, "I_WBID_VIEW", I_WBID_VIEW)
            SetTable(lFunction, "E_T_ITEM", E_T_ITEM)
            Invoke(lFunction)
            GetTable(lFunction, "E_T_ITEM", E_T_ITEM)
        End Sub

        ''' <summary>
        ''' One table goes both ways. For example, if 2 rows are sent and the function leaves 5, the
        ''' caller's C_T_PARAMS holds those 5 after the call, in the order returned, and the 2 sent
        ''' rows are gone.
        ''' </summary>
        Public Sub RRXWS_WEB_PUB_GET_F4_LIST(ByRef E_SUBRC As Integer, ByRef C_T_PARAMS As RRXWS_S_F4_LISTTable)
            Dim lFunction As RfcFunction = CreateFunction("RRXWS_WEB_PUB_GET_F4_LIST")
            SetTable(lFunction, "C_T_PARAMS", C_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "C_T_PARAMS", C_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Three keys are sent as scalars. Messages come back as rows of E_T_RETURN rather than as
        ''' a single return structure, so a caller checks every row, not one TYPE field.
        ''' </summary>
        Public Sub RRXWS_LOAD_ITEM_I(ByVal I_ITEMID As String, ByVal I_VIEWID As String, ByVal I_WBID As String, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As BAPIRET2Table)
            Dim lFunction As RfcFunction = CreateFunction("RRXWS_LOAD_ITEM_I")
            SetValue(lFunction, "I_ITEMID", I_ITEMID)
            SetValue(lFunction, "I_VIEWID", I_VIEWID)
            SetValue(lFunction, "I_WBID", I_WBID)
            SetTable(lFunction, "E_T_CUSTOM_ATR", E_T_CUSTOM_ATR)
            SetTable(lFunction, "E_T_RENDER_ATR", E_T_RENDER_ATR)
            SetTable(lFunction, "E_T_RETURN", E_T_RETURN)
            Invoke(lFunction)
            GetTable(lFunction, "E_T_CUSTOM_ATR", E_T_CUSTOM_ATR)
            GetTable(lFunction, "E_T_RENDER_ATR", E_T_RENDER_ATR)
            GetTable(lFunction, "E_T_RETURN", E_T_RETURN)
        End Sub

        ''' <summary>
        ''' Five scalars, the C_S_RETURN structure and eleven tables are all set before the single
        ''' Invoke. After it, the return structure, E_SUBRC and every table are read back in the
        ''' same order as they were sent.
        ''' </summary>
        Public Sub RRXWS_SAVE_VIEW(ByVal I_DESCRIPTION As String, ByVal I_OVERWRITE As String, ByVal I_VIEWID As String, ByVal I_VIEWIDGLOBAL As String, ByVal I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_SUBRC As Integer, ByRef E_T_MSG As W3HTMLTable, ByRef I_T_ATR As RRX_ATRTable, ByRef I_T_CEL As RRX_CELTable, ByRef I_T_CON As RRX_CONTable, ByRef I_T_DIM As RRX_DIMTable, ByRef I_T_DRILL As RRX_DRILLTable, ByRef I_T_FAC As RRX_FACTable, ByRef I_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef I_T_MEM As RRX_MEMTable, ByRef I_T_PRPTYS As RRX_PROPERTIESTable, ByRef I_T_VAR As RRX_VARTable)
            Dim lFunction As RfcFunction = CreateFunction("RRXWS_SAVE_VIEW")
            SetValue(lFunction, "I_DESCRIPTION", I_DESCRIPTION)
            SetValue(lFunction, "I_OVERWRITE", I_OVERWRITE)
            SetValue(lFunction, "I_VIEWID", I_VIEWID)
            SetValue(lFunction, "I_VIEWIDGLOBAL", I_VIEWIDGLOBAL)
            SetValue(lFunction, "I_WBID", I_WBID)
            SetStructure(lFunction, "C_S_RETURN", C_S_RETURN)
            SetTable(lFunction, "E_T_MSG", E_T_MSG)
            SetTable(lFunction, "I_T_ATR", I_T_ATR)
            SetTable(lFunction, "I_T_CEL", I_T_CEL)
            SetTable(lFunction, "I_T_CON", I_T_CON)
            SetTable(lFunction, "I_T_DIM", I_T_DIM)
            SetTable(lFunction, "I_T_DRILL", I_T_DRILL)
            SetTable(lFunction, "I_T_FAC", I_T_FAC)
            SetTable(lFunction, "I_T_HRY_TYPES", I_T_HRY_TYPES)
            SetTable(lFunction, "I_T_MEM", I_T_MEM)
            SetTable(lFunction, "I_T_PRPTYS", I_T_PRPTYS)
            SetTable(lFunction, "I_T_VAR", I_T_VAR)
            Invoke(lFunction)
            ' Both results are taken from the exports only after Invoke. The C_S_RETURN object
            ' passed in is replaced, not updated.
            C_S_RETURN = GetStructure(Of BAPIRET2)(lFunction, "C_S_RETURN")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_MSG", E_T_MSG)
            ' Every I_T_ table is cleared and refilled after the save. GetTable clears the very
            ' object the caller holds, so any other reference to a sent table sees the new rows
            ' too. A caller that still needs the rows it sent must copy them first.
            GetTable(lFunction, "I_T_ATR", I_T_ATR)
            GetTable(lFunction, "I_T_CEL", I_T_CEL)
            GetTable(lFunction, "I_T_CON", I_T_CON)
            GetTable(lFunction, "I_T_DIM", I_T_DIM)
            GetTable(lFunction, "I_T_DRILL", I_T_DRILL)
            GetTable(lFunction, "I_T_FAC", I_T_FAC)
            GetTable(lFunction, "I_T_HRY_TYPES", I_T_HRY_TYPES)
            GetTable(lFunction, "I_T_MEM", I_T_MEM)
            GetTable(lFunction, "I_T_PRPTYS", I_T_PRPTYS)
            GetTable(lFunction, "I_T_VAR", I_T_VAR)
        End Sub

        ''' <summary>
        ''' This saves the item and reports through the C_S_RETURN structure. Its two attribute
        ''' tables are sent and then replaced with what the function returns.
        ''' </summary>
        Public Sub RRXWS_SAVE_ITEM(ByVal I_ITEMID As String, ByVal I_VIEWID As String, ByVal I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef I_T_CUSTOM_ATR As BAPICONTENTable, ByRef I_T_NAMED_ATR As RRXWS_RENDER_ATRTable)
            Dim lFunction As RfcFunction = CreateFunction("RRXWS_SAVE_ITEM")
            SetValue(lFunction, "I_ITEMID", I_ITEMID)
            SetValue(lFunction, "I_VIEWID", I_VIEWID)
            SetValue(lFunction, "I_WBID", I_WBID)
            SetStructure(lFunction, "C_S_RETURN", C_S_RETURN)
            SetTable(lFunction, "I_T_CUSTOM_ATR", I_T_CUSTOM_ATR)
            SetTable(lFunction, "I_T_NAMED_ATR", I_T_NAMED_ATR)
            Invoke(lFunction)
            C_S_RETURN = GetStructure(Of BAPIRET2)(lFunction, "C_S_RETURN")
            GetTable(lFunction, "I_T_CUSTOM_ATR", I_T_CUSTOM_ATR)
            GetTable(lFunction, "I_T_NAMED_ATR", I_T_NAMED_ATR)
        End Sub

        ''' <summary>
        ''' Unlike its neighbours, this call uses the table classes RSWEBPUB_T_ATR_F4, RRXW3THTML,
        ''' BICS_PROV_T_MESSAGE and RSWEBPUB_T_PARAMETER. Their rows are the same as some of the
        ''' other classes, but GetTable needs the declared type to create a new table when one is
        ''' passed as Nothing. I_PARAMMETADATA is sent only and is never read back.
        ''' </summary>
        Public Sub RRXWS_WEBPUBGETVH(ByVal I_CONTEXTXML As String, ByVal I_OBJECTXML As String, ByVal I_PARAMMETADATA As RSZWMD_X_ITEMPARAM, ByVal I_PARAMXPATH As String, ByVal I_TMPLID As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_MESSAGES As String, ByRef E_RESULT As String, ByRef E_SUBRC As Integer, ByRef E_T_CHAVT As RSWEBPUB_T_ATR_F4, ByRef E_T_HTML As RRXW3THTML, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef I_T_PARAMS As RSWEBPUB_T_PARAMETER)
            Dim lFunction As RfcFunction = CreateFunction("RRXWS_WEBPUBGETVH")
            SetValue(lFunction, "I_CONTEXTXML", I_CONTEXTXML)
            SetValue(lFunction, "I_OBJECTXML", I_OBJECTXML)
            ' A Nothing metadata structure is skipped, so the connector sends its own blank one.
            SetStructure(lFunction, "I_PARAMMETADATA", I_PARAMMETADATA)
            SetValue(lFunction, "I_PARAMXPATH", I_PARAMXPATH)
            SetValue(lFunction, "I_TMPLID", I_TMPLID)
            SetTable(lFunction, "E_T_CHAVT", E_T_CHAVT)
            SetTable(lFunction, "E_T_HTML", E_T_HTML)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            ' The three text results and E_SUBRC are outputs only. Their incoming values are
            ' ignored and overwritten from the function's exports.
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            E_MESSAGES = lFunction.GetString("E_MESSAGES")
            E_RESULT = lFunction.GetString("E_RESULT")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_CHAVT", E_T_CHAVT)
            GetTable(lFunction, "E_T_HTML", E_T_HTML)
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Three keys select the view, and nine E_ tables receive its parts. As everywhere in this
        ''' proxy, rows already in those tables are sent before the call and then discarded when the
        ''' tables are refilled.
        ''' </summary>
        Public Sub RRXWS_LOAD_VIEW(ByVal I_OBJVERS As String, ByVal I_VIEWID As String, ByVal I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_ATR As RRX_ATRTable, ByRef E_T_CEL As RRX_CELTable, ByRef E_T_CON As RRX_CONTable, ByRef E_T_DIM As RRX_DIMTable, ByRef E_T_FAC As RRX_FACTable, ByRef E_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef E_T_MEM As RRX_MEMTable, ByRef E_T_PRPTYS As RRX_PROPERTIESTable, ByRef E_T_VAR As RRX_VARTable)
            Dim lFunction As RfcFunction = CreateFunction("RRXWS_LOAD_VIEW")
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            SetValue(lFunction, "I_VIEWID", I_VIEWID)
            SetValue(lFunction, "I_WBID", I_WBID)
            SetStructure(lFunction, "C_S_RETURN", C_S_RETURN)
            SetTable(lFunction, "E_T_ATR", E_T_ATR)
            SetTable(lFunction, "E_T_CEL", E_T_CEL)
            SetTable(lFunction, "E_T_CON", E_T_CON)
            SetTable(lFunction, "E_T_DIM", E_T_DIM)
            SetTable(lFunction, "E_T_FAC", E_T_FAC)
            SetTable(lFunction, "E_T_HRY_TYPES", E_T_HRY_TYPES)
            SetTable(lFunction, "E_T_MEM", E_T_MEM)
            SetTable(lFunction, "E_T_PRPTYS", E_T_PRPTYS)
            SetTable(lFunction, "E_T_VAR", E_T_VAR)
            Invoke(lFunction)
            C_S_RETURN = GetStructure(Of BAPIRET2)(lFunction, "C_S_RETURN")
            GetTable(lFunction, "E_T_ATR", E_T_ATR)
            GetTable(lFunction, "E_T_CEL", E_T_CEL)
            GetTable(lFunction, "E_T_CON", E_T_CON)
            GetTable(lFunction, "E_T_DIM", E_T_DIM)
            GetTable(lFunction, "E_T_FAC", E_T_FAC)
            GetTable(lFunction, "E_T_HRY_TYPES", E_T_HRY_TYPES)
            GetTable(lFunction, "E_T_MEM", E_T_MEM)
            GetTable(lFunction, "E_T_PRPTYS", E_T_PRPTYS)
            GetTable(lFunction, "E_T_VAR", E_T_VAR)
        End Sub

        ''' <summary>
        ''' This is the only method here with no table or structure. Five strings are sent, and the
        ''' single integer E_RETURN is read after the call.
        ''' </summary>
        Public Sub RRXWS_PUBLISH_OBJECT(ByVal I_EXTMODUL As String, ByVal I_ITSTYPE As String, ByVal I_MODULPOOL As String, ByVal I_SERVICE As String, ByVal I_THEME As String, ByRef E_RETURN As Integer)
            Dim lFunction As RfcFunction = CreateFunction("RRXWS_PUBLISH_OBJECT")
            SetValue(lFunction, "I_EXTMODUL", I_EXTMODUL)
            SetValue(lFunction, "I_ITSTYPE", I_ITSTYPE)
            SetValue(lFunction, "I_MODULPOOL", I_MODULPOOL)
            SetValue(lFunction, "I_SERVICE", I_SERVICE)
            SetValue(lFunction, "I_THEME", I_THEME)
            Invoke(lFunction)
            E_RETURN = lFunction.GetInt("E_RETURN")
        End Sub

        ''' <summary>
        ''' Two strings are sent, and twenty tables are sent and then refilled. E_FORCE_STATEFULL is
        ''' a plain text output. Three parameters share RRX_AXIS_DATATable and two share
        ''' RRX_ATTR_DATATable, so each must get its own instance, as the next comment shows.
        ''' </summary>
        Public Sub RRXWS_GET_RENDERER_INPUT_FLAT(ByVal I_ITEMID As String, ByVal I_PAGENO As String, ByRef E_FORCE_STATEFULL As String, ByRef E_T_ATR As RRX_ATRTable, ByRef E_T_ATTR_DATA_COLUMNS As RRX_ATTR_DATATable, ByRef E_T_ATTR_DATA_ROWS As RRX_ATTR_DATATable, ByRef E_T_AXIS_ATTRS As RRX_AXIS_ATTRSTable, ByRef E_T_AXIS_CHARS As RRX_AXIS_CHARSTable, ByRef E_T_AXIS_DATA_COLUMNS As RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_ROWS As RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_SLICER As RRX_AXIS_DATATable, ByRef E_T_AXIS_INFO As RRX_AXIS_INFOTable, ByRef E_T_CEL As RRX_CELTable, ByRef E_T_CELL_DATA As BAPI6111CDTable, ByRef E_T_CON As RRX_CONTable, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_DIM As RRX_DIMTable, ByRef E_T_FAC As RRX_FACTable, ByRef E_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef E_T_MEM As RRX_MEMTable, ByRef E_T_NAMED_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_PRPTYS As RRX_PROPERTIESTable, ByRef E_T_VAR As RRX_VARTable)
            Dim lFunction As RfcFunction = CreateFunction("RRXWS_GET_RENDERER_INPUT_FLAT")
            SetValue(lFunction, "I_ITEMID", I_ITEMID)
            SetValue(lFunction, "I_PAGENO", I_PAGENO)
            SetTable(lFunction, "E_T_ATR", E_T_ATR)
            SetTable(lFunction, "E_T_ATTR_DATA_COLUMNS", E_T_ATTR_DATA_COLUMNS)
            SetTable(lFunction, "E_T_ATTR_DATA_ROWS", E_T_ATTR_DATA_ROWS)
            SetTable(lFunction, "E_T_AXIS_ATTRS", E_T_AXIS_ATTRS)
            SetTable(lFunction, "E_T_AXIS_CHARS", E_T_AXIS_CHARS)
            SetTable(lFunction, "E_T_AXIS_DATA_COLUMNS", E_T_AXIS_DATA_COLUMNS)
            SetTable(lFunction, "E_T_AXIS_DATA_ROWS", E_T_AXIS_DATA_ROWS)
            SetTable(lFunction, "E_T_AXIS_DATA_SLICER", E_T_AXIS_DATA_SLICER)
            SetTable(lFunction, "E_T_AXIS_INFO", E_T_AXIS_INFO)
            SetTable(lFunction, "E_T_CEL", E_T_CEL)
            SetTable(lFunction, "E_T_CELL_DATA", E_T_CELL_DATA)
            SetTable(lFunction, "E_T_CON", E_T_CON)
            SetTable(lFunction, "E_T_CUSTOM_ATR", E_T_CUSTOM_ATR)
            SetTable(lFunction, "E_T_DIM", E_T_DIM)
            SetTable(lFunction, "E_T_FAC", E_T_FAC)
            SetTable(lFunction, "E_T_HRY_TYPES", E_T_HRY_TYPES)
            SetTable(lFunction, "E_T_MEM", E_T_MEM)
            SetTable(lFunction, "E_T_NAMED_ATR", E_T_NAMED_ATR)
            SetTable(lFunction, "E_T_PRPTYS", E_T_PRPTYS)
            SetTable(lFunction, "E_T_VAR", E_T_VAR)
            Invoke(lFunction)
            ' The incoming value of E_FORCE_STATEFULL is never sent. It is only set from the
            ' export.
            E_FORCE_STATEFULL = lFunction.GetString("E_FORCE_STATEFULL")
            GetTable(lFunction, "E_T_ATR", E_T_ATR)
            GetTable(lFunction, "E_T_ATTR_DATA_COLUMNS", E_T_ATTR_DATA_COLUMNS)
            GetTable(lFunction, "E_T_ATTR_DATA_ROWS", E_T_ATTR_DATA_ROWS)
            GetTable(lFunction, "E_T_AXIS_ATTRS", E_T_AXIS_ATTRS)
            GetTable(lFunction, "E_T_AXIS_CHARS", E_T_AXIS_CHARS)
            ' GetTable clears the passed object before filling it. If one instance is passed for
            ' both rows and slicer, the later read wins, and both variables end up holding only
            ' the slicer rows.
            GetTable(lFunction, "E_T_AXIS_DATA_COLUMNS", E_T_AXIS_DATA_COLUMNS)
            GetTable(lFunction, "E_T_AXIS_DATA_ROWS", E_T_AXIS_DATA_ROWS)
            GetTable(lFunction, "E_T_AXIS_DATA_SLICER", E_T_AXIS_DATA_SLICER)
            GetTable(lFunction, "E_T_AXIS_INFO", E_T_AXIS_INFO)
            GetTable(lFunction, "E_T_CEL", E_T_CEL)
            GetTable(lFunction, "E_T_CELL_DATA", E_T_CELL_DATA)
            GetTable(lFunction, "E_T_CON", E_T_CON)
            GetTable(lFunction, "E_T_CUSTOM_ATR", E_T_CUSTOM_ATR)
            GetTable(lFunction, "E_T_DIM", E_T_DIM)
            GetTable(lFunction, "E_T_FAC", E_T_FAC)
            GetTable(lFunction, "E_T_HRY_TYPES", E_T_HRY_TYPES)
            GetTable(lFunction, "E_T_MEM", E_T_MEM)
            GetTable(lFunction, "E_T_NAMED_ATR", E_T_NAMED_ATR)
            GetTable(lFunction, "E_T_PRPTYS", E_T_PRPTYS)
            GetTable(lFunction, "E_T_VAR", E_T_VAR)
        End Sub

        ''' <summary>
        ''' This sends the folder rows in I_T_FOLDER and gets back version rows in E_T_VERSION, with
        ''' E_SUBRC as the integer result. I_T_FOLDER is refilled too.
        ''' </summary>
        Public Sub RRXWS_MIME_EXPORT(ByRef E_SUBRC As Integer, ByRef E_T_VERSION As RSZ_PUBL_MIME_VERSIONTable, ByRef I_T_FOLDER As RSZ_PUBL_MIME_EXPORTTable)
            Dim lFunction As RfcFunction = CreateFunction("RRXWS_MIME_EXPORT")
            SetTable(lFunction, "E_T_VERSION", E_T_VERSION)
            SetTable(lFunction, "I_T_FOLDER", I_T_FOLDER)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_VERSION", E_T_VERSION)
            GetTable(lFunction, "I_T_FOLDER", I_T_FOLDER)
        End Sub

        ''' <summary>
        ''' This is the same inputs as RRXWS_SAVE_ITEM, but messages come back as rows of E_T_RETURN
        ''' instead of a C_S_RETURN structure.
        ''' </summary>
        Public Sub RRXWS_SAVE_ITEM_I(ByVal I_ITEMID As String, ByVal I_VIEWID As String, ByVal I_WBID As String, ByRef E_T_RETURN As BAPIRET2Table, ByRef I_T_CUSTOM_ATR As BAPICONTENTable, ByRef I_T_NAMED_ATR As RRXWS_RENDER_ATRTable)
            Dim lFunction As RfcFunction = CreateFunction("RRXWS_SAVE_ITEM_I")
            SetValue(lFunction, "I_ITEMID", I_ITEMID)
            SetValue(lFunction, "I_VIEWID", I_VIEWID)
            SetValue(lFunction, "I_WBID", I_WBID)
            SetTable(lFunction, "E_T_RETURN", E_T_RETURN)
            SetTable(lFunction, "I_T_CUSTOM_ATR", I_T_CUSTOM_ATR)
            SetTable(lFunction, "I_T_NAMED_ATR", I_T_NAMED_ATR)
            Invoke(lFunction)
            GetTable(lFunction, "E_T_RETURN", E_T_RETURN)
            GetTable(lFunction, "I_T_CUSTOM_ATR", I_T_CUSTOM_ATR)
            GetTable(lFunction, "I_T_NAMED_ATR", I_T_NAMED_ATR)
        End Sub

        ''' <summary>
        ''' E_RETURN is never sent, because there is no SetStructure for it. The value passed in is
        ''' ignored and replaced by a new BAPIRET2 read from the exports.
        ''' </summary>
        Public Sub RRXWS_RENDERER_GET(ByVal I_PUBLISHER As String, ByRef E_RETURN As BAPIRET2, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_RENDERER As RRXWS_RENDERERTable)
            Dim lFunction As RfcFunction = CreateFunction("RRXWS_RENDERER_GET")
            SetValue(lFunction, "I_PUBLISHER", I_PUBLISHER)
            SetTable(lFunction, "E_T_ATTR_DEP", E_T_ATTR_DEP)
            SetTable(lFunction, "E_T_ATTRIBUTE", E_T_ATTRIBUTE)
            SetTable(lFunction, "E_T_RENDERER", E_T_RENDERER)
            Invoke(lFunction)
            ' A new object is built on every call, even when the function leaves the return fields
            ' blank.
            E_RETURN = GetStructure(Of BAPIRET2)(lFunction, "E_RETURN")
            GetTable(lFunction, "E_T_ATTR_DEP", E_T_ATTR_DEP)
            GetTable(lFunction, "E_T_ATTRIBUTE", E_T_ATTRIBUTE)
            GetTable(lFunction, "E_T_RENDERER", E_T_RENDERER)
        End Sub

        ''' <summary>
        ''' Five keys are sent. C_S_RETURN goes both ways, and the two attribute tables are refilled
        ''' with the loaded item's rows.
        ''' </summary>
        Public Sub RRXWS_LOAD_ITEM(ByVal I_ITEMID As String, ByVal I_OBJVERS As String, ByVal I_PUBLISHER As String, ByVal I_VIEWID As String, ByVal I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable)
            Dim lFunction As RfcFunction = CreateFunction("RRXWS_LOAD_ITEM")
            SetValue(lFunction, "I_ITEMID", I_ITEMID)
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            SetValue(lFunction, "I_PUBLISHER", I_PUBLISHER)
            SetValue(lFunction, "I_VIEWID", I_VIEWID)
            SetValue(lFunction, "I_WBID", I_WBID)
            SetStructure(lFunction, "C_S_RETURN", C_S_RETURN)
            SetTable(lFunction, "E_T_CUSTOM_ATR", E_T_CUSTOM_ATR)
            SetTable(lFunction, "E_T_RENDER_ATR", E_T_RENDER_ATR)
            Invoke(lFunction)
            C_S_RETURN = GetStructure(Of BAPIRET2)(lFunction, "C_S_RETURN")
            GetTable(lFunction, "E_T_CUSTOM_ATR", E_T_CUSTOM_ATR)
            GetTable(lFunction, "E_T_RENDER_ATR", E_T_RENDER_ATR)
        End Sub

    End Class

    ''' <summary>
    ''' In these row and structure classes, each public property is looked up in the connector by
    ''' its exact name when sending and when reading, so renaming or adding a property changes which
    ''' field is read or written.
    ''' </summary>
    Public Class BAPI6111CD
        ''' <summary>
        ''' Every property starts as "", so a row created and sent unchanged goes out with blank
        ''' fields, and ToDataSet never meets Nothing in such a row. All properties here are String,
        ''' so CopyFrom reads each one with GetString.
        ''' </summary>
        Public Property CELL_ORDINAL As String = ""
        Public Property VALUE As String = ""
        Public Property FORMATTED_VALUE As String = ""
    End Class

    Public Class BAPICONTEN
        Public Property NAME As String = ""
        Public Property VALUE As String = ""
    End Class

    ''' <summary>
    ''' This type serves both as the single return structure filled by GetStructure and as the row
    ''' type of BAPIRET2Table.
    ''' </summary>
    Public Class BAPIRET2
        Public Property TYPE As String = ""
        Public Property ID As String = ""
        Public Property NUMBER As String = ""
        Public Property MESSAGE As String = ""
    End Class

    Public Class BICS_PROV_S_MESSAGE
        Public Property MSGTY As String = ""
        Public Property MSGID As String = ""
        Public Property MSGNO As String = ""
        Public Property MESSAGE As String = ""
    End Class

    Public Class RRX_ATR
        Public Property IOBJNM As String = ""
        Public Property ATTRINM As String = ""
        Public Property TXTLG As String = ""
    End Class

    ''' <summary>
    ''' Two parameters of RRXWS_GET_RENDERER_INPUT_FLAT, the columns and the rows, use rows of this
    ''' type.
    ''' </summary>
    Public Class RRX_ATTR_DATA
        Public Property TUPLE_ORDINAL As String = ""
        Public Property ATTRINM As String = ""
        Public Property CHAVL As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RRX_AXIS_ATTRS
        Public Property AXIS As String = ""
        Public Property IOBJNM As String = ""
        Public Property ATTRINM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RRX_AXIS_CHARS
        Public Property AXIS As String = ""
        Public Property IOBJNM As String = ""
        Public Property TXTLG As String = ""
    End Class

    ''' <summary>
    ''' Three parameters of RRXWS_GET_RENDERER_INPUT_FLAT use rows of this type: columns, rows and
    ''' slicer.
    ''' </summary>
    Public Class RRX_AXIS_DATA
        Public Property TUPLE_ORDINAL As String = ""
        Public Property IOBJNM As String = ""
        Public Property CHAVL As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RRX_AXIS_INFO
        Public Property AXIS As String = ""
        Public Property NCHARS As String = ""
        Public Property NCOORDS As String = ""
    End Class

    Public Class RRX_CEL
        Public Property CELLID As String = ""
        Public Property ELTUID As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RRX_CON
        Public Property CONID As String = ""
        Public Property ACTIVE As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RRX_DIM
        Public Property IOBJNM As String = ""
        Public Property TXTLG As String = ""
        Public Property AXIS As String = ""
    End Class

    Public Class RRX_DRILL
        Public Property IOBJNM As String = ""
        Public Property AXIS As String = ""
        Public Property POSIT As String = ""
    End Class

    Public Class RRX_FAC
        Public Property ELTUID As String = ""
        Public Property IOBJNM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RRX_HRY_TYPES
        Public Property IOBJNM As String = ""
        Public Property HIENM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RRX_MEM
        Public Property IOBJNM As String = ""
        Public Property CHAVL As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RRX_PROPERTIES
        Public Property NAME As String = ""
        Public Property VALUE As String = ""
    End Class

    ''' <summary>
    ''' The six properties are sent and read in declaration order only as far as GetProperties
    ''' returns them. Matching is by name, not position.
    ''' </summary>
    Public Class RRX_VAR
        Public Property VNAM As String = ""
        Public Property IOBJNM As String = ""
        Public Property SIGN As String = ""
        Public Property OPT As String = ""
        Public Property LOW As String = ""
        Public Property HIGH As String = ""
    End Class

    Public Class RRXW1_FIXVAL
        Public Property KEY As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RRXWS_ATTRIBUTE
        Public Property RENDERER As String = ""
        Public Property ATTRIBUTE As String = ""
        Public Property TEXT As String = ""
        Public Property TYPE As String = ""
    End Class

    Public Class RRXWS_RENDER_ATR
        Public Property NAME As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RRXWS_RENDERER
        Public Property RENDERER As String = ""
        Public Property TEXT As String = ""
        Public Property PUBLISHER As String = ""
    End Class

    Public Class RRXWS_RENDERER_DEP
        Public Property RENDERER As String = ""
        Public Property ATTRIBUTE As String = ""
        Public Property DEP_ATTRIBUTE As String = ""
        Public Property DEP_VALUE As String = ""
    End Class

    Public Class RRXWS_S_F4_LIST
        Public Property NAME As String = ""
        Public Property VALUE As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RSWEBPUB_S_ATR_F4
        Public Property ATTRINM As String = ""
        Public Property KEY As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RSWEBPUB_S_PARAMETER
        Public Property NAME As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RSZ_PUBL_MIME_EXPORT
        Public Property FOLDER As String = ""
        Public Property RECURSIVE As String = ""
    End Class

    Public Class RSZ_PUBL_MIME_VERSION
        Public Property FOLDER As String = ""
        Public Property FILENAME As String = ""
        Public Property VERSION As String = ""
    End Class

    ''' <summary>
    ''' This is used only as a sent structure in RRXWS_WEBPUBGETVH. Its values are never read back.
    ''' </summary>
    Public Class RSZWMD_X_ITEMPARAM
        Public Property ITEMID As String = ""
        Public Property NAME As String = ""
        Public Property VALUE As String = ""
    End Class

    ''' <summary>
    ''' This is the row type of both W3HTMLTable and RRXW3THTML.
    ''' </summary>
    Public Class W3HTML
        Public Property LINE As String = ""
    End Class

    ''' <summary>
    ''' Each table class only fixes its row type. BExTable(Of T) supplies ItemType, from which
    ''' GetTable creates one row object per returned line. The class's implicit parameterless
    ''' constructor is what GetTable uses to replace a table passed as Nothing.
    ''' </summary>
    Public Class BAPI6111CDTable
        Inherits BExTable(Of BAPI6111CD)
    End Class

    Public Class BAPICONTENTable
        Inherits BExTable(Of BAPICONTEN)
    End Class

    ''' <summary>
    ''' These rows are read property by property into new BAPIRET2 objects, one per message line
    ''' returned.
    ''' </summary>
    Public Class BAPIRET2Table
        Inherits BExTable(Of BAPIRET2)
    End Class

    Public Class RRX_ATRTable
        Inherits BExTable(Of RRX_ATR)
    End Class

    Public Class RRX_ATTR_DATATable
        Inherits BExTable(Of RRX_ATTR_DATA)
    End Class

    Public Class RRX_AXIS_ATTRSTable
        Inherits BExTable(Of RRX_AXIS_ATTRS)
    End Class

    Public Class RRX_AXIS_CHARSTable
        Inherits BExTable(Of RRX_AXIS_CHARS)
    End Class

    ''' <summary>
    ''' Shared by three parameters, so each call needs three separate instances.
    ''' </summary>
    Public Class RRX_AXIS_DATATable
        Inherits BExTable(Of RRX_AXIS_DATA)
    End Class

    Public Class RRX_AXIS_INFOTable
        Inherits BExTable(Of RRX_AXIS_INFO)
    End Class

    Public Class RRX_CELTable
        Inherits BExTable(Of RRX_CEL)
    End Class

    Public Class RRX_CONTable
        Inherits BExTable(Of RRX_CON)
    End Class

    Public Class RRX_DIMTable
        Inherits BExTable(Of RRX_DIM)
    End Class

    Public Class RRX_DRILLTable
        Inherits BExTable(Of RRX_DRILL)
    End Class

    Public Class RRX_FACTable
        Inherits BExTable(Of RRX_FAC)
    End Class

    Public Class RRX_HRY_TYPESTable
        Inherits BExTable(Of RRX_HRY_TYPES)
    End Class

    Public Class RRX_MEMTable
        Inherits BExTable(Of RRX_MEM)
    End Class

    Public Class RRX_PROPERTIESTable
        Inherits BExTable(Of RRX_PROPERTIES)
    End Class

    Public Class RRX_VARTable
        Inherits BExTable(Of RRX_VAR)
    End Class

    Public Class RRXW1_FIXVALTable
        Inherits BExTable(Of RRXW1_FIXVAL)
    End Class

    Public Class RRXWS_ATTRIBUTETable
        Inherits BExTable(Of RRXWS_ATTRIBUTE)
    End Class

    Public Class RRXWS_RENDER_ATRTable
        Inherits BExTable(Of RRXWS_RENDER_ATR)
    End Class

    Public Class RRXWS_RENDERERTable
        Inherits BExTable(Of RRXWS_RENDERER)
    End Class

    Public Class RRXWS_RENDERER_DEPTable
        Inherits BExTable(Of RRXWS_RENDERER_DEP)
    End Class

    Public Class RRXWS_S_F4_LISTTable
        Inherits BExTable(Of RRXWS_S_F4_LIST)
    End Class

    Public Class RSWEBPUB_S_ATR_F4Table
        Inherits BExTable(Of RSWEBPUB_S_ATR_F4)
    End Class

    Public Class RSWEBPUB_S_PARAMETERTable
        Inherits BExTable(Of RSWEBPUB_S_PARAMETER)
    End Class

    Public Class RSZ_PUBL_MIME_EXPORTTable
        Inherits BExTable(Of RSZ_PUBL_MIME_EXPORT)
    End Class

    Public Class RSZ_PUBL_MIME_VERSIONTable
        Inherits BExTable(Of RSZ_PUBL_MIME_VERSION)
    End Class

    ''' <summary>
    ''' ToDataSet names its DataTable after the row type, so this class and RRXW3THTML both produce
    ''' a table named W3HTML. Putting both into one DataSet would give two tables of the same name.
    ''' </summary>
    Public Class W3HTMLTable
        Inherits BExTable(Of W3HTML)
    End Class

    ''' <summary>
    ''' This holds the same kind of message rows as BICS_PROV_S_MESSAGE, filled only by
    ''' RRXWS_WEBPUBGETVH.
    ''' </summary>
    Public Class BICS_PROV_T_MESSAGE
        Inherits BExTable(Of BICS_PROV_S_MESSAGE)
    End Class

    ''' <summary>
    ''' This has the same rows as W3HTMLTable but is a distinct type. An instance of one cannot be
    ''' passed where the other is declared, because the ByRef parameter types must match.
    ''' </summary>
    Public Class RRXW3THTML
        Inherits BExTable(Of W3HTML)
    End Class

    ''' <summary>
    ''' This has the same rows as RSWEBPUB_S_ATR_F4Table but is a separate type, declared by
    ''' RRXWS_WEBPUBGETVH.
    ''' </summary>
    Public Class RSWEBPUB_T_ATR_F4
        Inherits BExTable(Of RSWEBPUB_S_ATR_F4)
    End Class

    ''' <summary>
    ''' This has the same rows as RSWEBPUB_S_PARAMETERTable. Like every I_T_ table in this proxy, it
    ''' is refilled after the call.
    ''' </summary>
    Public Class RSWEBPUB_T_PARAMETER
        Inherits BExTable(Of RSWEBPUB_S_PARAMETER)
    End Class

End Namespace
