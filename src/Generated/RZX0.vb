Imports SAP.Middleware.Connector

Namespace RZX0

    ''' <summary>Proxy of function group RZX0 (query definition services).</summary>
    Public Class BExGeneratedRZX0
        Inherits BExGeneratedFunctionGroup

        ''' <summary>
        ''' Calls RSZ_X_INFO_OBJECTS_GET with I_INFOCUBE and I_OBJVERS as its only scalar inputs.
        ''' Seven scalars and one structure come back through ByRef arguments that are overwritten
        ''' after the call. The four tables are sent before Invoke and read back after it.
        ''' </summary>
        Public Sub RSZ_X_INFO_OBJECTS_GET(ByVal I_INFOCUBE As String, ByVal I_OBJVERS As String, ByRef E_CALCULATED_EXIST As String, ByRef E_RESTRICTED_EXIST As String, ByRef E_S_INFOPROV_CAPABILITIES As RSZ_X_INFOPROV_CAPABILITIES, ByRef E_SUBRC As Integer, ByRef E_TEMPLATES_EXIST As String, ByRef E_TXTLG As String, ByRef E_TXTSH As String, ByRef E_T_COB_PRO As RSZ_X_COBPROTable, ByRef E_T_DIMET As RSZ_X_DIMETTable, ByRef E_T_IOBJ_CMP As RSZ_X_IOBJ_CMPTable, ByRef E_T_IOBJ_HIE As RSZ_X_IOBJ_HIETable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_INFO_OBJECTS_GET")
            SetValue(lFunction, "I_INFOCUBE", I_INFOCUBE)
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            SetTable(lFunction, "E_T_COB_PRO", E_T_COB_PRO)
            SetTable(lFunction, "E_T_DIMET", E_T_DIMET)
            SetTable(lFunction, "E_T_IOBJ_CMP", E_T_IOBJ_CMP)
            SetTable(lFunction, "E_T_IOBJ_HIE", E_T_IOBJ_HIE)
            ' Every Set call must come before this line and every Get call after it. A value set
            ' later would never reach the remote function, and a value read earlier would not
            ' reflect its results.
            Invoke(lFunction)
            E_CALCULATED_EXIST = lFunction.GetString("E_CALCULATED_EXIST")
            E_RESTRICTED_EXIST = lFunction.GetString("E_RESTRICTED_EXIST")
            ' The GetStructure result is assigned to the ByRef argument. The object the caller
            ' passed in is replaced rather than filled, so references to the old object do not see
            ' the new values.
            E_S_INFOPROV_CAPABILITIES = GetStructure(Of RSZ_X_INFOPROV_CAPABILITIES)(lFunction, "E_S_INFOPROV_CAPABILITIES")
            ' E_SUBRC is copied out without being tested. The tables below are read whatever its
            ' value, so the caller has to check it before trusting them.
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            E_TEMPLATES_EXIST = lFunction.GetString("E_TEMPLATES_EXIST")
            E_TXTLG = lFunction.GetString("E_TXTLG")
            E_TXTSH = lFunction.GetString("E_TXTSH")
            GetTable(lFunction, "E_T_COB_PRO", E_T_COB_PRO)
            GetTable(lFunction, "E_T_DIMET", E_T_DIMET)
            GetTable(lFunction, "E_T_IOBJ_CMP", E_T_IOBJ_CMP)
            GetTable(lFunction, "E_T_IOBJ_HIE", E_T_IOBJ_HIE)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_COMPONENT_AUTHTY_CHECK with six String inputs and no tables. E_SUBRC is the
        ''' only result, so the outcome is known only from that integer.
        ''' </summary>
        Public Sub RSZ_X_COMPONENT_AUTHTY_CHECK(ByVal I_ACTVT As String, ByVal I_COMPID As String, ByVal I_COMPTYPE As String, ByVal I_COMPUID As String, ByVal I_GENUNIID As String, ByVal I_INFOCUBE As String, ByRef E_SUBRC As Integer)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_COMPONENT_AUTHTY_CHECK")
            SetValue(lFunction, "I_ACTVT", I_ACTVT)
            SetValue(lFunction, "I_COMPID", I_COMPID)
            SetValue(lFunction, "I_COMPTYPE", I_COMPTYPE)
            SetValue(lFunction, "I_COMPUID", I_COMPUID)
            SetValue(lFunction, "I_GENUNIID", I_GENUNIID)
            SetValue(lFunction, "I_INFOCUBE", I_INFOCUBE)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_COMPONENT_DEQUEUE. Its inputs I_COMPID, I_COMPUID, I_GENUNIID, I_MODE and
        ''' I_OBJVERS also appear in RSZ_X_COMPONENT_ENQUEUE, so the values used for one call can be
        ''' reused for the other. E_SUBRC is the only result.
        ''' </summary>
        Public Sub RSZ_X_COMPONENT_DEQUEUE(ByVal I_COMPID As String, ByVal I_COMPUID As String, ByVal I_GENUNIID As String, ByVal I_MODE As String, ByVal I_OBJVERS As String, ByRef E_SUBRC As Integer)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_COMPONENT_DEQUEUE")
            SetValue(lFunction, "I_COMPID", I_COMPID)
            SetValue(lFunction, "I_COMPUID", I_COMPUID)
            SetValue(lFunction, "I_GENUNIID", I_GENUNIID)
            SetValue(lFunction, "I_MODE", I_MODE)
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_COMPONENT_ENQUEUE. Besides the identifiers it shares with
        ''' RSZ_X_COMPONENT_DEQUEUE, it sends I_DEFTP and I_NO_DIALOG. It returns E_CANCELED and
        ''' E_SUBRC as separate values, so the caller has two results to inspect.
        ''' </summary>
        Public Sub RSZ_X_COMPONENT_ENQUEUE(ByVal I_COMPID As String, ByVal I_COMPUID As String, ByVal I_DEFTP As String, ByVal I_GENUNIID As String, ByVal I_MODE As String, ByVal I_NO_DIALOG As String, ByVal I_OBJVERS As String, ByRef E_CANCELED As String, ByRef E_SUBRC As Integer, ByRef E_T_ELTTASK As RSZ_X_ELTTASKTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_COMPONENT_ENQUEUE")
            SetValue(lFunction, "I_COMPID", I_COMPID)
            SetValue(lFunction, "I_COMPUID", I_COMPUID)
            SetValue(lFunction, "I_DEFTP", I_DEFTP)
            SetValue(lFunction, "I_GENUNIID", I_GENUNIID)
            SetValue(lFunction, "I_MODE", I_MODE)
            SetValue(lFunction, "I_NO_DIALOG", I_NO_DIALOG)
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            ' E_T_ELTTASK rows pair an ELTUID with a TASK string. The table goes out before Invoke
            ' and is read back after it.
            SetTable(lFunction, "E_T_ELTTASK", E_T_ELTTASK)
            Invoke(lFunction)
            E_CANCELED = lFunction.GetString("E_CANCELED")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_ELTTASK", E_T_ELTTASK)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_BDN_LAUNCH. All input travels as rows of I_T_PARAMS rather than scalar
        ''' arguments, a pattern several calls below share. I_T_PARAMS is read back after the call
        ''' together with E_T_PARAMS.
        ''' </summary>
        Public Sub RSZ_X_BDN_LAUNCH(ByRef E_SUBRC As Integer, ByRef E_T_PARAMS As RSZX_EPAR_BDN_LAUNCHTable, ByRef I_T_PARAMS As RSZX_IPAR_BDN_LAUNCHTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_BDN_LAUNCH")
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_WHERE_USED_LIST_GET. E_T_TREESTRUCTURE and E_T_TREECONTENT use the same
        ''' table types as the tree results of RSZ_X_OPEN_FIND and RSZ_X_INFOCUBES_GET, so the same
        ''' handling code can take either.
        ''' </summary>
        Public Sub RSZ_X_WHERE_USED_LIST_GET(ByVal I_ELTUID As String, ByVal I_FLAT_LIST As String, ByVal I_IS_QUERY As String, ByVal I_OBJVERS As String, ByRef E_SUBRC As Integer, ByRef E_T_TREESTRUCTURE As RSZ_X_TREESTRUCTURETable, ByRef E_T_WHERE_USED_INFO As RSZ_X_WHERE_USED_INFOTable, ByRef E_T_TREECONTENT As RSZ_X_TREECONTENTTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_WHERE_USED_LIST_GET")
            SetValue(lFunction, "I_ELTUID", I_ELTUID)
            ' I_FLAT_LIST and I_IS_QUERY are String flags passed as given. The proxy neither
            ' validates nor converts them.
            SetValue(lFunction, "I_FLAT_LIST", I_FLAT_LIST)
            SetValue(lFunction, "I_IS_QUERY", I_IS_QUERY)
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            SetTable(lFunction, "E_T_TREESTRUCTURE", E_T_TREESTRUCTURE)
            SetTable(lFunction, "E_T_WHERE_USED_INFO", E_T_WHERE_USED_INFO)
            SetTable(lFunction, "E_T_TREECONTENT", E_T_TREECONTENT)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_TREESTRUCTURE", E_T_TREESTRUCTURE)
            GetTable(lFunction, "E_T_WHERE_USED_INFO", E_T_WHERE_USED_INFO)
            GetTable(lFunction, "E_T_TREECONTENT", E_T_TREECONTENT)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_SINGLE_INFO_OBJECT_GET. E_T_COB_PRO and E_T_IOBJ_CMP have the same types as
        ''' in RSZ_X_INFO_OBJECTS_GET. I_T_INFO_OBJECTS carries one IOBJNM per row and is read back
        ''' after the call like the results.
        ''' </summary>
        Public Sub RSZ_X_SINGLE_INFO_OBJECT_GET(ByVal I_IOBJNM As String, ByVal I_OBJVERS As String, ByRef E_SUBRC As Integer, ByRef E_TXTLG As String, ByRef E_T_COB_PRO As RSZ_X_COBPROTable, ByRef E_T_IOBJ_CMP As RSZ_X_IOBJ_CMPTable, ByRef I_T_INFO_OBJECTS As RSZX_INFO_OBJECTTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_SINGLE_INFO_OBJECT_GET")
            SetValue(lFunction, "I_IOBJNM", I_IOBJNM)
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            SetTable(lFunction, "E_T_COB_PRO", E_T_COB_PRO)
            SetTable(lFunction, "E_T_IOBJ_CMP", E_T_IOBJ_CMP)
            SetTable(lFunction, "I_T_INFO_OBJECTS", I_T_INFO_OBJECTS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            E_TXTLG = lFunction.GetString("E_TXTLG")
            GetTable(lFunction, "E_T_COB_PRO", E_T_COB_PRO)
            GetTable(lFunction, "E_T_IOBJ_CMP", E_T_IOBJ_CMP)
            GetTable(lFunction, "I_T_INFO_OBJECTS", I_T_INFO_OBJECTS)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_GEO_COORDS_GET using tables only. Each RSZX_GEO_COORD row holds LONGITUDE
        ''' and LATITUDE as Strings, so any numeric parsing is left to the caller and depends on the
        ''' text the remote side returns.
        ''' </summary>
        Public Sub RSZ_X_GEO_COORDS_GET(ByRef E_SUBRC As Integer, ByRef E_T_GEO_COORD As RSZX_GEO_COORDTable, ByRef E_T_PARAMS As RSZX_EPAR_GEO_COORD_GETTable, ByRef I_T_PARAMS As RSZX_IPAR_GEO_COORD_GETTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_GEO_COORDS_GET")
            SetTable(lFunction, "E_T_GEO_COORD", E_T_GEO_COORD)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_GEO_COORD", E_T_GEO_COORD)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_INFO4SELECTOR_GET, again driven only by I_T_PARAMS. E_T_ATTRIBUTES here is
        ''' RSZX_ATTRIBUTETable, not the RSZ_X_ATTRIBUTESTable returned by RSZ_X_ATTRIBUTES_GET, so
        ''' the two results are not interchangeable.
        ''' </summary>
        Public Sub RSZ_X_INFO4SELECTOR_GET(ByRef E_SUBRC As Integer, ByRef E_T_ATTRIBUTES As RSZX_ATTRIBUTETable, ByRef E_T_HIERARCHIES As RSZX_HIERARCHYTable, ByRef E_T_PARAMS As RSZX_EPAR_I4SEL_GETTable, ByRef I_T_PARAMS As RSZX_IPAR_I4SEL_GETTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_INFO4SELECTOR_GET")
            SetTable(lFunction, "E_T_ATTRIBUTES", E_T_ATTRIBUTES)
            SetTable(lFunction, "E_T_HIERARCHIES", E_T_HIERARCHIES)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_ATTRIBUTES", E_T_ATTRIBUTES)
            GetTable(lFunction, "E_T_HIERARCHIES", E_T_HIERARCHIES)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_QUERY_CHECK. Its thirteen I_T tables have the same types as the C_T tables
        ''' of RSZ_X_COMPONENT_GET and RSZ_X_COMPONENT_SET_NEW, so a loaded definition can be
        ''' checked without conversion. It has no ELTTXT, ELTTXT_UI or UID_SERVER table.
        ''' </summary>
        Public Sub RSZ_X_QUERY_CHECK(ByVal I_COMPUID As String, ByVal I_EXECUTABLE As String, ByVal I_OBJVERS As String, ByRef E_SUBRC As Integer, ByRef I_T_CALC As RSZ_X_CALCTable, ByRef I_T_CELL As RSZ_X_CELTable, ByRef I_T_COMPDIR As RSZ_X_COMPDIRTable, ByRef I_T_COMPIC As RSZ_X_COMPICTable, ByRef I_T_ELTATTR As RSZ_X_ELTATTRTable, ByRef I_T_ELTDIR As RSZ_X_ELTDIRTable, ByRef I_T_ELTPRIO As RSZ_X_ELTPRIOTable, ByRef I_T_ELTPRIO_2 As RSZ_X_ELTPRIO_2Table, ByRef I_T_ELTPROP As RSZ_X_ELTPROPTable, ByRef I_T_ELTXREF As RSZ_X_ELTXREFTable, ByRef I_T_RANGE As RSZ_X_RANGETable, ByRef I_T_SELECT As RSZ_X_SELECTTable, ByRef I_T_VAR As RSZ_X_VARTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_QUERY_CHECK")
            SetValue(lFunction, "I_COMPUID", I_COMPUID)
            SetValue(lFunction, "I_EXECUTABLE", I_EXECUTABLE)
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            ' Remote names and row types do not line up letter for letter. I_T_CELL is paired with
            ' RSZ_X_CELTable, and C_T_CELL is paired the same way in the component methods.
            SetTable(lFunction, "I_T_CALC", I_T_CALC)
            SetTable(lFunction, "I_T_CELL", I_T_CELL)
            SetTable(lFunction, "I_T_COMPDIR", I_T_COMPDIR)
            SetTable(lFunction, "I_T_COMPIC", I_T_COMPIC)
            SetTable(lFunction, "I_T_ELTATTR", I_T_ELTATTR)
            SetTable(lFunction, "I_T_ELTDIR", I_T_ELTDIR)
            SetTable(lFunction, "I_T_ELTPRIO", I_T_ELTPRIO)
            SetTable(lFunction, "I_T_ELTPRIO_2", I_T_ELTPRIO_2)
            SetTable(lFunction, "I_T_ELTPROP", I_T_ELTPROP)
            SetTable(lFunction, "I_T_ELTXREF", I_T_ELTXREF)
            SetTable(lFunction, "I_T_RANGE", I_T_RANGE)
            SetTable(lFunction, "I_T_SELECT", I_T_SELECT)
            SetTable(lFunction, "I_T_VAR", I_T_VAR)
            ' All thirteen tables are read back after Invoke. Although they are named as inputs,
            ' the caller's arguments end up holding whatever GetTable reads from the function.
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "I_T_CALC", I_T_CALC)
            GetTable(lFunction, "I_T_CELL", I_T_CELL)
            GetTable(lFunction, "I_T_COMPDIR", I_T_COMPDIR)
            GetTable(lFunction, "I_T_COMPIC", I_T_COMPIC)
            GetTable(lFunction, "I_T_ELTATTR", I_T_ELTATTR)
            GetTable(lFunction, "I_T_ELTDIR", I_T_ELTDIR)
            GetTable(lFunction, "I_T_ELTPRIO", I_T_ELTPRIO)
            GetTable(lFunction, "I_T_ELTPRIO_2", I_T_ELTPRIO_2)
            GetTable(lFunction, "I_T_ELTPROP", I_T_ELTPROP)
            GetTable(lFunction, "I_T_ELTXREF", I_T_ELTXREF)
            GetTable(lFunction, "I_T_RANGE", I_T_RANGE)
            GetTable(lFunction, "I_T_SELECT", I_T_SELECT)
            GetTable(lFunction, "I_T_VAR", I_T_VAR)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_QUERY_GET with the identifier trio I_COMPID, I_COMPUID and I_GENUNIID, and
        ''' returns E_COMPUID. Its eight result tables use row types (RRX_ATR, RRX_CEL, RRX_CON,
        ''' RRX_X_DIM, RRX_X_FAC, RSZX_MAP, RRX_X_MEM, RRX_PROPERTIES) that no other method in this
        ''' class takes.
        ''' </summary>
        Public Sub RSZ_X_QUERY_GET(ByVal I_CHECK_MODE As String, ByVal I_COMPID As String, ByVal I_COMPUID As String, ByVal I_GENUNIID As String, ByVal I_OBJVERS As String, ByVal I_WITH_TEXTS As String, ByRef E_COMPUID As String, ByRef E_SUBRC As Integer, ByRef E_T_ATR As RRX_ATRTable, ByRef E_T_CEL As RRX_CELTable, ByRef E_T_CON As RRX_CONTable, ByRef E_T_DIM As RRX_X_DIMTable, ByRef E_T_FAC As RRX_X_FACTable, ByRef E_T_MAP As RSZX_MAPTable, ByRef E_T_MEM As RRX_X_MEMTable, ByRef E_T_PROPERTIES As RRX_PROPERTIESTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_QUERY_GET")
            SetValue(lFunction, "I_CHECK_MODE", I_CHECK_MODE)
            SetValue(lFunction, "I_COMPID", I_COMPID)
            SetValue(lFunction, "I_COMPUID", I_COMPUID)
            SetValue(lFunction, "I_GENUNIID", I_GENUNIID)
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            SetValue(lFunction, "I_WITH_TEXTS", I_WITH_TEXTS)
            SetTable(lFunction, "E_T_ATR", E_T_ATR)
            SetTable(lFunction, "E_T_CEL", E_T_CEL)
            SetTable(lFunction, "E_T_CON", E_T_CON)
            SetTable(lFunction, "E_T_DIM", E_T_DIM)
            SetTable(lFunction, "E_T_FAC", E_T_FAC)
            SetTable(lFunction, "E_T_MAP", E_T_MAP)
            SetTable(lFunction, "E_T_MEM", E_T_MEM)
            SetTable(lFunction, "E_T_PROPERTIES", E_T_PROPERTIES)
            Invoke(lFunction)
            ' E_COMPUID is a String, the same type as the I_COMPUID inputs throughout this class,
            ' so it can be passed on to them directly.
            E_COMPUID = lFunction.GetString("E_COMPUID")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_ATR", E_T_ATR)
            GetTable(lFunction, "E_T_CEL", E_T_CEL)
            GetTable(lFunction, "E_T_CON", E_T_CON)
            GetTable(lFunction, "E_T_DIM", E_T_DIM)
            GetTable(lFunction, "E_T_FAC", E_T_FAC)
            GetTable(lFunction, "E_T_MAP", E_T_MAP)
            GetTable(lFunction, "E_T_MEM", E_T_MEM)
            GetTable(lFunction, "E_T_PROPERTIES", E_T_PROPERTIES)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_COMPONENT_SET_NEW. Eight String inputs go in, and fifteen C_T tables are
        ''' sent before Invoke and read back after it, so the same objects carry the definition out
        ''' and the remote side's version back. E_GENUNIID returns as a String, matching the
        ''' I_GENUNIID inputs elsewhere.
        ''' </summary>
        Public Sub RSZ_X_COMPONENT_SET_NEW(ByVal I_COMPUID As String, ByVal I_COPY_MODE As String, ByVal I_LANGU As String, ByVal I_MESSAGES As String, ByVal I_NODE As String, ByVal I_OBJVERS As String, ByVal I_QD_VERSION As String, ByVal I_ROLE As String, ByRef E_FORCE_MESSAGE_READ As String, ByRef E_GENUNIID As String, ByRef E_SUBRC As Integer, ByRef C_T_CALC As RSZ_X_CALCTable, ByRef C_T_CELL As RSZ_X_CELTable, ByRef C_T_COMPDIR As RSZ_X_COMPDIRTable, ByRef C_T_COMPIC As RSZ_X_COMPICTable, ByRef C_T_ELTATTR As RSZ_X_ELTATTRTable, ByRef C_T_ELTDIR As RSZ_X_ELTDIRTable, ByRef C_T_ELTPRIO As RSZ_X_ELTPRIOTable, ByRef C_T_ELTPRIO_2 As RSZ_X_ELTPRIO_2Table, ByRef C_T_ELTPROP As RSZ_X_ELTPROPTable, ByRef C_T_ELTTXT As RSZELTTXTTable, ByRef C_T_ELTXREF As RSZ_X_ELTXREFTable, ByRef C_T_RANGE As RSZ_X_RANGETable, ByRef C_T_SELECT As RSZ_X_SELECTTable, ByRef C_T_UID_SERVER As RSZ_X_UID_SERVERTable, ByRef C_T_VAR As RSZ_X_VARTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_COMPONENT_SET_NEW")
            SetValue(lFunction, "I_COMPUID", I_COMPUID)
            SetValue(lFunction, "I_COPY_MODE", I_COPY_MODE)
            SetValue(lFunction, "I_LANGU", I_LANGU)
            SetValue(lFunction, "I_MESSAGES", I_MESSAGES)
            SetValue(lFunction, "I_NODE", I_NODE)
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            SetValue(lFunction, "I_QD_VERSION", I_QD_VERSION)
            SetValue(lFunction, "I_ROLE", I_ROLE)
            ' The C_T tables form a fixed list. Adding one means adding both its SetTable line and
            ' its matching GetTable line; otherwise its data is either sent but never read back,
            ' or read without ever being sent.
            SetTable(lFunction, "C_T_CALC", C_T_CALC)
            SetTable(lFunction, "C_T_CELL", C_T_CELL)
            SetTable(lFunction, "C_T_COMPDIR", C_T_COMPDIR)
            SetTable(lFunction, "C_T_COMPIC", C_T_COMPIC)
            SetTable(lFunction, "C_T_ELTATTR", C_T_ELTATTR)
            SetTable(lFunction, "C_T_ELTDIR", C_T_ELTDIR)
            SetTable(lFunction, "C_T_ELTPRIO", C_T_ELTPRIO)
            SetTable(lFunction, "C_T_ELTPRIO_2", C_T_ELTPRIO_2)
            SetTable(lFunction, "C_T_ELTPROP", C_T_ELTPROP)
            SetTable(lFunction, "C_T_ELTTXT", C_T_ELTTXT)
            SetTable(lFunction, "C_T_ELTXREF", C_T_ELTXREF)
            SetTable(lFunction, "C_T_RANGE", C_T_RANGE)
            SetTable(lFunction, "C_T_SELECT", C_T_SELECT)
            SetTable(lFunction, "C_T_UID_SERVER", C_T_UID_SERVER)
            SetTable(lFunction, "C_T_VAR", C_T_VAR)
            Invoke(lFunction)
            ' E_FORCE_MESSAGE_READ is only copied out. Any follow-up call it calls for is left to
            ' the caller.
            E_FORCE_MESSAGE_READ = lFunction.GetString("E_FORCE_MESSAGE_READ")
            E_GENUNIID = lFunction.GetString("E_GENUNIID")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "C_T_CALC", C_T_CALC)
            GetTable(lFunction, "C_T_CELL", C_T_CELL)
            GetTable(lFunction, "C_T_COMPDIR", C_T_COMPDIR)
            GetTable(lFunction, "C_T_COMPIC", C_T_COMPIC)
            GetTable(lFunction, "C_T_ELTATTR", C_T_ELTATTR)
            GetTable(lFunction, "C_T_ELTDIR", C_T_ELTDIR)
            GetTable(lFunction, "C_T_ELTPRIO", C_T_ELTPRIO)
            GetTable(lFunction, "C_T_ELTPRIO_2", C_T_ELTPRIO_2)
            GetTable(lFunction, "C_T_ELTPROP", C_T_ELTPROP)
            GetTable(lFunction, "C_T_ELTTXT", C_T_ELTTXT)
            GetTable(lFunction, "C_T_ELTXREF", C_T_ELTXREF)
            GetTable(lFunction, "C_T_RANGE", C_T_RANGE)
            GetTable(lFunction, "C_T_SELECT", C_T_SELECT)
            GetTable(lFunction, "C_T_UID_SERVER", C_T_UID_SERVER)
            GetTable(lFunction, "C_T_VAR", C_T_VAR)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_COMPONENT_GET, the call with the most parameters in this class: thirteen
        ''' scalar inputs and seventeen tables. Its fifteen C_T definition tables match
        ''' RSZ_X_COMPONENT_SET_NEW by name and type, so a loaded definition can be handed to that
        ''' method. C_T_ELTTXT_UI and E_T_HIER_INFO have no counterpart there.
        ''' </summary>
        Public Sub RSZ_X_COMPONENT_GET(ByVal I_BY_INFOCUBE As String, ByVal I_COMPID As String, ByVal I_COMPUID As String, ByVal I_DEQUEUE As String, ByVal I_GENUNIID As String, ByVal I_LANGU As String, ByVal I_OBJVERS As String, ByVal I_QD_VERSION As String, ByVal I_TEMPLATE_TYPE As String, ByVal I_USE_BACKUP As String, ByVal I_VARIABLE_IOBJNM As String, ByVal I_VARIABLE_TYPES As String, ByVal I_WITH_TEMPLATES As String, ByRef E_BACKUP_EXISTS As String, ByRef E_COMPUID As String, ByRef E_SUBRC As Integer, ByRef C_T_CALC As RSZ_X_CALCTable, ByRef C_T_CELL As RSZ_X_CELTable, ByRef C_T_COMPDIR As RSZ_X_COMPDIRTable, ByRef C_T_COMPIC As RSZ_X_COMPICTable, ByRef C_T_ELTATTR As RSZ_X_ELTATTRTable, ByRef C_T_ELTDIR As RSZ_X_ELTDIRTable, ByRef C_T_ELTPRIO As RSZ_X_ELTPRIOTable, ByRef C_T_ELTPRIO_2 As RSZ_X_ELTPRIO_2Table, ByRef C_T_ELTPROP As RSZ_X_ELTPROPTable, ByRef C_T_ELTTXT As RSZELTTXTTable, ByRef C_T_ELTTXT_UI As RSZ_X_ELTTXT_UITable, ByRef C_T_ELTXREF As RSZ_X_ELTXREFTable, ByRef C_T_RANGE As RSZ_X_RANGETable, ByRef C_T_SELECT As RSZ_X_SELECTTable, ByRef C_T_UID_SERVER As RSZ_X_UID_SERVERTable, ByRef C_T_VAR As RSZ_X_VARTable, ByRef E_T_HIER_INFO As RSZ_X_HIER_INFOTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_COMPONENT_GET")
            SetValue(lFunction, "I_BY_INFOCUBE", I_BY_INFOCUBE)
            SetValue(lFunction, "I_COMPID", I_COMPID)
            SetValue(lFunction, "I_COMPUID", I_COMPUID)
            SetValue(lFunction, "I_DEQUEUE", I_DEQUEUE)
            SetValue(lFunction, "I_GENUNIID", I_GENUNIID)
            SetValue(lFunction, "I_LANGU", I_LANGU)
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            SetValue(lFunction, "I_QD_VERSION", I_QD_VERSION)
            SetValue(lFunction, "I_TEMPLATE_TYPE", I_TEMPLATE_TYPE)
            SetValue(lFunction, "I_USE_BACKUP", I_USE_BACKUP)
            SetValue(lFunction, "I_VARIABLE_IOBJNM", I_VARIABLE_IOBJNM)
            SetValue(lFunction, "I_VARIABLE_TYPES", I_VARIABLE_TYPES)
            SetValue(lFunction, "I_WITH_TEMPLATES", I_WITH_TEMPLATES)
            ' C_T_ELTTXT uses RSZELTTXTTable while C_T_ELTTXT_UI uses RSZ_X_ELTTXT_UITable. The
            ' two row types have the same four fields but are different classes, so rows must be
            ' copied to move between them.
            SetTable(lFunction, "C_T_CALC", C_T_CALC)
            SetTable(lFunction, "C_T_CELL", C_T_CELL)
            SetTable(lFunction, "C_T_COMPDIR", C_T_COMPDIR)
            SetTable(lFunction, "C_T_COMPIC", C_T_COMPIC)
            SetTable(lFunction, "C_T_ELTATTR", C_T_ELTATTR)
            SetTable(lFunction, "C_T_ELTDIR", C_T_ELTDIR)
            SetTable(lFunction, "C_T_ELTPRIO", C_T_ELTPRIO)
            SetTable(lFunction, "C_T_ELTPRIO_2", C_T_ELTPRIO_2)
            SetTable(lFunction, "C_T_ELTPROP", C_T_ELTPROP)
            SetTable(lFunction, "C_T_ELTTXT", C_T_ELTTXT)
            SetTable(lFunction, "C_T_ELTTXT_UI", C_T_ELTTXT_UI)
            SetTable(lFunction, "C_T_ELTXREF", C_T_ELTXREF)
            SetTable(lFunction, "C_T_RANGE", C_T_RANGE)
            SetTable(lFunction, "C_T_SELECT", C_T_SELECT)
            SetTable(lFunction, "C_T_UID_SERVER", C_T_UID_SERVER)
            SetTable(lFunction, "C_T_VAR", C_T_VAR)
            SetTable(lFunction, "E_T_HIER_INFO", E_T_HIER_INFO)
            Invoke(lFunction)
            ' The three scalar results are read before the tables. Their order among themselves
            ' does not matter, because Invoke has already finished and each Get only reads a named
            ' parameter.
            E_BACKUP_EXISTS = lFunction.GetString("E_BACKUP_EXISTS")
            E_COMPUID = lFunction.GetString("E_COMPUID")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "C_T_CALC", C_T_CALC)
            GetTable(lFunction, "C_T_CELL", C_T_CELL)
            GetTable(lFunction, "C_T_COMPDIR", C_T_COMPDIR)
            GetTable(lFunction, "C_T_COMPIC", C_T_COMPIC)
            GetTable(lFunction, "C_T_ELTATTR", C_T_ELTATTR)
            GetTable(lFunction, "C_T_ELTDIR", C_T_ELTDIR)
            GetTable(lFunction, "C_T_ELTPRIO", C_T_ELTPRIO)
            GetTable(lFunction, "C_T_ELTPRIO_2", C_T_ELTPRIO_2)
            GetTable(lFunction, "C_T_ELTPROP", C_T_ELTPROP)
            GetTable(lFunction, "C_T_ELTTXT", C_T_ELTTXT)
            GetTable(lFunction, "C_T_ELTTXT_UI", C_T_ELTTXT_UI)
            GetTable(lFunction, "C_T_ELTXREF", C_T_ELTXREF)
            GetTable(lFunction, "C_T_RANGE", C_T_RANGE)
            GetTable(lFunction, "C_T_SELECT", C_T_SELECT)
            GetTable(lFunction, "C_T_UID_SERVER", C_T_UID_SERVER)
            GetTable(lFunction, "C_T_VAR", C_T_VAR)
            GetTable(lFunction, "E_T_HIER_INFO", E_T_HIER_INFO)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_DOCU_URL_GET. It has no E_SUBRC and no message table, so E_URL is the only
        ''' value returned and the only sign of the outcome.
        ''' </summary>
        Public Sub RSZ_X_DOCU_URL_GET(ByVal I_OBJNM As String, ByVal I_TLOGO As String, ByRef E_URL As String)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_DOCU_URL_GET")
            SetValue(lFunction, "I_OBJNM", I_OBJNM)
            SetValue(lFunction, "I_TLOGO", I_TLOGO)
            Invoke(lFunction)
            E_URL = lFunction.GetString("E_URL")
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_VALUES_GET, driven by I_T_PARAMS with I_T_ATTRINM and I_T_SELOPT as further
        ''' inputs. All six tables go out before Invoke and are read back after it.
        ''' </summary>
        Public Sub RSZ_X_VALUES_GET(ByRef E_SUBRC As Integer, ByRef E_T_ATR_VALUES As RSZX_VALUESTable, ByRef E_T_PARAMS As RSZX_EPAR_VAL_GETTable, ByRef E_T_VALUES As RSZX_CHAVLKEYTEXTTable, ByRef I_T_ATTRINM As RSZX_ATTRINMTable, ByRef I_T_PARAMS As RSZX_IPAR_VAL_GETTable, ByRef I_T_SELOPT As RSZX_SELOPTTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_VALUES_GET")
            SetTable(lFunction, "E_T_ATR_VALUES", E_T_ATR_VALUES)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "E_T_VALUES", E_T_VALUES)
            SetTable(lFunction, "I_T_ATTRINM", I_T_ATTRINM)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            ' RSZX_SELOPT rows hold SIGN, OPT, LOW and HIGH as Strings, and they are sent as
            ' given. Building well-formed selection rows is the caller's job.
            SetTable(lFunction, "I_T_SELOPT", I_T_SELOPT)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_ATR_VALUES", E_T_ATR_VALUES)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            ' E_T_VALUES rows hold CHAVL, CHAVL_EXT, their _NC variants and TEXT, all as Strings.
            ' Choosing which key form to show is left to the caller.
            GetTable(lFunction, "E_T_VALUES", E_T_VALUES)
            GetTable(lFunction, "I_T_ATTRINM", I_T_ATTRINM)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            GetTable(lFunction, "I_T_SELOPT", I_T_SELOPT)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_COMPONENT_NAME_CHECK with I_COMPID alone. E_SUBRC is the only result.
        ''' </summary>
        Public Sub RSZ_X_COMPONENT_NAME_CHECK(ByVal I_COMPID As String, ByRef E_SUBRC As Integer)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_COMPONENT_NAME_CHECK")
            SetValue(lFunction, "I_COMPID", I_COMPID)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_VARIABLES_GET. E_T_DATE_VARS, E_T_HIER_VARS, E_T_HNODE_VARS, E_T_VALUE_VARS
        ''' and E_T_VERS_VARS all use RSZX_VARIABLESTable, so one handler can read them all. Only
        ''' the parameter name tells them apart.
        ''' </summary>
        Public Sub RSZ_X_VARIABLES_GET(ByRef E_SUBRC As Integer, ByRef E_T_DATE_VARS As RSZX_VARIABLESTable, ByRef E_T_HIER_VARS As RSZX_VARIABLESTable, ByRef E_T_HNODE_VARS As RSZX_VARIABLESTable, ByRef E_T_PARAMS As RSZX_EPAR_VAR_GETTable, ByRef E_T_VALUE_VARS As RSZX_VARIABLESTable, ByRef E_T_VERS_VARS As RSZX_VARIABLESTable, ByRef I_T_PARAMS As RSZX_IPAR_VAR_GETTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_VARIABLES_GET")
            SetTable(lFunction, "E_T_DATE_VARS", E_T_DATE_VARS)
            SetTable(lFunction, "E_T_HIER_VARS", E_T_HIER_VARS)
            SetTable(lFunction, "E_T_HNODE_VARS", E_T_HNODE_VARS)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "E_T_VALUE_VARS", E_T_VALUE_VARS)
            SetTable(lFunction, "E_T_VERS_VARS", E_T_VERS_VARS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_DATE_VARS", E_T_DATE_VARS)
            GetTable(lFunction, "E_T_HIER_VARS", E_T_HIER_VARS)
            GetTable(lFunction, "E_T_HNODE_VARS", E_T_HNODE_VARS)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "E_T_VALUE_VARS", E_T_VALUE_VARS)
            GetTable(lFunction, "E_T_VERS_VARS", E_T_VERS_VARS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_OPEN_FIND. E_T_ALERTS and E_T_TREECONTENT share RSZ_X_TREECONTENTTable.
        ''' Together with E_T_NODES_TREE and E_T_RRI, they have the types RSZ_X_OPEN_DELETE and
        ''' RSZ_X_OPEN_PROP_TXT_GET take as I_T inputs, so found entries can be passed straight to
        ''' those calls.
        ''' </summary>
        Public Sub RSZ_X_OPEN_FIND(ByRef E_SUBRC As Integer, ByRef E_T_ALERTS As RSZ_X_TREECONTENTTable, ByRef E_T_NODES_TREE As RSBB_NODES_TREETable, ByRef E_T_PARAMS As RSZX_EPAR_OPEN_FINDTable, ByRef E_T_RRI As RSZX_RRI_TREECONTENTTable, ByRef E_T_TREECONTENT As RSZ_X_TREECONTENTTable, ByRef E_T_TREESTRUCTURE As RSZ_X_TREESTRUCTURETable, ByRef I_T_PARAMS As RSZX_IPAR_OPEN_FINDTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_OPEN_FIND")
            SetTable(lFunction, "E_T_ALERTS", E_T_ALERTS)
            SetTable(lFunction, "E_T_NODES_TREE", E_T_NODES_TREE)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "E_T_RRI", E_T_RRI)
            SetTable(lFunction, "E_T_TREECONTENT", E_T_TREECONTENT)
            SetTable(lFunction, "E_T_TREESTRUCTURE", E_T_TREESTRUCTURE)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_ALERTS", E_T_ALERTS)
            GetTable(lFunction, "E_T_NODES_TREE", E_T_NODES_TREE)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "E_T_RRI", E_T_RRI)
            GetTable(lFunction, "E_T_TREECONTENT", E_T_TREECONTENT)
            GetTable(lFunction, "E_T_TREESTRUCTURE", E_T_TREESTRUCTURE)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_MESSAGE_HELP_GET with a message id, a number and four variables, all as
        ''' Strings. I_MSGNO is text as well, so the caller must format a numeric message number.
        ''' The result arrives in E_T_HTML with one LINE String per row.
        ''' </summary>
        Public Sub RSZ_X_MESSAGE_HELP_GET(ByVal I_MSGID As String, ByVal I_MSGNO As String, ByVal I_MSGV1 As String, ByVal I_MSGV2 As String, ByVal I_MSGV3 As String, ByVal I_MSGV4 As String, ByRef E_SUBRC As Integer, ByRef E_T_HTML As HTMLLINETable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_MESSAGE_HELP_GET")
            SetValue(lFunction, "I_MSGID", I_MSGID)
            SetValue(lFunction, "I_MSGNO", I_MSGNO)
            SetValue(lFunction, "I_MSGV1", I_MSGV1)
            SetValue(lFunction, "I_MSGV2", I_MSGV2)
            SetValue(lFunction, "I_MSGV3", I_MSGV3)
            SetValue(lFunction, "I_MSGV4", I_MSGV4)
            SetTable(lFunction, "E_T_HTML", E_T_HTML)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_HTML", E_T_HTML)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_HIERNODE_PROP_GET. As in the other params-table calls, I_T_PARAMS is read
        ''' back after Invoke as well as sent.
        ''' </summary>
        Public Sub RSZ_X_HIERNODE_PROP_GET(ByRef E_SUBRC As Integer, ByRef E_T_PARAMS As RSZX_EPAR_HIER_PROP_GETTable, ByRef I_T_PARAMS As RSZX_IPAR_HIER_PROP_GETTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_HIERNODE_PROP_GET")
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_ATTRIBUTES_GET with three String inputs. It returns one table of ATTRINM and
        ''' TXTLG rows, plus E_SUBRC.
        ''' </summary>
        Public Sub RSZ_X_ATTRIBUTES_GET(ByVal I_CHABASNM As String, ByVal I_INFOCUBE As String, ByVal I_NAV_ONLY As String, ByRef E_SUBRC As Integer, ByRef E_T_ATTRIBUTES As RSZ_X_ATTRIBUTESTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_ATTRIBUTES_GET")
            SetValue(lFunction, "I_CHABASNM", I_CHABASNM)
            SetValue(lFunction, "I_INFOCUBE", I_INFOCUBE)
            SetValue(lFunction, "I_NAV_ONLY", I_NAV_ONLY)
            SetTable(lFunction, "E_T_ATTRIBUTES", E_T_ATTRIBUTES)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_ATTRIBUTES", E_T_ATTRIBUTES)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_INFOCUBES_GET. It takes I_INFOAREA as a scalar and also I_T_PARAMS, whose
        ''' rows carry their own INFOAREA field, so the same kind of value can arrive by two routes.
        ''' The proxy sends both as given.
        ''' </summary>
        Public Sub RSZ_X_INFOCUBES_GET(ByVal I_INFOAREA As String, ByRef E_SUBRC As Integer, ByRef E_T_INFOCUBE_F4 As RSZ_X_TREECONTENTTable, ByRef E_T_PARAMS As RSZX_EPAR_IC_LIST_GETTable, ByRef E_T_TREESTRUCTURE As RSZ_X_TREESTRUCTURETable, ByRef I_T_PARAMS As RSZX_IPAR_IC_LIST_GETTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_INFOCUBES_GET")
            SetValue(lFunction, "I_INFOAREA", I_INFOAREA)
            ' E_T_INFOCUBE_F4 uses the tree content table type shared with the RSZ_X_OPEN_FIND
            ' results. E_T_TREESTRUCTURE uses the shared tree structure type.
            SetTable(lFunction, "E_T_INFOCUBE_F4", E_T_INFOCUBE_F4)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "E_T_TREESTRUCTURE", E_T_TREESTRUCTURE)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_INFOCUBE_F4", E_T_INFOCUBE_F4)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "E_T_TREESTRUCTURE", E_T_TREESTRUCTURE)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_COMPONENT_DELETE with five String inputs, including I_ENQMODE and
        ''' I_NO_DIALOG, and returns only E_SUBRC. It takes a single I_COMPUID, whereas
        ''' RSZ_X_OPEN_DELETE takes COMPUID values as table rows.
        ''' </summary>
        Public Sub RSZ_X_COMPONENT_DELETE(ByVal I_COMPUID As String, ByVal I_DELETE_VARIABLES As String, ByVal I_ENQMODE As String, ByVal I_NO_DIALOG As String, ByVal I_OBJVERS As String, ByRef E_SUBRC As Integer)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_COMPONENT_DELETE")
            SetValue(lFunction, "I_COMPUID", I_COMPUID)
            SetValue(lFunction, "I_DELETE_VARIABLES", I_DELETE_VARIABLES)
            SetValue(lFunction, "I_ENQMODE", I_ENQMODE)
            SetValue(lFunction, "I_NO_DIALOG", I_NO_DIALOG)
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_MULTI_MEMBER_TEXT_GET. C_T_DEP and C_T_MEMBERS go out and come back, and
        ''' C_T_DEP is typed RSRDEPTable. RSZ_X_MULTI_MEMBER_TEXT_GET740 differs only in the
        ''' function name and in using RSR_X_DEPTable.
        ''' </summary>
        Public Sub RSZ_X_MULTI_MEMBER_TEXT_GET(ByRef E_SUBRC As Integer, ByRef C_T_DEP As RSRDEPTable, ByRef C_T_MEMBERS As RSZX_MEMBERTable, ByRef E_T_PARAMS As RSZX_EPAR_MMTEXT_GETTable, ByRef I_T_PARAMS As RSZX_IPAR_MMTEXT_GETTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_MULTI_MEMBER_TEXT_GET")
            SetTable(lFunction, "C_T_DEP", C_T_DEP)
            SetTable(lFunction, "C_T_MEMBERS", C_T_MEMBERS)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "C_T_DEP", C_T_DEP)
            GetTable(lFunction, "C_T_MEMBERS", C_T_MEMBERS)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Because C_T_DEP is RSR_X_DEPTable here, dependency rows cannot move between this call
        ''' and RSZ_X_MULTI_MEMBER_TEXT_GET without copying, even though RSRDEP and RSR_X_DEP have
        ''' the same three fields.
        ''' </summary>
        Public Sub RSZ_X_MULTI_MEMBER_TEXT_GET740(ByRef E_SUBRC As Integer, ByRef C_T_DEP As RSR_X_DEPTable, ByRef C_T_MEMBERS As RSZX_MEMBERTable, ByRef E_T_PARAMS As RSZX_EPAR_MMTEXT_GETTable, ByRef I_T_PARAMS As RSZX_IPAR_MMTEXT_GETTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_MULTI_MEMBER_TEXT_GET740")
            SetTable(lFunction, "C_T_DEP", C_T_DEP)
            SetTable(lFunction, "C_T_MEMBERS", C_T_MEMBERS)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "C_T_DEP", C_T_DEP)
            GetTable(lFunction, "C_T_MEMBERS", C_T_MEMBERS)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_MEMBER_TEXT_GET. I_MEMBER_EXT goes in, and both E_MEMBER_EXT and
        ''' E_MEMBER_INT come out alongside the short and long text. RSZ_X_MEMBER_TEXT_GET_740 has
        ''' the same parameters apart from the table type of C_T_DEP.
        ''' </summary>
        Public Sub RSZ_X_MEMBER_TEXT_GET(ByVal I_CHECK_EXISTENCE As String, ByVal I_IOBJNM As String, ByVal I_LANGU As String, ByVal I_MEMBER_EXT As String, ByVal I_SELTP As String, ByRef E_MEMBER_EXT As String, ByRef E_MEMBER_INT As String, ByRef E_SUBRC As Integer, ByRef E_TXTLG As String, ByRef E_TXTSH As String, ByRef C_T_DEP As RSRDEPTable, ByRef E_T_PARAMS As RSZX_EPAR_MEMBER_TEXT_GETTable, ByRef I_T_PARAMS As RSZX_IPAR_MEMBER_TEXT_GETTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_MEMBER_TEXT_GET")
            SetValue(lFunction, "I_CHECK_EXISTENCE", I_CHECK_EXISTENCE)
            SetValue(lFunction, "I_IOBJNM", I_IOBJNM)
            SetValue(lFunction, "I_LANGU", I_LANGU)
            SetValue(lFunction, "I_MEMBER_EXT", I_MEMBER_EXT)
            SetValue(lFunction, "I_SELTP", I_SELTP)
            SetTable(lFunction, "C_T_DEP", C_T_DEP)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            ' All five scalar results overwrite the caller's ByRef variables. Their values before
            ' the call are never read.
            E_MEMBER_EXT = lFunction.GetString("E_MEMBER_EXT")
            E_MEMBER_INT = lFunction.GetString("E_MEMBER_INT")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            E_TXTLG = lFunction.GetString("E_TXTLG")
            E_TXTSH = lFunction.GetString("E_TXTSH")
            GetTable(lFunction, "C_T_DEP", C_T_DEP)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Twin of RSZ_X_MEMBER_TEXT_GET that sends C_T_DEP as RSR_X_DEPTable. Its remote name has
        ''' an underscore before 740, unlike RSZ_X_MULTI_MEMBER_TEXT_GET740, and the string given to
        ''' CreateFunction must match the remote name exactly.
        ''' </summary>
        Public Sub RSZ_X_MEMBER_TEXT_GET_740(ByVal I_CHECK_EXISTENCE As String, ByVal I_IOBJNM As String, ByVal I_LANGU As String, ByVal I_MEMBER_EXT As String, ByVal I_SELTP As String, ByRef E_MEMBER_EXT As String, ByRef E_MEMBER_INT As String, ByRef E_SUBRC As Integer, ByRef E_TXTLG As String, ByRef E_TXTSH As String, ByRef C_T_DEP As RSR_X_DEPTable, ByRef E_T_PARAMS As RSZX_EPAR_MEMBER_TEXT_GETTable, ByRef I_T_PARAMS As RSZX_IPAR_MEMBER_TEXT_GETTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_MEMBER_TEXT_GET_740")
            SetValue(lFunction, "I_CHECK_EXISTENCE", I_CHECK_EXISTENCE)
            SetValue(lFunction, "I_IOBJNM", I_IOBJNM)
            SetValue(lFunction, "I_LANGU", I_LANGU)
            SetValue(lFunction, "I_MEMBER_EXT", I_MEMBER_EXT)
            SetValue(lFunction, "I_SELTP", I_SELTP)
            SetTable(lFunction, "C_T_DEP", C_T_DEP)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_MEMBER_EXT = lFunction.GetString("E_MEMBER_EXT")
            E_MEMBER_INT = lFunction.GetString("E_MEMBER_INT")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            E_TXTLG = lFunction.GetString("E_TXTLG")
            E_TXTSH = lFunction.GetString("E_TXTSH")
            GetTable(lFunction, "C_T_DEP", C_T_DEP)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_OPEN_DELETE. I_T_ALERTS, I_T_NODES_TREE, I_T_RRI and I_T_TREECONTENT have
        ''' the types RSZ_X_OPEN_FIND and RSZ_X_OPEN_TREE_GET return. E_T_PARAMS rows carry COMPUID
        ''' with a DELETED string.
        ''' </summary>
        Public Sub RSZ_X_OPEN_DELETE(ByRef E_SUBRC As Integer, ByRef E_T_PARAMS As RSZX_EPAR_OPEN_DELETETable, ByRef I_T_ALERTS As RSZ_X_TREECONTENTTable, ByRef I_T_NODES_TREE As RSBB_NODES_TREETable, ByRef I_T_PARAMS As RSZX_IPAR_OPEN_DELETETable, ByRef I_T_RRI As RSZX_RRI_TREECONTENTTable, ByRef I_T_TREECONTENT As RSZ_X_TREECONTENTTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_OPEN_DELETE")
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_ALERTS", I_T_ALERTS)
            SetTable(lFunction, "I_T_NODES_TREE", I_T_NODES_TREE)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            SetTable(lFunction, "I_T_RRI", I_T_RRI)
            SetTable(lFunction, "I_T_TREECONTENT", I_T_TREECONTENT)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_ALERTS", I_T_ALERTS)
            GetTable(lFunction, "I_T_NODES_TREE", I_T_NODES_TREE)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            GetTable(lFunction, "I_T_RRI", I_T_RRI)
            GetTable(lFunction, "I_T_TREECONTENT", I_T_TREECONTENT)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_OPEN_PROP_TXT_GET with the same four I_T tree tables as RSZ_X_OPEN_DELETE.
        ''' Property texts return as NAME, TEXT and VALUE rows in E_T_PROP_TEXTS.
        ''' </summary>
        Public Sub RSZ_X_OPEN_PROP_TXT_GET(ByRef E_SUBRC As Integer, ByRef E_T_PARAMS As RSZX_EPAR_OPEN_PROP_GETTable, ByRef E_T_PROP_TEXTS As RSZX_PROP_TEXTSTable, ByRef I_T_ALERTS As RSZ_X_TREECONTENTTable, ByRef I_T_NODES_TREE As RSBB_NODES_TREETable, ByRef I_T_PARAMS As RSZX_IPAR_OPEN_PROP_GETTable, ByRef I_T_RRI As RSZX_RRI_TREECONTENTTable, ByRef I_T_TREECONTENT As RSZ_X_TREECONTENTTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_OPEN_PROP_TXT_GET")
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "E_T_PROP_TEXTS", E_T_PROP_TEXTS)
            SetTable(lFunction, "I_T_ALERTS", I_T_ALERTS)
            SetTable(lFunction, "I_T_NODES_TREE", I_T_NODES_TREE)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            SetTable(lFunction, "I_T_RRI", I_T_RRI)
            SetTable(lFunction, "I_T_TREECONTENT", I_T_TREECONTENT)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "E_T_PROP_TEXTS", E_T_PROP_TEXTS)
            GetTable(lFunction, "I_T_ALERTS", I_T_ALERTS)
            GetTable(lFunction, "I_T_NODES_TREE", I_T_NODES_TREE)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            GetTable(lFunction, "I_T_RRI", I_T_RRI)
            GetTable(lFunction, "I_T_TREECONTENT", I_T_TREECONTENT)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_MESSAGES_GET. I_LAST_N_CALLS is declared String, so a count must be sent as
        ''' text; for example 5 becomes "5". Rows come back in E_T_MESG.
        ''' </summary>
        Public Sub RSZ_X_MESSAGES_GET(ByVal I_LAST_N_CALLS As String, ByRef E_SUBRC As Integer, ByRef E_T_MESG As RRX_MESGTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_MESSAGES_GET")
            SetValue(lFunction, "I_LAST_N_CALLS", I_LAST_N_CALLS)
            SetTable(lFunction, "E_T_MESG", E_T_MESG)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_MESG", E_T_MESG)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_CONTROL_TEXTS_GET, which returns eleven scalar values and five tables. The
        ''' frontend and server version parts arrive as Strings. Compared as text, "10" sorts before
        ''' "9", so they need converting to numbers before any range check.
        ''' </summary>
        Public Sub RSZ_X_CONTROL_TEXTS_GET(ByVal I_LANGU As String, ByVal I_TEXTGROUP As String, ByRef E_FRONTEND_MAJOR_VERSION As String, ByRef E_FRONTEND_MINOR_VERSION As String, ByRef E_FRONTEND_REVISION As String, ByRef E_MAX_FRONTEND_MAJOR_VERSION As String, ByRef E_MAX_FRONTEND_MINOR_VERSION As String, ByRef E_MAX_FRONTEND_REVISION As String, ByRef E_SERVER_VERSION As String, ByRef E_SHOW_FOLDERS As String, ByRef E_SHOW_HISTORY As String, ByRef E_SUBRC As Integer, ByRef E_URL_PREFIX As String, ByRef E_T_CONTROL_TEXT As RSZ_X_CONTROL_TEXTTable, ByRef E_T_OPERATOR As RSZ_X_TREECONTENTTable, ByRef E_T_PARAMS As RSZ_X_CTG_EPARAMSTable, ByRef E_T_TREESTRUCTURE As RSZ_X_TREESTRUCTURETable, ByRef I_T_PARAMS As RSZ_X_CTG_IPARAMSTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_CONTROL_TEXTS_GET")
            SetValue(lFunction, "I_LANGU", I_LANGU)
            SetValue(lFunction, "I_TEXTGROUP", I_TEXTGROUP)
            SetTable(lFunction, "E_T_CONTROL_TEXT", E_T_CONTROL_TEXT)
            ' E_T_OPERATOR here is RSZ_X_TREECONTENTTable. RSZ_X_QUERY_DESIGNER_INIT returns
            ' RSZ_X_OPERATORTable under the same parameter name, so the operator lists from the
            ' two calls are different types.
            SetTable(lFunction, "E_T_OPERATOR", E_T_OPERATOR)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "E_T_TREESTRUCTURE", E_T_TREESTRUCTURE)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_FRONTEND_MAJOR_VERSION = lFunction.GetString("E_FRONTEND_MAJOR_VERSION")
            E_FRONTEND_MINOR_VERSION = lFunction.GetString("E_FRONTEND_MINOR_VERSION")
            E_FRONTEND_REVISION = lFunction.GetString("E_FRONTEND_REVISION")
            E_MAX_FRONTEND_MAJOR_VERSION = lFunction.GetString("E_MAX_FRONTEND_MAJOR_VERSION")
            E_MAX_FRONTEND_MINOR_VERSION = lFunction.GetString("E_MAX_FRONTEND_MINOR_VERSION")
            E_MAX_FRONTEND_REVISION = lFunction.GetString("E_MAX_FRONTEND_REVISION")
            ' E_SERVER_VERSION arrives as a scalar, while E_T_PARAMS rows also have a
            ' SERVER_VERSION field. The proxy reads both and leaves any comparison to the caller.
            E_SERVER_VERSION = lFunction.GetString("E_SERVER_VERSION")
            E_SHOW_FOLDERS = lFunction.GetString("E_SHOW_FOLDERS")
            E_SHOW_HISTORY = lFunction.GetString("E_SHOW_HISTORY")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            E_URL_PREFIX = lFunction.GetString("E_URL_PREFIX")
            GetTable(lFunction, "E_T_CONTROL_TEXT", E_T_CONTROL_TEXT)
            GetTable(lFunction, "E_T_OPERATOR", E_T_OPERATOR)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "E_T_TREESTRUCTURE", E_T_TREESTRUCTURE)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_COMPONENT_EXIST. It returns E_COMPONENT_NOT_FOUND as a String separate from
        ''' E_SUBRC, plus E_COMPID, E_COMPUID, E_DEFTP, E_INFOCUBE and E_TXTLG. All seven results
        ''' are read whatever I_RETURN_DEFTP and I_RETURN_TXTLG were set to.
        ''' </summary>
        Public Sub RSZ_X_COMPONENT_EXIST(ByVal I_CHECK_NAME As String, ByVal I_COMPID As String, ByVal I_COMPUID As String, ByVal I_GENUNIID As String, ByVal I_OBJVERS As String, ByVal I_RETURN_DEFTP As String, ByVal I_RETURN_TXTLG As String, ByRef E_COMPID As String, ByRef E_COMPONENT_NOT_FOUND As String, ByRef E_COMPUID As String, ByRef E_DEFTP As String, ByRef E_INFOCUBE As String, ByRef E_SUBRC As Integer, ByRef E_TXTLG As String)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_COMPONENT_EXIST")
            SetValue(lFunction, "I_CHECK_NAME", I_CHECK_NAME)
            SetValue(lFunction, "I_COMPID", I_COMPID)
            SetValue(lFunction, "I_COMPUID", I_COMPUID)
            SetValue(lFunction, "I_GENUNIID", I_GENUNIID)
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            SetValue(lFunction, "I_RETURN_DEFTP", I_RETURN_DEFTP)
            SetValue(lFunction, "I_RETURN_TXTLG", I_RETURN_TXTLG)
            Invoke(lFunction)
            E_COMPID = lFunction.GetString("E_COMPID")
            E_COMPONENT_NOT_FOUND = lFunction.GetString("E_COMPONENT_NOT_FOUND")
            E_COMPUID = lFunction.GetString("E_COMPUID")
            E_DEFTP = lFunction.GetString("E_DEFTP")
            E_INFOCUBE = lFunction.GetString("E_INFOCUBE")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            E_TXTLG = lFunction.GetString("E_TXTLG")
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_SHAPEFILES_DOWNLOAD. Its list rows carry IOBJNM, FILENAME and URL Strings,
        ''' so the rows hold names and locations rather than file bytes.
        ''' </summary>
        Public Sub RSZ_X_SHAPEFILES_DOWNLOAD(ByRef E_SUBRC As Integer, ByRef E_T_PARAMS As RSZX_EPAR_SHAPE_DOWNLOADTable, ByRef E_T_SHAPEFILE_LIST As RSZX_SHAPEFILE_LISTTable, ByRef I_T_PARAMS As RSZX_IPAR_SHAPE_DOWNLOADTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_SHAPEFILES_DOWNLOAD")
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "E_T_SHAPEFILE_LIST", E_T_SHAPEFILE_LIST)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "E_T_SHAPEFILE_LIST", E_T_SHAPEFILE_LIST)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_MEMBERS_GET. I_LIMIT is declared Integer here and in RSZ_X_MEMBERS_GET_740,
        ''' the only numeric inputs in this class, so SetValue passes it as a number.
        ''' E_MORE_MEMBERS_EXIST returns as a String next to E_T_MEMBER_LIST.
        ''' </summary>
        Public Sub RSZ_X_MEMBERS_GET(ByVal I_DATETO As String, ByVal I_GIVE_ALL As String, ByVal I_INFOCUBE As String, ByVal I_IOBJNM As String, ByVal I_IOBJTP As String, ByVal I_LIMIT As Integer, ByVal I_MEMBER_EXT As String, ByVal I_OBJVERS As String, ByRef E_MORE_MEMBERS_EXIST As String, ByRef E_SUBRC As Integer, ByRef C_T_DEP As RSRDEPTable, ByRef E_T_MEMBER_LIST As RSZ_X_MEMBER_LISTTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_MEMBERS_GET")
            SetValue(lFunction, "I_DATETO", I_DATETO)
            SetValue(lFunction, "I_GIVE_ALL", I_GIVE_ALL)
            SetValue(lFunction, "I_INFOCUBE", I_INFOCUBE)
            SetValue(lFunction, "I_IOBJNM", I_IOBJNM)
            SetValue(lFunction, "I_IOBJTP", I_IOBJTP)
            SetValue(lFunction, "I_LIMIT", I_LIMIT)
            SetValue(lFunction, "I_MEMBER_EXT", I_MEMBER_EXT)
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            SetTable(lFunction, "C_T_DEP", C_T_DEP)
            SetTable(lFunction, "E_T_MEMBER_LIST", E_T_MEMBER_LIST)
            Invoke(lFunction)
            E_MORE_MEMBERS_EXIST = lFunction.GetString("E_MORE_MEMBERS_EXIST")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "C_T_DEP", C_T_DEP)
            GetTable(lFunction, "E_T_MEMBER_LIST", E_T_MEMBER_LIST)
        End Sub

        ''' <summary>
        ''' Same inputs and outputs as RSZ_X_MEMBERS_GET, except that C_T_DEP is RSR_X_DEPTable, as
        ''' in the other 740-named calls.
        ''' </summary>
        Public Sub RSZ_X_MEMBERS_GET_740(ByVal I_DATETO As String, ByVal I_GIVE_ALL As String, ByVal I_INFOCUBE As String, ByVal I_IOBJNM As String, ByVal I_IOBJTP As String, ByVal I_LIMIT As Integer, ByVal I_MEMBER_EXT As String, ByVal I_OBJVERS As String, ByRef E_MORE_MEMBERS_EXIST As String, ByRef E_SUBRC As Integer, ByRef C_T_DEP As RSR_X_DEPTable, ByRef E_T_MEMBER_LIST As RSZ_X_MEMBER_LISTTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_MEMBERS_GET_740")
            SetValue(lFunction, "I_DATETO", I_DATETO)
            SetValue(lFunction, "I_GIVE_ALL", I_GIVE_ALL)
            SetValue(lFunction, "I_INFOCUBE", I_INFOCUBE)
            SetValue(lFunction, "I_IOBJNM", I_IOBJNM)
            SetValue(lFunction, "I_IOBJTP", I_IOBJTP)
            SetValue(lFunction, "I_LIMIT", I_LIMIT)
            SetValue(lFunction, "I_MEMBER_EXT", I_MEMBER_EXT)
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            SetTable(lFunction, "C_T_DEP", C_T_DEP)
            SetTable(lFunction, "E_T_MEMBER_LIST", E_T_MEMBER_LIST)
            Invoke(lFunction)
            E_MORE_MEMBERS_EXIST = lFunction.GetString("E_MORE_MEMBERS_EXIST")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "C_T_DEP", C_T_DEP)
            GetTable(lFunction, "E_T_MEMBER_LIST", E_T_MEMBER_LIST)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_HIERLEVEL_GET. Results come in E_T_HVALUES rows whose LEVEL is a String.
        ''' </summary>
        Public Sub RSZ_X_HIERLEVEL_GET(ByRef E_SUBRC As Integer, ByRef E_T_HVALUES As RSZX_HVALUESTable, ByRef E_T_PARAMS As RSZX_EPAR_HLVL_GETTable, ByRef I_T_PARAMS As RSZX_IPAR_HLVL_GETTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_HIERLEVEL_GET")
            SetTable(lFunction, "E_T_HVALUES", E_T_HVALUES)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_HVALUES", E_T_HVALUES)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_OPEN_TREE_GET. Its four C_T tables are sent and read back, and their types
        ''' match the I_T inputs of RSZ_X_OPEN_DELETE and RSZ_X_OPEN_PROP_TXT_GET, so a tree loaded
        ''' here can feed those calls.
        ''' </summary>
        Public Sub RSZ_X_OPEN_TREE_GET(ByRef E_SUBRC As Integer, ByRef C_T_ALERTS As RSZ_X_TREECONTENTTable, ByRef C_T_NODES_TREE As RSBB_NODES_TREETable, ByRef C_T_RRI As RSZX_RRI_TREECONTENTTable, ByRef C_T_TREECONTENT As RSZ_X_TREECONTENTTable, ByRef E_T_PARAMS As RSZX_EPAR_OPEN_TREE_GETTable, ByRef E_T_TREESTRUCTURE As RSZ_X_TREESTRUCTURETable, ByRef I_T_PARAMS As RSZX_IPAR_OPEN_TREE_GETTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_OPEN_TREE_GET")
            SetTable(lFunction, "C_T_ALERTS", C_T_ALERTS)
            SetTable(lFunction, "C_T_NODES_TREE", C_T_NODES_TREE)
            SetTable(lFunction, "C_T_RRI", C_T_RRI)
            SetTable(lFunction, "C_T_TREECONTENT", C_T_TREECONTENT)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "E_T_TREESTRUCTURE", E_T_TREESTRUCTURE)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "C_T_ALERTS", C_T_ALERTS)
            GetTable(lFunction, "C_T_NODES_TREE", C_T_NODES_TREE)
            GetTable(lFunction, "C_T_RRI", C_T_RRI)
            GetTable(lFunction, "C_T_TREECONTENT", C_T_TREECONTENT)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "E_T_TREESTRUCTURE", E_T_TREESTRUCTURE)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_NEW_UID_GET. RSZX_IPAR_UID_GET rows carry COUNT as a String, so a requested
        ''' count is sent as text. E_T_PARAMS returns rows that each hold one ELTUID.
        ''' </summary>
        Public Sub RSZ_X_NEW_UID_GET(ByRef E_SUBRC As Integer, ByRef E_T_PARAMS As RSZX_EPAR_UID_GETTable, ByRef I_T_PARAMS As RSZX_IPAR_UID_GETTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_NEW_UID_GET")
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_QUERY_DESIGNER_INIT with no inputs. It returns E_SUBRC and the E_T_OPERATOR
        ''' rows.
        ''' </summary>
        Public Sub RSZ_X_QUERY_DESIGNER_INIT(ByRef E_SUBRC As Integer, ByRef E_T_OPERATOR As RSZ_X_OPERATORTable)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_QUERY_DESIGNER_INIT")
            SetTable(lFunction, "E_T_OPERATOR", E_T_OPERATOR)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_OPERATOR", E_T_OPERATOR)
        End Sub

        ''' <summary>
        ''' Calls RSZ_X_COMPONENT_TIMESTAMP_CHK. I_TIMESTAMP and E_TIMESTAMP are both Strings, so a
        ''' returned timestamp can be kept and sent back unchanged on a later call. E_FORCE_RELOAD
        ''' comes back as its own String.
        ''' </summary>
        Public Sub RSZ_X_COMPONENT_TIMESTAMP_CHK(ByVal I_COMPID As String, ByVal I_COMPUID As String, ByVal I_GENUNIID As String, ByVal I_OBJVERS As String, ByVal I_TIMESTAMP As String, ByRef E_FORCE_RELOAD As String, ByRef E_SUBRC As Integer, ByRef E_TIMESTAMP As String)
            Dim lFunction As RfcFunction = CreateFunction("RSZ_X_COMPONENT_TIMESTAMP_CHK")
            SetValue(lFunction, "I_COMPID", I_COMPID)
            SetValue(lFunction, "I_COMPUID", I_COMPUID)
            SetValue(lFunction, "I_GENUNIID", I_GENUNIID)
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            SetValue(lFunction, "I_TIMESTAMP", I_TIMESTAMP)
            Invoke(lFunction)
            E_FORCE_RELOAD = lFunction.GetString("E_FORCE_RELOAD")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            E_TIMESTAMP = lFunction.GetString("E_TIMESTAMP")
        End Sub

        ''' <summary>
        ''' Calls SCSI_GET_SYSTEM_INFO with no inputs. Six Strings and E_T_CVERS come back, and the
        ''' table still goes through SetTable before Invoke like every table in this class.
        ''' </summary>
        Public Sub SCSI_GET_SYSTEM_INFO(ByRef E_INSTNO As String, ByRef E_DBSYS As String, ByRef E_OPSYS As String, ByRef E_SAPRL As String, ByRef E_SYSID As String, ByRef E_UNAME As String, ByRef E_T_CVERS As CVERSTable)
            Dim lFunction As RfcFunction = CreateFunction("SCSI_GET_SYSTEM_INFO")
            SetTable(lFunction, "E_T_CVERS", E_T_CVERS)
            Invoke(lFunction)
            E_INSTNO = lFunction.GetString("E_INSTNO")
            E_DBSYS = lFunction.GetString("E_DBSYS")
            E_OPSYS = lFunction.GetString("E_OPSYS")
            E_SAPRL = lFunction.GetString("E_SAPRL")
            E_SYSID = lFunction.GetString("E_SYSID")
            E_UNAME = lFunction.GetString("E_UNAME")
            GetTable(lFunction, "E_T_CVERS", E_T_CVERS)
        End Sub

    End Class

    ''' <summary>
    ''' Returned through E_S_INFOPROV_CAPABILITIES. Each property of each row and structure type in
    ''' this namespace starts as an empty string, so a newly created object never holds Nothing in a
    ''' field.
    ''' </summary>
    Public Class RSZ_X_INFOPROV_CAPABILITIES
        Public Property FILTER_EXIST As String = ""
        Public Property INPUT_ALLOWED As String = ""
        Public Property SHEET_EXIST As String = ""
    End Class

    ''' <summary>
    ''' Row of E_T_CVERS, with COMPONENT and EXTRELEASE as Strings.
    ''' </summary>
    Public Class CVERS
        Public Property COMPONENT As String = ""
        Public Property EXTRELEASE As String = ""
    End Class

    ''' <summary>
    ''' The table classes in this namespace declare no members. Each names a BExTable of one row
    ''' type, and two tables are interchangeable only when they are the same class.
    ''' </summary>
    Public Class CVERSTable
        Inherits BExTable(Of CVERS)
    End Class

    ''' <summary>
    ''' Row of E_T_HTML from RSZ_X_MESSAGE_HELP_GET, holding a single LINE String.
    ''' </summary>
    Public Class HTMLLINE
        Public Property LINE As String = ""
    End Class

    Public Class HTMLLINETable
        Inherits BExTable(Of HTMLLINE)
    End Class

    ''' <summary>
    ''' Row of E_T_ATR from RSZ_X_QUERY_GET. Its fields match RSZX_ATTRIBUTE, but the classes are
    ''' distinct, so rows cannot be assigned from one to the other.
    ''' </summary>
    Public Class RRX_ATR
        Public Property IOBJNM As String = ""
        Public Property ATTRINM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RRX_ATRTable
        Inherits BExTable(Of RRX_ATR)
    End Class

    ''' <summary>
    ''' Row of E_T_CEL from RSZ_X_QUERY_GET. It is unrelated to RSZ_X_CEL, the row type of the CELL
    ''' definition tables, which carries only ELTUID.
    ''' </summary>
    Public Class RRX_CEL
        Public Property CELLID As String = ""
        Public Property ELTUID As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RRX_CELTable
        Inherits BExTable(Of RRX_CEL)
    End Class

    ''' <summary>
    ''' Row of E_T_CON. ACTIVE is a String, not a Boolean, so it reaches the caller exactly as the
    ''' remote side returned it.
    ''' </summary>
    Public Class RRX_CON
        Public Property CONID As String = ""
        Public Property ACTIVE As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RRX_CONTable
        Inherits BExTable(Of RRX_CON)
    End Class

    ''' <summary>
    ''' Row of E_T_MESG. Its fields (ARBGB, TXTNR, MSGTY, TEXT) differ from BICS_PROV_S_MESSAGE in
    ''' the report and MIME groups, so code that handles one kind of message row cannot take the
    ''' other.
    ''' </summary>
    Public Class RRX_MESG
        Public Property ARBGB As String = ""
        Public Property TXTNR As String = ""
        Public Property MSGTY As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RRX_MESGTable
        Inherits BExTable(Of RRX_MESG)
    End Class

    ''' <summary>
    ''' NAME and VALUE row of E_T_PROPERTIES from RSZ_X_QUERY_GET.
    ''' </summary>
    Public Class RRX_PROPERTIES
        Public Property NAME As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RRX_PROPERTIESTable
        Inherits BExTable(Of RRX_PROPERTIES)
    End Class

    ''' <summary>
    ''' Row of E_T_DIM. AXIS is a String, so any axis code passes through untouched.
    ''' </summary>
    Public Class RRX_X_DIM
        Public Property ELTUID As String = ""
        Public Property IOBJNM As String = ""
        Public Property AXIS As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RRX_X_DIMTable
        Inherits BExTable(Of RRX_X_DIM)
    End Class

    ''' <summary>
    ''' Row of E_T_FAC, with the same ELTUID, IOBJNM and TXTLG fields as RRX_X_DIM but no AXIS.
    ''' </summary>
    Public Class RRX_X_FAC
        Public Property ELTUID As String = ""
        Public Property IOBJNM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RRX_X_FACTable
        Inherits BExTable(Of RRX_X_FAC)
    End Class

    ''' <summary>
    ''' Row of E_T_MEM. It carries ELTUID and IOBJNM like RRX_X_DIM and RRX_X_FAC, plus a CHAVL
    ''' value and its TEXT.
    ''' </summary>
    Public Class RRX_X_MEM
        Public Property ELTUID As String = ""
        Public Property IOBJNM As String = ""
        Public Property CHAVL As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RRX_X_MEMTable
        Inherits BExTable(Of RRX_X_MEM)
    End Class

    ''' <summary>
    ''' Row of the NODES_TREE tables. NODEID and PARENTID are Strings in a flat table, so any
    ''' nesting has to be rebuilt from the PARENTID links by the caller.
    ''' </summary>
    Public Class RSBB_NODES_TREE
        Public Property NODEID As String = ""
        Public Property PARENTID As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RSBB_NODES_TREETable
        Inherits BExTable(Of RSBB_NODES_TREE)
    End Class

    ''' <summary>
    ''' Row of C_T_DEP in the member calls whose names lack 740. It has the same three fields as
    ''' RSR_X_DEP.
    ''' </summary>
    Public Class RSRDEP
        Public Property IOBJNM As String = ""
        Public Property DEPIOBJNM As String = ""
        Public Property CHAVL As String = ""
    End Class

    Public Class RSRDEPTable
        Inherits BExTable(Of RSRDEP)
    End Class

    ''' <summary>
    ''' Row of C_T_DEP in RSZ_X_MULTI_MEMBER_TEXT_GET740, RSZ_X_MEMBER_TEXT_GET_740 and
    ''' RSZ_X_MEMBERS_GET_740.
    ''' </summary>
    Public Class RSR_X_DEP
        Public Property IOBJNM As String = ""
        Public Property DEPIOBJNM As String = ""
        Public Property CHAVL As String = ""
    End Class

    Public Class RSR_X_DEPTable
        Inherits BExTable(Of RSR_X_DEP)
    End Class

    ''' <summary>
    ''' Row of C_T_ELTTXT in the component get and set calls. It has the same four fields as
    ''' RSZ_X_ELTTXT_UI.
    ''' </summary>
    Public Class RSZELTTXT
        Public Property ELTUID As String = ""
        Public Property LANGU As String = ""
        Public Property TXTSH As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZELTTXTTable
        Inherits BExTable(Of RSZELTTXT)
    End Class

    ''' <summary>
    ''' Row of E_T_ATTRIBUTES in RSZ_X_INFO4SELECTOR_GET. It carries IOBJNM, which RSZ_X_ATTRIBUTES
    ''' lacks.
    ''' </summary>
    Public Class RSZX_ATTRIBUTE
        Public Property IOBJNM As String = ""
        Public Property ATTRINM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZX_ATTRIBUTETable
        Inherits BExTable(Of RSZX_ATTRIBUTE)
    End Class

    ''' <summary>
    ''' Row of I_T_ATTRINM in RSZ_X_VALUES_GET, one attribute name per row.
    ''' </summary>
    Public Class RSZX_ATTRINM
        Public Property ATTRINM As String = ""
    End Class

    Public Class RSZX_ATTRINMTable
        Inherits BExTable(Of RSZX_ATTRINM)
    End Class

    ''' <summary>
    ''' Row of E_T_VALUES in RSZ_X_VALUES_GET.
    ''' </summary>
    Public Class RSZX_CHAVLKEYTEXT
        Public Property CHAVL As String = ""
        Public Property CHAVL_EXT As String = ""
        Public Property CHAVL_EXT_NC As String = ""
        Public Property CHAVL_NC As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RSZX_CHAVLKEYTEXTTable
        Inherits BExTable(Of RSZX_CHAVLKEYTEXT)
    End Class

    ''' <summary>
    ''' Types named EPAR are E_T_PARAMS rows and types named IPAR are I_T_PARAMS rows. Each pair
    ''' serves one call, or one call and its 740-named twin, so a row type from one call cannot go
    ''' into another call's table. This row has the same URL and MESSAGE layout as
    ''' RSZX_EPAR_SHAPE_DOWNLOAD but is a separate class.
    ''' </summary>
    Public Class RSZX_EPAR_BDN_LAUNCH
        Public Property URL As String = ""
        Public Property MESSAGE As String = ""
    End Class

    Public Class RSZX_EPAR_BDN_LAUNCHTable
        Inherits BExTable(Of RSZX_EPAR_BDN_LAUNCH)
    End Class

    ''' <summary>
    ''' E_T_PARAMS row of RSZ_X_GEO_COORDS_GET, giving a SHAPEFILE per IOBJNM.
    ''' </summary>
    Public Class RSZX_EPAR_GEO_COORD_GET
        Public Property IOBJNM As String = ""
        Public Property SHAPEFILE As String = ""
    End Class

    Public Class RSZX_EPAR_GEO_COORD_GETTable
        Inherits BExTable(Of RSZX_EPAR_GEO_COORD_GET)
    End Class

    ''' <summary>
    ''' E_T_PARAMS row of RSZ_X_HIERNODE_PROP_GET.
    ''' </summary>
    Public Class RSZX_EPAR_HIER_PROP_GET
        Public Property NODENAME As String = ""
        Public Property IOBJNM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZX_EPAR_HIER_PROP_GETTable
        Inherits BExTable(Of RSZX_EPAR_HIER_PROP_GET)
    End Class

    ''' <summary>
    ''' E_T_PARAMS row of RSZ_X_HIERLEVEL_GET.
    ''' </summary>
    Public Class RSZX_EPAR_HLVL_GET
        Public Property HIENM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZX_EPAR_HLVL_GETTable
        Inherits BExTable(Of RSZX_EPAR_HLVL_GET)
    End Class

    ''' <summary>
    ''' E_T_PARAMS row of RSZ_X_INFO4SELECTOR_GET.
    ''' </summary>
    Public Class RSZX_EPAR_I4SEL_GET
        Public Property IOBJNM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZX_EPAR_I4SEL_GETTable
        Inherits BExTable(Of RSZX_EPAR_I4SEL_GET)
    End Class

    ''' <summary>
    ''' E_T_PARAMS row of RSZ_X_INFOCUBES_GET.
    ''' </summary>
    Public Class RSZX_EPAR_IC_LIST_GET
        Public Property INFOCUBE As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZX_EPAR_IC_LIST_GETTable
        Inherits BExTable(Of RSZX_EPAR_IC_LIST_GET)
    End Class

    ''' <summary>
    ''' E_T_PARAMS row of both single-member text calls. TXTMD here sits alongside the TXTSH and
    ''' TXTLG scalars those calls return.
    ''' </summary>
    Public Class RSZX_EPAR_MEMBER_TEXT_GET
        Public Property CHAVL As String = ""
        Public Property TXTMD As String = ""
    End Class

    Public Class RSZX_EPAR_MEMBER_TEXT_GETTable
        Inherits BExTable(Of RSZX_EPAR_MEMBER_TEXT_GET)
    End Class

    ''' <summary>
    ''' E_T_PARAMS row of both multi-member text calls.
    ''' </summary>
    Public Class RSZX_EPAR_MMTEXT_GET
        Public Property IOBJNM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZX_EPAR_MMTEXT_GETTable
        Inherits BExTable(Of RSZX_EPAR_MMTEXT_GET)
    End Class

    ''' <summary>
    ''' E_T_PARAMS row of RSZ_X_OPEN_DELETE. DELETED is a String, so the result for each COMPUID is
    ''' read as text.
    ''' </summary>
    Public Class RSZX_EPAR_OPEN_DELETE
        Public Property COMPUID As String = ""
        Public Property DELETED As String = ""
    End Class

    Public Class RSZX_EPAR_OPEN_DELETETable
        Inherits BExTable(Of RSZX_EPAR_OPEN_DELETE)
    End Class

    ''' <summary>
    ''' E_T_PARAMS row of RSZ_X_OPEN_FIND. HITS is declared String, so it reaches the caller as
    ''' text.
    ''' </summary>
    Public Class RSZX_EPAR_OPEN_FIND
        Public Property HITS As String = ""
        Public Property MESSAGE As String = ""
    End Class

    Public Class RSZX_EPAR_OPEN_FINDTable
        Inherits BExTable(Of RSZX_EPAR_OPEN_FIND)
    End Class

    ''' <summary>
    ''' E_T_PARAMS row of RSZ_X_OPEN_PROP_TXT_GET.
    ''' </summary>
    Public Class RSZX_EPAR_OPEN_PROP_GET
        Public Property COMPID As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZX_EPAR_OPEN_PROP_GETTable
        Inherits BExTable(Of RSZX_EPAR_OPEN_PROP_GET)
    End Class

    ''' <summary>
    ''' E_T_PARAMS row of RSZ_X_OPEN_TREE_GET.
    ''' </summary>
    Public Class RSZX_EPAR_OPEN_TREE_GET
        Public Property NODEID As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZX_EPAR_OPEN_TREE_GETTable
        Inherits BExTable(Of RSZX_EPAR_OPEN_TREE_GET)
    End Class

    ''' <summary>
    ''' E_T_PARAMS row of RSZ_X_SHAPEFILES_DOWNLOAD.
    ''' </summary>
    Public Class RSZX_EPAR_SHAPE_DOWNLOAD
        Public Property URL As String = ""
        Public Property MESSAGE As String = ""
    End Class

    Public Class RSZX_EPAR_SHAPE_DOWNLOADTable
        Inherits BExTable(Of RSZX_EPAR_SHAPE_DOWNLOAD)
    End Class

    ''' <summary>
    ''' E_T_PARAMS row of RSZ_X_NEW_UID_GET, one ELTUID per row.
    ''' </summary>
    Public Class RSZX_EPAR_UID_GET
        Public Property ELTUID As String = ""
    End Class

    Public Class RSZX_EPAR_UID_GETTable
        Inherits BExTable(Of RSZX_EPAR_UID_GET)
    End Class

    ''' <summary>
    ''' E_T_PARAMS row of RSZ_X_VALUES_GET. MORE_VALUES_EXIST is a String, as is the MAXROWS input
    ''' of RSZX_IPAR_VAL_GET.
    ''' </summary>
    Public Class RSZX_EPAR_VAL_GET
        Public Property IOBJNM As String = ""
        Public Property MORE_VALUES_EXIST As String = ""
    End Class

    Public Class RSZX_EPAR_VAL_GETTable
        Inherits BExTable(Of RSZX_EPAR_VAL_GET)
    End Class

    ''' <summary>
    ''' E_T_PARAMS row of RSZ_X_VARIABLES_GET.
    ''' </summary>
    Public Class RSZX_EPAR_VAR_GET
        Public Property IOBJNM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZX_EPAR_VAR_GETTable
        Inherits BExTable(Of RSZX_EPAR_VAR_GET)
    End Class

    ''' <summary>
    ''' Row of E_T_GEO_COORD, where coordinates stay text.
    ''' </summary>
    Public Class RSZX_GEO_COORD
        Public Property CHAVL As String = ""
        Public Property LONGITUDE As String = ""
        Public Property LATITUDE As String = ""
    End Class

    Public Class RSZX_GEO_COORDTable
        Inherits BExTable(Of RSZX_GEO_COORD)
    End Class

    ''' <summary>
    ''' Row of E_T_HIERARCHIES in RSZ_X_INFO4SELECTOR_GET. It has the same fields as RSZ_X_IOBJ_HIE
    ''' but is a different class.
    ''' </summary>
    Public Class RSZX_HIERARCHY
        Public Property IOBJNM As String = ""
        Public Property HIENM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZX_HIERARCHYTable
        Inherits BExTable(Of RSZX_HIERARCHY)
    End Class

    ''' <summary>
    ''' Row of E_T_HVALUES.
    ''' </summary>
    Public Class RSZX_HVALUES
        Public Property LEVEL As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZX_HVALUESTable
        Inherits BExTable(Of RSZX_HVALUES)
    End Class

    ''' <summary>
    ''' Row of I_T_INFO_OBJECTS in RSZ_X_SINGLE_INFO_OBJECT_GET.
    ''' </summary>
    Public Class RSZX_INFO_OBJECT
        Public Property IOBJNM As String = ""
    End Class

    Public Class RSZX_INFO_OBJECTTable
        Inherits BExTable(Of RSZX_INFO_OBJECT)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of RSZ_X_BDN_LAUNCH.
    ''' </summary>
    Public Class RSZX_IPAR_BDN_LAUNCH
        Public Property COMPUID As String = ""
        Public Property INFOCUBE As String = ""
        Public Property IOBJNM As String = ""
    End Class

    Public Class RSZX_IPAR_BDN_LAUNCHTable
        Inherits BExTable(Of RSZX_IPAR_BDN_LAUNCH)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of RSZ_X_GEO_COORDS_GET.
    ''' </summary>
    Public Class RSZX_IPAR_GEO_COORD_GET
        Public Property INFOCUBE As String = ""
        Public Property IOBJNM As String = ""
        Public Property CHAVL As String = ""
    End Class

    Public Class RSZX_IPAR_GEO_COORD_GETTable
        Inherits BExTable(Of RSZX_IPAR_GEO_COORD_GET)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of RSZ_X_HIERNODE_PROP_GET.
    ''' </summary>
    Public Class RSZX_IPAR_HIER_PROP_GET
        Public Property IOBJNM As String = ""
        Public Property HIENM As String = ""
        Public Property NODENAME As String = ""
    End Class

    Public Class RSZX_IPAR_HIER_PROP_GETTable
        Inherits BExTable(Of RSZX_IPAR_HIER_PROP_GET)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of RSZ_X_HIERLEVEL_GET.
    ''' </summary>
    Public Class RSZX_IPAR_HLVL_GET
        Public Property INFOCUBE As String = ""
        Public Property IOBJNM As String = ""
        Public Property HIENM As String = ""
    End Class

    Public Class RSZX_IPAR_HLVL_GETTable
        Inherits BExTable(Of RSZX_IPAR_HLVL_GET)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of RSZ_X_INFO4SELECTOR_GET.
    ''' </summary>
    Public Class RSZX_IPAR_I4SEL_GET
        Public Property INFOCUBE As String = ""
        Public Property IOBJNM As String = ""
    End Class

    Public Class RSZX_IPAR_I4SEL_GETTable
        Inherits BExTable(Of RSZX_IPAR_I4SEL_GET)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of RSZ_X_INFOCUBES_GET. It holds INFOAREA in addition to the scalar
    ''' I_INFOAREA of that call.
    ''' </summary>
    Public Class RSZX_IPAR_IC_LIST_GET
        Public Property INFOAREA As String = ""
        Public Property INFOCUBE As String = ""
    End Class

    Public Class RSZX_IPAR_IC_LIST_GETTable
        Inherits BExTable(Of RSZX_IPAR_IC_LIST_GET)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of both single-member text calls.
    ''' </summary>
    Public Class RSZX_IPAR_MEMBER_TEXT_GET
        Public Property INFOCUBE As String = ""
        Public Property IOBJNM As String = ""
        Public Property DATETO As String = ""
    End Class

    Public Class RSZX_IPAR_MEMBER_TEXT_GETTable
        Inherits BExTable(Of RSZX_IPAR_MEMBER_TEXT_GET)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of both multi-member text calls.
    ''' </summary>
    Public Class RSZX_IPAR_MMTEXT_GET
        Public Property INFOCUBE As String = ""
        Public Property IOBJNM As String = ""
        Public Property LANGU As String = ""
    End Class

    Public Class RSZX_IPAR_MMTEXT_GETTable
        Inherits BExTable(Of RSZX_IPAR_MMTEXT_GET)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of RSZ_X_OPEN_DELETE.
    ''' </summary>
    Public Class RSZX_IPAR_OPEN_DELETE
        Public Property COMPUID As String = ""
        Public Property DEFTP As String = ""
    End Class

    Public Class RSZX_IPAR_OPEN_DELETETable
        Inherits BExTable(Of RSZX_IPAR_OPEN_DELETE)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of RSZ_X_OPEN_FIND. PATTERN is sent as given, and no escaping happens here.
    ''' </summary>
    Public Class RSZX_IPAR_OPEN_FIND
        Public Property DEFTP As String = ""
        Public Property INFOCUBE As String = ""
        Public Property PATTERN As String = ""
    End Class

    Public Class RSZX_IPAR_OPEN_FINDTable
        Inherits BExTable(Of RSZX_IPAR_OPEN_FIND)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of RSZ_X_OPEN_PROP_TXT_GET.
    ''' </summary>
    Public Class RSZX_IPAR_OPEN_PROP_GET
        Public Property COMPUID As String = ""
        Public Property DEFTP As String = ""
    End Class

    Public Class RSZX_IPAR_OPEN_PROP_GETTable
        Inherits BExTable(Of RSZX_IPAR_OPEN_PROP_GET)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of RSZ_X_OPEN_TREE_GET.
    ''' </summary>
    Public Class RSZX_IPAR_OPEN_TREE_GET
        Public Property DEFTP As String = ""
        Public Property INFOCUBE As String = ""
    End Class

    Public Class RSZX_IPAR_OPEN_TREE_GETTable
        Inherits BExTable(Of RSZX_IPAR_OPEN_TREE_GET)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of RSZ_X_SHAPEFILES_DOWNLOAD.
    ''' </summary>
    Public Class RSZX_IPAR_SHAPE_DOWNLOAD
        Public Property INFOCUBE As String = ""
        Public Property IOBJNM As String = ""
    End Class

    Public Class RSZX_IPAR_SHAPE_DOWNLOADTable
        Inherits BExTable(Of RSZX_IPAR_SHAPE_DOWNLOAD)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of RSZ_X_NEW_UID_GET. COUNT starts as an empty string, so a row built without
    ''' setting it sends "" rather than a number.
    ''' </summary>
    Public Class RSZX_IPAR_UID_GET
        Public Property DEFTP As String = ""
        Public Property COUNT As String = ""
    End Class

    Public Class RSZX_IPAR_UID_GETTable
        Inherits BExTable(Of RSZX_IPAR_UID_GET)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of RSZ_X_VALUES_GET. MAXROWS is a String, so a limit must be written as text.
    ''' </summary>
    Public Class RSZX_IPAR_VAL_GET
        Public Property INFOCUBE As String = ""
        Public Property IOBJNM As String = ""
        Public Property MAXROWS As String = ""
    End Class

    Public Class RSZX_IPAR_VAL_GETTable
        Inherits BExTable(Of RSZX_IPAR_VAL_GET)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of RSZ_X_VARIABLES_GET.
    ''' </summary>
    Public Class RSZX_IPAR_VAR_GET
        Public Property INFOCUBE As String = ""
        Public Property IOBJNM As String = ""
    End Class

    Public Class RSZX_IPAR_VAR_GETTable
        Inherits BExTable(Of RSZX_IPAR_VAR_GET)
    End Class

    ''' <summary>
    ''' Row of E_T_MAP from RSZ_X_QUERY_GET, pairing a HANDLE with an ELTUID.
    ''' </summary>
    Public Class RSZX_MAP
        Public Property HANDLE As String = ""
        Public Property ELTUID As String = ""
    End Class

    Public Class RSZX_MAPTable
        Inherits BExTable(Of RSZX_MAP)
    End Class

    ''' <summary>
    ''' Row of C_T_MEMBERS, holding CHAVL and CHAVL_EXT with short and long text.
    ''' </summary>
    Public Class RSZX_MEMBER
        Public Property IOBJNM As String = ""
        Public Property CHAVL As String = ""
        Public Property CHAVL_EXT As String = ""
        Public Property TXTSH As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZX_MEMBERTable
        Inherits BExTable(Of RSZX_MEMBER)
    End Class

    ''' <summary>
    ''' Row of E_T_PROP_TEXTS.
    ''' </summary>
    Public Class RSZX_PROP_TEXTS
        Public Property NAME As String = ""
        Public Property TEXT As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RSZX_PROP_TEXTSTable
        Inherits BExTable(Of RSZX_PROP_TEXTS)
    End Class

    ''' <summary>
    ''' Row of the RRI tables. It has the fields of RSZ_X_TREECONTENT except INFOCUBE but is a
    ''' separate class, so RRI rows and tree content rows cannot share a table.
    ''' </summary>
    Public Class RSZX_RRI_TREECONTENT
        Public Property NODEID As String = ""
        Public Property COMPID As String = ""
        Public Property COMPUID As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZX_RRI_TREECONTENTTable
        Inherits BExTable(Of RSZX_RRI_TREECONTENT)
    End Class

    ''' <summary>
    ''' Selection row of I_T_SELOPT. HIGH starts as an empty string, so a row built without setting
    ''' it sends "" rather than Nothing.
    ''' </summary>
    Public Class RSZX_SELOPT
        Public Property IOBJNM As String = ""
        Public Property SIGN As String = ""
        Public Property OPT As String = ""
        Public Property LOW As String = ""
        Public Property HIGH As String = ""
    End Class

    Public Class RSZX_SELOPTTable
        Inherits BExTable(Of RSZX_SELOPT)
    End Class

    ''' <summary>
    ''' Row of E_T_SHAPEFILE_LIST.
    ''' </summary>
    Public Class RSZX_SHAPEFILE_LIST
        Public Property IOBJNM As String = ""
        Public Property FILENAME As String = ""
        Public Property URL As String = ""
    End Class

    Public Class RSZX_SHAPEFILE_LISTTable
        Inherits BExTable(Of RSZX_SHAPEFILE_LIST)
    End Class

    ''' <summary>
    ''' Row of E_T_ATR_VALUES, giving a VALUE and TEXT for each pair of CHAVL and ATTRINM.
    ''' </summary>
    Public Class RSZX_VALUES
        Public Property CHAVL As String = ""
        Public Property ATTRINM As String = ""
        Public Property VALUE As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RSZX_VALUESTable
        Inherits BExTable(Of RSZX_VALUES)
    End Class

    ''' <summary>
    ''' Row type shared by the five variable tables of RSZ_X_VARIABLES_GET.
    ''' </summary>
    Public Class RSZX_VARIABLES
        Public Property VARUNIID As String = ""
        Public Property VNAM As String = ""
        Public Property IOBJNM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZX_VARIABLESTable
        Inherits BExTable(Of RSZX_VARIABLES)
    End Class

    ''' <summary>
    ''' Row of E_T_ATTRIBUTES in RSZ_X_ATTRIBUTES_GET. It has no IOBJNM, unlike RSZX_ATTRIBUTE.
    ''' </summary>
    Public Class RSZ_X_ATTRIBUTES
        Public Property ATTRINM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZ_X_ATTRIBUTESTable
        Inherits BExTable(Of RSZ_X_ATTRIBUTES)
    End Class

    ''' <summary>
    ''' Row of the CALC definition tables, declaring a single ELTUID.
    ''' </summary>
    Public Class RSZ_X_CALC
        Public Property ELTUID As String = ""
    End Class

    Public Class RSZ_X_CALCTable
        Inherits BExTable(Of RSZ_X_CALC)
    End Class

    ''' <summary>
    ''' Row of the CELL definition tables, declaring a single ELTUID.
    ''' </summary>
    Public Class RSZ_X_CEL
        Public Property ELTUID As String = ""
    End Class

    Public Class RSZ_X_CELTable
        Inherits BExTable(Of RSZ_X_CEL)
    End Class

    ''' <summary>
    ''' Row of E_T_COB_PRO in both info object calls. CHABASNM is a String like the I_CHABASNM input
    ''' of RSZ_X_ATTRIBUTES_GET, so it can be passed there directly.
    ''' </summary>
    Public Class RSZ_X_COBPRO
        Public Property IOBJNM As String = ""
        Public Property TXTLG As String = ""
        Public Property CHABASNM As String = ""
    End Class

    Public Class RSZ_X_COBPROTable
        Inherits BExTable(Of RSZ_X_COBPRO)
    End Class

    ''' <summary>
    ''' Row of the COMPDIR tables, pairing COMPID with COMPUID.
    ''' </summary>
    Public Class RSZ_X_COMPDIR
        Public Property COMPID As String = ""
        Public Property COMPUID As String = ""
    End Class

    Public Class RSZ_X_COMPDIRTable
        Inherits BExTable(Of RSZ_X_COMPDIR)
    End Class

    ''' <summary>
    ''' Row of the COMPIC tables. It declares COMPUID rather than ELTUID.
    ''' </summary>
    Public Class RSZ_X_COMPIC
        Public Property COMPUID As String = ""
    End Class

    Public Class RSZ_X_COMPICTable
        Inherits BExTable(Of RSZ_X_COMPIC)
    End Class

    ''' <summary>
    ''' Row of E_T_CONTROL_TEXT, giving a TARGETID and its CAPTION.
    ''' </summary>
    Public Class RSZ_X_CONTROL_TEXT
        Public Property TARGETID As String = ""
        Public Property CAPTION As String = ""
    End Class

    Public Class RSZ_X_CONTROL_TEXTTable
        Inherits BExTable(Of RSZ_X_CONTROL_TEXT)
    End Class

    ''' <summary>
    ''' E_T_PARAMS row of RSZ_X_CONTROL_TEXTS_GET. Each field, including the availability flags, is
    ''' a String.
    ''' </summary>
    Public Class RSZ_X_CTG_EPARAMS
        Public Property SERVER_VERSION As String = ""
        Public Property LOG_SYS_NAME As String = ""
        Public Property BROADCASTER_AVAILABLE As String = ""
        Public Property CTO_DLG_ACTIVE As String = ""
        Public Property HTTPS_PREFIX As String = ""
        Public Property PORTAL50_AVAILABLE As String = ""
        Public Property PORTAL_AVAILABLE As String = ""
        Public Property WAD_START_AUTH As String = ""
    End Class

    Public Class RSZ_X_CTG_EPARAMSTable
        Inherits BExTable(Of RSZ_X_CTG_EPARAMS)
    End Class

    ''' <summary>
    ''' I_T_PARAMS row of RSZ_X_CONTROL_TEXTS_GET. QD_VERSION is a String like the I_QD_VERSION
    ''' scalar of the component get and set calls.
    ''' </summary>
    Public Class RSZ_X_CTG_IPARAMS
        Public Property FRONTEND_VERSION As String = ""
        Public Property QD_VERSION As String = ""
    End Class

    Public Class RSZ_X_CTG_IPARAMSTable
        Inherits BExTable(Of RSZ_X_CTG_IPARAMS)
    End Class

    ''' <summary>
    ''' Row of E_T_DIMET in RSZ_X_INFO_OBJECTS_GET.
    ''' </summary>
    Public Class RSZ_X_DIMET
        Public Property DIMENSION As String = ""
        Public Property IOBJNM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZ_X_DIMETTable
        Inherits BExTable(Of RSZ_X_DIMET)
    End Class

    ''' <summary>
    ''' Row of the ELTATTR tables, declaring a single ELTUID.
    ''' </summary>
    Public Class RSZ_X_ELTATTR
        Public Property ELTUID As String = ""
    End Class

    Public Class RSZ_X_ELTATTRTable
        Inherits BExTable(Of RSZ_X_ELTATTR)
    End Class

    ''' <summary>
    ''' Row of the ELTDIR tables. REUSABLE and DEFTP are Strings passed through as given.
    ''' </summary>
    Public Class RSZ_X_ELTDIR
        Public Property ELTUID As String = ""
        Public Property REUSABLE As String = ""
        Public Property DEFTP As String = ""
    End Class

    Public Class RSZ_X_ELTDIRTable
        Inherits BExTable(Of RSZ_X_ELTDIR)
    End Class

    ''' <summary>
    ''' Row of the ELTPRIO tables. ELTPRIO_2 below has the same single field but is a separate
    ''' class.
    ''' </summary>
    Public Class RSZ_X_ELTPRIO
        Public Property ELTUID As String = ""
    End Class

    Public Class RSZ_X_ELTPRIOTable
        Inherits BExTable(Of RSZ_X_ELTPRIO)
    End Class

    Public Class RSZ_X_ELTPRIO_2
        Public Property ELTUID As String = ""
    End Class

    Public Class RSZ_X_ELTPRIO_2Table
        Inherits BExTable(Of RSZ_X_ELTPRIO_2)
    End Class

    ''' <summary>
    ''' Row of the ELTPROP tables, declaring a single ELTUID.
    ''' </summary>
    Public Class RSZ_X_ELTPROP
        Public Property ELTUID As String = ""
    End Class

    Public Class RSZ_X_ELTPROPTable
        Inherits BExTable(Of RSZ_X_ELTPROP)
    End Class

    ''' <summary>
    ''' Row of E_T_ELTTASK from RSZ_X_COMPONENT_ENQUEUE.
    ''' </summary>
    Public Class RSZ_X_ELTTASK
        Public Property ELTUID As String = ""
        Public Property TASK As String = ""
    End Class

    Public Class RSZ_X_ELTTASKTable
        Inherits BExTable(Of RSZ_X_ELTTASK)
    End Class

    ''' <summary>
    ''' Row of C_T_ELTTXT_UI, with the same fields as RSZELTTXT.
    ''' </summary>
    Public Class RSZ_X_ELTTXT_UI
        Public Property ELTUID As String = ""
        Public Property LANGU As String = ""
        Public Property TXTSH As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZ_X_ELTTXT_UITable
        Inherits BExTable(Of RSZ_X_ELTTXT_UI)
    End Class

    ''' <summary>
    ''' Row of the ELTXREF tables. Its only property is SELTUID, not the ELTUID of the other element
    ''' rows.
    ''' </summary>
    Public Class RSZ_X_ELTXREF
        Public Property SELTUID As String = ""
    End Class

    Public Class RSZ_X_ELTXREFTable
        Inherits BExTable(Of RSZ_X_ELTXREF)
    End Class

    ''' <summary>
    ''' Row of E_T_HIER_INFO from RSZ_X_COMPONENT_GET.
    ''' </summary>
    Public Class RSZ_X_HIER_INFO
        Public Property ELTUID As String = ""
    End Class

    Public Class RSZ_X_HIER_INFOTable
        Inherits BExTable(Of RSZ_X_HIER_INFO)
    End Class

    ''' <summary>
    ''' Row of E_T_IOBJ_CMP, pairing IOBJNM with IOBJCMP.
    ''' </summary>
    Public Class RSZ_X_IOBJ_CMP
        Public Property IOBJNM As String = ""
        Public Property IOBJCMP As String = ""
    End Class

    Public Class RSZ_X_IOBJ_CMPTable
        Inherits BExTable(Of RSZ_X_IOBJ_CMP)
    End Class

    ''' <summary>
    ''' Row of E_T_IOBJ_HIE in RSZ_X_INFO_OBJECTS_GET.
    ''' </summary>
    Public Class RSZ_X_IOBJ_HIE
        Public Property IOBJNM As String = ""
        Public Property HIENM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZ_X_IOBJ_HIETable
        Inherits BExTable(Of RSZ_X_IOBJ_HIE)
    End Class

    ''' <summary>
    ''' Row of E_T_MEMBER_LIST in both member list calls.
    ''' </summary>
    Public Class RSZ_X_MEMBER_LIST
        Public Property CHAVL As String = ""
        Public Property CHAVL_EXT As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZ_X_MEMBER_LISTTable
        Inherits BExTable(Of RSZ_X_MEMBER_LIST)
    End Class

    ''' <summary>
    ''' Row of E_T_OPERATOR from RSZ_X_QUERY_DESIGNER_INIT. The brackets let the property keep the
    ''' name OPERATOR, which is a Visual Basic keyword.
    ''' </summary>
    Public Class RSZ_X_OPERATOR
        Public Property [OPERATOR] As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZ_X_OPERATORTable
        Inherits BExTable(Of RSZ_X_OPERATOR)
    End Class

    ''' <summary>
    ''' Row of the RANGE tables. [ENUM] is bracketed because Enum is a Visual Basic keyword.
    ''' </summary>
    Public Class RSZ_X_RANGE
        Public Property ELTUID As String = ""
        Public Property IOBJNM As String = ""
        Public Property [ENUM] As String = ""
    End Class

    Public Class RSZ_X_RANGETable
        Inherits BExTable(Of RSZ_X_RANGE)
    End Class

    ''' <summary>
    ''' Row of the SELECT tables, declaring a single ELTUID.
    ''' </summary>
    Public Class RSZ_X_SELECT
        Public Property ELTUID As String = ""
    End Class

    Public Class RSZ_X_SELECTTable
        Inherits BExTable(Of RSZ_X_SELECT)
    End Class

    ''' <summary>
    ''' One class serves tree content, alerts, the infocube list and the operator list of
    ''' RSZ_X_CONTROL_TEXTS_GET. Rows from any of these tables can therefore be moved between them.
    ''' </summary>
    Public Class RSZ_X_TREECONTENT
        Public Property NODEID As String = ""
        Public Property COMPID As String = ""
        Public Property COMPUID As String = ""
        Public Property INFOCUBE As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZ_X_TREECONTENTTable
        Inherits BExTable(Of RSZ_X_TREECONTENT)
    End Class

    ''' <summary>
    ''' Shared tree structure row. Any nesting comes only from PARENTID, since the table itself is
    ''' flat.
    ''' </summary>
    Public Class RSZ_X_TREESTRUCTURE
        Public Property NODEID As String = ""
        Public Property PARENTID As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZ_X_TREESTRUCTURETable
        Inherits BExTable(Of RSZ_X_TREESTRUCTURE)
    End Class

    ''' <summary>
    ''' Row of the UID_SERVER tables, holding VIRTUAL as a String.
    ''' </summary>
    Public Class RSZ_X_UID_SERVER
        Public Property VIRTUAL As String = ""
    End Class

    Public Class RSZ_X_UID_SERVERTable
        Inherits BExTable(Of RSZ_X_UID_SERVER)
    End Class

    ''' <summary>
    ''' Row of the VAR definition tables. VARUNIID also appears in RSZX_VARIABLES, with the same
    ''' type.
    ''' </summary>
    Public Class RSZ_X_VAR
        Public Property VARUNIID As String = ""
    End Class

    Public Class RSZ_X_VARTable
        Inherits BExTable(Of RSZ_X_VAR)
    End Class

    ''' <summary>
    ''' Row of E_T_WHERE_USED_INFO, giving COMPUID, COMPID, DEFTP and text.
    ''' </summary>
    Public Class RSZ_X_WHERE_USED_INFO
        Public Property COMPUID As String = ""
        Public Property COMPID As String = ""
        Public Property DEFTP As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZ_X_WHERE_USED_INFOTable
        Inherits BExTable(Of RSZ_X_WHERE_USED_INFO)
    End Class

End Namespace
