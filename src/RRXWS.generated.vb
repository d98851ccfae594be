' Declares the contract for a set of remote function calls made over a BExSAPConnection: a
' connection property, a parameterless InitPrepare, and sixteen functions, each exposed as three
' subs. For every function, the plain sub and its _CreateET twin share one signature. The matching
' _CreateTables sub takes only the parameters whose names contain _T_, in the same order. Every
' parameter is ByRef and no member returns a value, so results, status codes and messages all come
' back through the arguments, and an implementation may also replace what was passed in as input.
Option Explicit On

Imports com.sap.bi.et.Communication.RRXWS

''' <summary>
''' Implementers must supply all forty-nine members, because VB requires every interface member to
''' be implemented. Code that calls through this interface can therefore swap implementations
''' without touching its call sites.
''' </summary>
Public Interface IRRXWS
    ''' <summary>
    ''' The only settable state the interface exposes. None of the subs takes a connection argument,
    ''' so an implementation that reaches the remote system has to rely on this value or on state of
    ''' its own.
    ''' </summary>
    Property SAPConnection As BExSAPConnection
    ''' <summary>
    ''' Takes no arguments and returns nothing, so whatever it prepares can only live in the
    ''' implementing object or in state outside it.
    ''' </summary>
    Sub InitPrepare()
    ''' <summary>
    ''' Unlike RRXWS_RENDERER_GET, this takes no publisher string and reports status through a
    ''' BAPIRET2Table rather than a single BAPIRET2. It also adds a RRXW1_FIXVALTable output.
    ''' </summary>
    Sub RRXWS_RENDERER_GET_I(ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_FIXVAL As RRXW1_FIXVALTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable, ByRef E_T_RETURN As BAPIRET2Table)
    ''' <summary>
    ''' Same parameters, types and order as RRXWS_RENDERER_GET_I, so arguments prepared for one can
    ''' be passed unchanged to the other.
    ''' </summary>
    Sub RRXWS_RENDERER_GET_I_CreateET(ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_FIXVAL As RRXW1_FIXVALTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable, ByRef E_T_RETURN As BAPIRET2Table)
    ''' <summary>
    ''' Every parameter of RRXWS_RENDERER_GET_I is a table, so this sub receives the full list,
    ''' while for most other functions the _CreateTables list is shorter.
    ''' </summary>
    Sub RRXWS_RENDERER_GET_I_CreateTables(ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_FIXVAL As RRXW1_FIXVALTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable, ByRef E_T_RETURN As BAPIRET2Table)
    ''' <summary>
    ''' C_S_RETURN is a single BAPIRET2 passed ByRef, so the caller's structure can be both read and
    ''' overwritten. The HTML lines come back in E_T_HTML.
    ''' </summary>
    Sub RRXWS_GET_ITEM_TAG(ByRef I_ITEMID As String, ByRef I_ITEM_NAME As String, ByRef I_VIEWID As String, ByRef I_VIEW_NAME As String, ByRef I_WBID_ITEM As String, ByRef I_WBID_VIEW As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_HTML As W3HTMLTable)
    Sub RRXWS_GET_ITEM_TAG_CreateET(ByRef I_ITEMID As String, ByRef I_ITEM_NAME As String, ByRef I_VIEWID As String, ByRef I_VIEW_NAME As String, ByRef I_WBID_ITEM As String, ByRef I_WBID_VIEW As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_HTML As W3HTMLTable)
    Sub RRXWS_GET_ITEM_TAG_CreateTables(ByRef E_T_HTML As W3HTMLTable)
    ''' <summary>
    ''' E_SUBRC is an Integer passed ByRef, so the caller must supply a variable to receive it. The
    ''' input parameter table comes before the two output tables.
    ''' </summary>
    Sub RRXWS_WEBPUBGETF4(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSWEBPUB_S_PARAMETERTable, ByRef E_T_CHAVT As RSWEBPUB_S_ATR_F4Table, ByRef E_T_HTML As W3HTMLTable)
    Sub RRXWS_WEBPUBGETF4_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSWEBPUB_S_PARAMETERTable, ByRef E_T_CHAVT As RSWEBPUB_S_ATR_F4Table, ByRef E_T_HTML As W3HTMLTable)
    Sub RRXWS_WEBPUBGETF4_CreateTables(ByRef I_T_PARAMS As RSWEBPUB_S_PARAMETERTable, ByRef E_T_CHAVT As RSWEBPUB_S_ATR_F4Table, ByRef E_T_HTML As W3HTMLTable)
    ''' <summary>
    ''' Takes the same six string inputs as RRXWS_GET_ITEM_TAG, but has no BAPIRET2 argument, and
    ''' its single output is a W3HTMLTable named E_T_ITEM rather than E_T_HTML.
    ''' </summary>
    Sub RRXWS_GET_ITEM_TAG_I(ByRef I_ITEMID As String, ByRef I_ITEM_NAME As String, ByRef I_VIEWID As String, ByRef I_VIEW_NAME As String, ByRef I_WBID_ITEM As String, ByRef I_WBID_VIEW As String, ByRef E_T_ITEM As W3HTMLTable)
    Sub RRXWS_GET_ITEM_TAG_I_CreateET(ByRef I_ITEMID As String, ByRef I_ITEM_NAME As String, ByRef I_VIEWID As String, ByRef I_VIEW_NAME As String, ByRef I_WBID_ITEM As String, ByRef I_WBID_VIEW As String, ByRef E_T_ITEM As W3HTMLTable)
    Sub RRXWS_GET_ITEM_TAG_I_CreateTables(ByRef E_T_ITEM As W3HTMLTable)
    ''' <summary>
    ''' One table, C_T_PARAMS, is both passed in and read back, and E_SUBRC is the only other
    ''' argument.
    ''' </summary>
    Sub RRXWS_WEB_PUB_GET_F4_LIST(ByRef E_SUBRC As Integer, ByRef C_T_PARAMS As RRXWS_S_F4_LISTTable)
    Sub RRXWS_WEB_PUB_GET_F4_LIST_CreateET(ByRef E_SUBRC As Integer, ByRef C_T_PARAMS As RRXWS_S_F4_LISTTable)
    Sub RRXWS_WEB_PUB_GET_F4_LIST_CreateTables(ByRef C_T_PARAMS As RRXWS_S_F4_LISTTable)
    ''' <summary>
    ''' The _I variant of RRXWS_LOAD_ITEM: it drops the object-version and publisher strings and
    ''' returns status as a BAPIRET2Table instead of a changing BAPIRET2.
    ''' </summary>
    Sub RRXWS_LOAD_ITEM_I(ByRef I_ITEMID As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As BAPIRET2Table)
    Sub RRXWS_LOAD_ITEM_I_CreateET(ByRef I_ITEMID As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As BAPIRET2Table)
    Sub RRXWS_LOAD_ITEM_I_CreateTables(ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As BAPIRET2Table)
    ''' <summary>
    ''' The only function here whose collection parameters use RSWEBPUB_T_ and other
    ''' non-Table-suffixed types, so its arguments cannot be reused directly from RRXWS_WEBPUBGETF4.
    ''' I_PARAMMETADATA is a structure and is not passed to the _CreateTables sub.
    ''' </summary>
    Sub RRXWS_WEBPUBGETVH(ByRef I_CONTEXTXML As String, ByRef I_OBJECTXML As String, ByRef I_PARAMMETADATA As RSZWMD_X_ITEMPARAM, ByRef I_PARAMXPATH As String, ByRef I_TMPLID As String, ByRef E_MESSAGES As String, ByRef E_RESULT As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSWEBPUB_T_PARAMETER, ByRef E_T_CHAVT As RSWEBPUB_T_ATR_F4, ByRef E_T_HTML As RRXW3THTML, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_MAX_MESSAGE_TYPE As String)
    Sub RRXWS_WEBPUBGETVH_CreateET(ByRef I_CONTEXTXML As String, ByRef I_OBJECTXML As String, ByRef I_PARAMMETADATA As RSZWMD_X_ITEMPARAM, ByRef I_PARAMXPATH As String, ByRef I_TMPLID As String, ByRef E_MESSAGES As String, ByRef E_RESULT As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSWEBPUB_T_PARAMETER, ByRef E_T_CHAVT As RSWEBPUB_T_ATR_F4, ByRef E_T_HTML As RRXW3THTML, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_MAX_MESSAGE_TYPE As String)
    ''' <summary>
    ''' E_MAX_MESSAGE_TYPE is a plain string and is left out of this sub, along with the other
    ''' non-table arguments.
    ''' </summary>
    Sub RRXWS_WEBPUBGETVH_CreateTables(ByRef I_T_PARAMS As RSWEBPUB_T_PARAMETER, ByRef E_T_CHAVT As RSWEBPUB_T_ATR_F4, ByRef E_T_HTML As RRXW3THTML, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)
    ''' <summary>
    ''' Accepts ten input tables plus a W3HTMLTable of messages. I_T_DRILL has no counterpart among
    ''' the outputs of RRXWS_LOAD_VIEW, so a save followed by a load does not hand back a drill
    ''' table.
    ''' </summary>
    Sub RRXWS_SAVE_VIEW(ByRef I_DESCRIPTION As String, ByRef I_OVERWRITE As String, ByRef I_VIEWID As String, ByRef I_VIEWIDGLOBAL As String, ByRef I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_SUBRC As Integer, ByRef I_T_ATR As RRX_ATRTable, ByRef I_T_CEL As RRX_CELTable, ByRef I_T_CON As RRX_CONTable, ByRef I_T_DIM As RRX_DIMTable, ByRef I_T_DRILL As RRX_DRILLTable, ByRef I_T_FAC As RRX_FACTable, ByRef I_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef I_T_MEM As RRX_MEMTable, ByRef I_T_PRPTYS As RRX_PROPERTIESTable, ByRef I_T_VAR As RRX_VARTable, ByRef E_T_MSG As W3HTMLTable)
    Sub RRXWS_SAVE_VIEW_CreateET(ByRef I_DESCRIPTION As String, ByRef I_OVERWRITE As String, ByRef I_VIEWID As String, ByRef I_VIEWIDGLOBAL As String, ByRef I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_SUBRC As Integer, ByRef I_T_ATR As RRX_ATRTable, ByRef I_T_CEL As RRX_CELTable, ByRef I_T_CON As RRX_CONTable, ByRef I_T_DIM As RRX_DIMTable, ByRef I_T_DRILL As RRX_DRILLTable, ByRef I_T_FAC As RRX_FACTable, ByRef I_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef I_T_MEM As RRX_MEMTable, ByRef I_T_PRPTYS As RRX_PROPERTIESTable, ByRef I_T_VAR As RRX_VARTable, ByRef E_T_MSG As W3HTMLTable)
    Sub RRXWS_SAVE_VIEW_CreateTables(ByRef I_T_ATR As RRX_ATRTable, ByRef I_T_CEL As RRX_CELTable, ByRef I_T_CON As RRX_CONTable, ByRef I_T_DIM As RRX_DIMTable, ByRef I_T_DRILL As RRX_DRILLTable, ByRef I_T_FAC As RRX_FACTable, ByRef I_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef I_T_MEM As RRX_MEMTable, ByRef I_T_PRPTYS As RRX_PROPERTIESTable, ByRef I_T_VAR As RRX_VARTable, ByRef E_T_MSG As W3HTMLTable)
    ''' <summary>
    ''' Writes item attributes through two input tables. Status comes back in the changing
    ''' C_S_RETURN, whereas RRXWS_SAVE_ITEM_I uses an export table for the same purpose.
    ''' </summary>
    Sub RRXWS_SAVE_ITEM(ByRef I_ITEMID As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef I_T_CUSTOM_ATR As BAPICONTENTable, ByRef I_T_NAMED_ATR As RRXWS_RENDER_ATRTable)
    Sub RRXWS_SAVE_ITEM_CreateET(ByRef I_ITEMID As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef I_T_CUSTOM_ATR As BAPICONTENTable, ByRef I_T_NAMED_ATR As RRXWS_RENDER_ATRTable)
    Sub RRXWS_SAVE_ITEM_CreateTables(ByRef I_T_CUSTOM_ATR As BAPICONTENTable, ByRef I_T_NAMED_ATR As RRXWS_RENDER_ATRTable)
    ''' <summary>
    ''' Returns nine tables whose types match the save side, but not the RRX_DRILLTable. I_OBJVERS
    ''' is a string whose accepted values are not constrained here.
    ''' </summary>
    Sub RRXWS_LOAD_VIEW(ByRef I_OBJVERS As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_ATR As RRX_ATRTable, ByRef E_T_CEL As RRX_CELTable, ByRef E_T_CON As RRX_CONTable, ByRef E_T_DIM As RRX_DIMTable, ByRef E_T_FAC As RRX_FACTable, ByRef E_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef E_T_MEM As RRX_MEMTable, ByRef E_T_PRPTYS As RRX_PROPERTIESTable, ByRef E_T_VAR As RRX_VARTable)
    Sub RRXWS_LOAD_VIEW_CreateET(ByRef I_OBJVERS As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_ATR As RRX_ATRTable, ByRef E_T_CEL As RRX_CELTable, ByRef E_T_CON As RRX_CONTable, ByRef E_T_DIM As RRX_DIMTable, ByRef E_T_FAC As RRX_FACTable, ByRef E_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef E_T_MEM As RRX_MEMTable, ByRef E_T_PRPTYS As RRX_PROPERTIESTable, ByRef E_T_VAR As RRX_VARTable)
    Sub RRXWS_LOAD_VIEW_CreateTables(ByRef E_T_ATR As RRX_ATRTable, ByRef E_T_CEL As RRX_CELTable, ByRef E_T_CON As RRX_CONTable, ByRef E_T_DIM As RRX_DIMTable, ByRef E_T_FAC As RRX_FACTable, ByRef E_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef E_T_MEM As RRX_MEMTable, ByRef E_T_PRPTYS As RRX_PROPERTIESTable, ByRef E_T_VAR As RRX_VARTable)
    ''' <summary>
    ''' E_RETURN here is an Integer, although RRXWS_RENDERER_GET uses the same name for a BAPIRET2.
    ''' Callers cannot share a status variable between the two.
    ''' </summary>
    Sub RRXWS_PUBLISH_OBJECT(ByRef I_EXTMODUL As String, ByRef I_ITSTYPE As String, ByRef I_MODULPOOL As String, ByRef I_SERVICE As String, ByRef I_THEME As String, ByRef E_RETURN As Integer)
    Sub RRXWS_PUBLISH_OBJECT_CreateET(ByRef I_EXTMODUL As String, ByRef I_ITSTYPE As String, ByRef I_MODULPOOL As String, ByRef I_SERVICE As String, ByRef I_THEME As String, ByRef E_RETURN As Integer)
    ''' <summary>
    ''' Empty parameter list, because RRXWS_PUBLISH_OBJECT has no parameter whose name contains _T_.
    ''' </summary>
    Sub RRXWS_PUBLISH_OBJECT_CreateTables()
    ''' <summary>
    ''' Twenty table outputs follow three scalar strings, and several share a type: three
    ''' RRX_AXIS_DATATable parameters (columns, rows, slicer) and two RRX_ATTR_DATATable parameters.
    ''' Swapping two of these positionally still compiles, so keep the argument order exact.
    ''' </summary>
    Sub RRXWS_GET_RENDERER_INPUT_FLAT(ByRef I_ITEMID As String, ByRef I_PAGENO As String, ByRef E_FORCE_STATEFULL As String, ByRef E_T_ATR As RRX_ATRTable, ByRef E_T_ATTR_DATA_COLUMNS As RRX_ATTR_DATATable, ByRef E_T_ATTR_DATA_ROWS As RRX_ATTR_DATATable, ByRef E_T_AXIS_ATTRS As RRX_AXIS_ATTRSTable, ByRef E_T_AXIS_CHARS As RRX_AXIS_CHARSTable, ByRef E_T_AXIS_DATA_COLUMNS As RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_ROWS As RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_SLICER As RRX_AXIS_DATATable, ByRef E_T_AXIS_INFO As RRX_AXIS_INFOTable, ByRef E_T_CEL As RRX_CELTable, ByRef E_T_CELL_DATA As BAPI6111CDTable, ByRef E_T_CON As RRX_CONTable, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_DIM As RRX_DIMTable, ByRef E_T_FAC As RRX_FACTable, ByRef E_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef E_T_MEM As RRX_MEMTable, ByRef E_T_NAMED_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_PRPTYS As RRX_PROPERTIESTable, ByRef E_T_VAR As RRX_VARTable)
    Sub RRXWS_GET_RENDERER_INPUT_FLAT_CreateET(ByRef I_ITEMID As String, ByRef I_PAGENO As String, ByRef E_FORCE_STATEFULL As String, ByRef E_T_ATR As RRX_ATRTable, ByRef E_T_ATTR_DATA_COLUMNS As RRX_ATTR_DATATable, ByRef E_T_ATTR_DATA_ROWS As RRX_ATTR_DATATable, ByRef E_T_AXIS_ATTRS As RRX_AXIS_ATTRSTable, ByRef E_T_AXIS_CHARS As RRX_AXIS_CHARSTable, ByRef E_T_AXIS_DATA_COLUMNS As RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_ROWS As RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_SLICER As RRX_AXIS_DATATable, ByRef E_T_AXIS_INFO As RRX_AXIS_INFOTable, ByRef E_T_CEL As RRX_CELTable, ByRef E_T_CELL_DATA As BAPI6111CDTable, ByRef E_T_CON As RRX_CONTable, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_DIM As RRX_DIMTable, ByRef E_T_FAC As RRX_FACTable, ByRef E_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef E_T_MEM As RRX_MEMTable, ByRef E_T_NAMED_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_PRPTYS As RRX_PROPERTIESTable, ByRef E_T_VAR As RRX_VARTable)
    ''' <summary>
    ''' Mirrors the twenty tables of RRXWS_GET_RENDERER_INPUT_FLAT in the same order, leaving out
    ''' I_ITEMID, I_PAGENO and E_FORCE_STATEFULL.
    ''' </summary>
    Sub RRXWS_GET_RENDERER_INPUT_FLAT_CreateTables(ByRef E_T_ATR As RRX_ATRTable, ByRef E_T_ATTR_DATA_COLUMNS As RRX_ATTR_DATATable, ByRef E_T_ATTR_DATA_ROWS As RRX_ATTR_DATATable, ByRef E_T_AXIS_ATTRS As RRX_AXIS_ATTRSTable, ByRef E_T_AXIS_CHARS As RRX_AXIS_CHARSTable, ByRef E_T_AXIS_DATA_COLUMNS As RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_ROWS As RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_SLICER As RRX_AXIS_DATATable, ByRef E_T_AXIS_INFO As RRX_AXIS_INFOTable, ByRef E_T_CEL As RRX_CELTable, ByRef E_T_CELL_DATA As BAPI6111CDTable, ByRef E_T_CON As RRX_CONTable, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_DIM As RRX_DIMTable, ByRef E_T_FAC As RRX_FACTable, ByRef E_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef E_T_MEM As RRX_MEMTable, ByRef E_T_NAMED_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_PRPTYS As RRX_PROPERTIESTable, ByRef E_T_VAR As RRX_VARTable)
    ''' <summary>
    ''' A folder table goes in and a version table comes out, with E_SUBRC as the only scalar
    ''' result.
    ''' </summary>
    Sub RRXWS_MIME_EXPORT(ByRef E_SUBRC As Integer, ByRef I_T_FOLDER As RSZ_PUBL_MIME_EXPORTTable, ByRef E_T_VERSION As RSZ_PUBL_MIME_VERSIONTable)
    Sub RRXWS_MIME_EXPORT_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_FOLDER As RSZ_PUBL_MIME_EXPORTTable, ByRef E_T_VERSION As RSZ_PUBL_MIME_VERSIONTable)
    Sub RRXWS_MIME_EXPORT_CreateTables(ByRef I_T_FOLDER As RSZ_PUBL_MIME_EXPORTTable, ByRef E_T_VERSION As RSZ_PUBL_MIME_VERSIONTable)
    ''' <summary>
    ''' Same data inputs as RRXWS_SAVE_ITEM, but status is returned in E_T_RETURN. Because that is a
    ''' table, it also appears in the _CreateTables sub, unlike the BAPIRET2 of the plain save.
    ''' </summary>
    Sub RRXWS_SAVE_ITEM_I(ByRef I_ITEMID As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef I_T_CUSTOM_ATR As BAPICONTENTable, ByRef I_T_NAMED_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As BAPIRET2Table)
    Sub RRXWS_SAVE_ITEM_I_CreateET(ByRef I_ITEMID As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef I_T_CUSTOM_ATR As BAPICONTENTable, ByRef I_T_NAMED_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As BAPIRET2Table)
    Sub RRXWS_SAVE_ITEM_I_CreateTables(ByRef I_T_CUSTOM_ATR As BAPICONTENTable, ByRef I_T_NAMED_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As BAPIRET2Table)
    ''' <summary>
    ''' Status is a single BAPIRET2 named E_RETURN, and there is no fixed-value table, unlike
    ''' RRXWS_RENDERER_GET_I.
    ''' </summary>
    Sub RRXWS_RENDERER_GET(ByRef I_PUBLISHER As String, ByRef E_RETURN As BAPIRET2, ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable)
    Sub RRXWS_RENDERER_GET_CreateET(ByRef I_PUBLISHER As String, ByRef E_RETURN As BAPIRET2, ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable)
    Sub RRXWS_RENDERER_GET_CreateTables(ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable)
    ''' <summary>
    ''' Has the widest input set of the item loaders: item, object version, publisher, view and
    ''' workbook strings. The result is the same two attribute tables that RRXWS_LOAD_ITEM_I
    ''' returns.
    ''' </summary>
    Sub RRXWS_LOAD_ITEM(ByRef I_ITEMID As String, ByRef I_OBJVERS As String, ByRef I_PUBLISHER As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable)
    Sub RRXWS_LOAD_ITEM_CreateET(ByRef I_ITEMID As String, ByRef I_OBJVERS As String, ByRef I_PUBLISHER As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable)
    ''' <summary>
    ''' Receives only the two attribute tables, since C_S_RETURN is a structure rather than a table.
    ''' </summary>
    Sub RRXWS_LOAD_ITEM_CreateTables(ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable)
End Interface
