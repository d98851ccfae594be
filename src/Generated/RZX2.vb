Imports SAP.Middleware.Connector

Namespace RZX2

    ''' <summary>Proxy of function group RZX2 (web templates, items and repository objects).</summary>
    Public Class BExGeneratedRZX2
        Inherits BExGeneratedFunctionGroup

        ''' <summary>
        ''' Every wrapper in this class follows the same fixed sequence. It creates the function by
        ''' its remote name, passes each table argument to SetTable, calls Invoke once, reads the
        ''' scalar results, then passes each table back to GetTable. Here all five tables are sent
        ''' before the call and all five are read back after it, whether their prefix is C_, E_ or
        ''' I_. In this wrapper the prefix alone does not decide which way a table travels.
        ''' </summary>
        Public Sub RZX2_OPEN_OBJECTS_GET(ByRef E_SUBRC As Integer, ByRef C_T_PROPS As RSZW_PROPERTIESTable, ByRef E_T_NODES As RSZW_TREENODESTable, ByRef E_T_PARAMS As RSZW_EPAR_OOBJGETTable, ByRef I_T_FILTER As RSZW_FILTERTable, ByRef I_T_PARAMS As RSZW_IPAR_OOBJGETTable)
            ' CreateFunction receives the literal exactly as written, and nothing here checks it
            ' against the method name. Renaming the .NET method must leave this string as it is.
            Dim lFunction As RfcFunction = CreateFunction("RZX2_OPEN_OBJECTS_GET")
            SetTable(lFunction, "C_T_PROPS", C_T_PROPS)
            SetTable(lFunction, "E_T_NODES", E_T_NODES)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_FILTER", I_T_FILTER)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            ' Invoke divides each wrapper into two halves. A SetTable placed after it would not
            ' take part in this call, and a read placed before it would run before the remote
            ' function has produced anything.
            Invoke(lFunction)
            ' E_SUBRC is copied out unchanged, and no method in this class branches on it. A
            ' nonzero code therefore comes back as a value, not as an exception, and callers must
            ' test it themselves.
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            ' GetTable receives the caller's ByRef variable. After return, the caller holds
            ' whatever GetTable leaves in that variable.
            GetTable(lFunction, "C_T_PROPS", C_T_PROPS)
            GetTable(lFunction, "E_T_NODES", E_T_NODES)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            ' The input tables I_T_FILTER and I_T_PARAMS are handed to GetTable as well. Callers
            ' should not assume these variables still hold exactly the rows they built.
            GetTable(lFunction, "I_T_FILTER", I_T_FILTER)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' RZX2_TREE_DELETE_RFC sends one parameter table and gets back only the return code. Its
        ''' row type, RSZW_IPAR_OBJ_DELETE, is a separate class from the RSZW_IPAR_OBJDELETE rows
        ''' taken by RZX2_OBJECT_DELETE, even though both carry only TLOGO and OBJID. A list built
        ''' for one of the two methods therefore has to be copied row by row into the other's table
        ''' type.
        ''' </summary>
        Public Sub RZX2_TREE_DELETE_RFC(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJ_DELETETable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_TREE_DELETE_RFC")
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Besides the per-object result rows in E_T_PARAMS, this delete returns E_T_USEDBY rows of
        ''' RSZW_USELIST, each with TLOGO, OBJID and TXTLG. Both output tables are sent before the
        ''' call like every other table here.
        ''' </summary>
        Public Sub RZX2_OBJECT_DELETE(ByRef E_SUBRC As Integer, ByRef E_T_PARAMS As RSZW_EPAR_OBJDELETETable, ByRef E_T_USEDBY As RSZW_USELISTTable, ByRef I_T_PARAMS As RSZW_IPAR_OBJDELETETable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_OBJECT_DELETE")
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "E_T_USEDBY", E_T_USEDBY)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "E_T_USEDBY", E_T_USEDBY)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' The I_T_PARAMS rows carry ACTION, NODEID, PARENTID and TXTLG. The E_T_PARAMS rows carry
        ''' NODEID with MSGTY and MESSAGE, so NODEID is the one field the request rows and result
        ''' rows share. E_T_TREENODES uses the same RSZW_TREENODESTable type as
        ''' RZX2_OPEN_OBJECTS_GET, so one table variable fits either method.
        ''' </summary>
        Public Sub RZX2_NODE_MANIPULATION(ByRef E_SUBRC As Integer, ByRef E_T_PARAMS As RZX2_EPAR_NODE_PROPERTIESTable, ByRef E_T_TREENODES As RSZW_TREENODESTable, ByRef I_T_PARAMS As RZX2_IPAR_NODE_PROPERTIESTable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_NODE_MANIPULATION")
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "E_T_TREENODES", E_T_TREENODES)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "E_T_TREENODES", E_T_TREENODES)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Input and output rows both carry TLOGO and OBJID. Only the output rows add STATUS and
        ''' MESSAGE, and this method takes no message table or maximum message type.
        ''' </summary>
        Public Sub RZX2_OBJECT_SAVE_CHECK(ByRef E_SUBRC As Integer, ByRef E_T_PARAMS As RSZW_EPAR_OBJSAVECHKTable, ByRef I_T_PARAMS As RSZW_IPAR_OBJSAVECHKTable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_OBJECT_SAVE_CHECK")
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Only the return code reports the outcome here. RZX2_BOBJ_ENQUEUE accepts the same
        ''' RSZW_IPAR_OBJENQUEUETable type and additionally returns E_T_MESSAGE and
        ''' E_MAX_MESSAGE_TYPE, so the same rows can go to either method.
        ''' </summary>
        Public Sub RZX2_OBJECT_ENQUEUE(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJENQUEUETable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_OBJECT_ENQUEUE")
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' RSZW_IPAR_OBJDEQUEUETable is a separate type from the enqueue table even though its rows
        ''' have the same two fields. Rows used with RZX2_OBJECT_ENQUEUE must be copied into this
        ''' type before they can be passed here.
        ''' </summary>
        Public Sub RZX2_OBJECT_DEQUEUE(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJDEQUEUETable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_OBJECT_DEQUEUE")
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Items come back as RSZW_ITEM rows, and their attributes come back as RSZW_ITEMATTR rows;
        ''' both row types carry ITEMID. Binary content is split between RSZW_BLOBDATA rows, each
        ''' with one LINE string, and RSZW_BLOBINFO rows carrying BLOBID, BLOBLEN and CHARTTYPE.
        ''' </summary>
        Public Sub RZX2_ITEM_GET(ByRef E_SUBRC As Integer, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEM As RSZW_ITEMTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_PARAMS As RSZW_EPAR_ITEMGETTable, ByRef I_T_PARAMS As RSZW_IPAR_ITEMGETTable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_ITEM_GET")
            SetTable(lFunction, "E_T_BLOBDATA", E_T_BLOBDATA)
            SetTable(lFunction, "E_T_BLOBINFO", E_T_BLOBINFO)
            SetTable(lFunction, "E_T_ITEM", E_T_ITEM)
            SetTable(lFunction, "E_T_ITEMATTR", E_T_ITEMATTR)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_BLOBDATA", E_T_BLOBDATA)
            GetTable(lFunction, "E_T_BLOBINFO", E_T_BLOBINFO)
            GetTable(lFunction, "E_T_ITEM", E_T_ITEM)
            GetTable(lFunction, "E_T_ITEMATTR", E_T_ITEMATTR)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' The four C_ tables use exactly the same types as the E_ tables of RZX2_ITEM_GET, so
        ''' tables filled by that method can be passed straight in here. The I_T_PARAMS rows add
        ''' TXTLG and an OVERWRITE text field beside ITEMID.
        ''' </summary>
        Public Sub RZX2_ITEM_SET(ByRef E_SUBRC As Integer, ByRef C_T_BLOBDATA As RSZW_BLOBDATATable, ByRef C_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef C_T_ITEM As RSZW_ITEMTable, ByRef C_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_PARAMS As RSZW_EPAR_ITEMSETTable, ByRef I_T_PARAMS As RSZW_IPAR_ITEMSETTable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_ITEM_SET")
            SetTable(lFunction, "C_T_BLOBDATA", C_T_BLOBDATA)
            SetTable(lFunction, "C_T_BLOBINFO", C_T_BLOBINFO)
            SetTable(lFunction, "C_T_ITEM", C_T_ITEM)
            SetTable(lFunction, "C_T_ITEMATTR", C_T_ITEMATTR)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "C_T_BLOBDATA", C_T_BLOBDATA)
            GetTable(lFunction, "C_T_BLOBINFO", C_T_BLOBINFO)
            GetTable(lFunction, "C_T_ITEM", C_T_ITEM)
            GetTable(lFunction, "C_T_ITEMATTR", C_T_ITEMATTR)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Two blob pairs come back here with identical types: E_T_BLOBDATA with E_T_BLOBINFO, and
        ''' E_T_ITEMBLOBDATA with E_T_ITEMBLOBINFO. Only the argument position tells them apart, so
        ''' swapping two of these arguments at a call site still compiles.
        ''' </summary>
        Public Sub RZX2_TEMPLATE_GET(ByRef E_SUBRC As Integer, ByRef E_TEMPLATE As String, ByRef C_T_TEMPLATE As RSZW_TEMPLATETable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEM As RSZW_ITEMTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_ITEMBLOBDATA As RSZW_BLOBDATATable, ByRef E_T_ITEMBLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLGETTable, ByRef I_T_PARAMS As RSZW_IPAR_TMPLGETTable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_TEMPLATE_GET")
            SetTable(lFunction, "C_T_TEMPLATE", C_T_TEMPLATE)
            SetTable(lFunction, "E_T_BLOBDATA", E_T_BLOBDATA)
            SetTable(lFunction, "E_T_BLOBINFO", E_T_BLOBINFO)
            SetTable(lFunction, "E_T_ITEM", E_T_ITEM)
            SetTable(lFunction, "E_T_ITEMATTR", E_T_ITEMATTR)
            SetTable(lFunction, "E_T_ITEMBLOBDATA", E_T_ITEMBLOBDATA)
            SetTable(lFunction, "E_T_ITEMBLOBINFO", E_T_ITEMBLOBINFO)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            ' E_TEMPLATE is never sent before the call; whatever string the caller passed in is
            ' simply overwritten by the GetString result. It is the only scalar string this method
            ' returns.
            E_TEMPLATE = lFunction.GetString("E_TEMPLATE")
            GetTable(lFunction, "C_T_TEMPLATE", C_T_TEMPLATE)
            GetTable(lFunction, "E_T_BLOBDATA", E_T_BLOBDATA)
            GetTable(lFunction, "E_T_BLOBINFO", E_T_BLOBINFO)
            GetTable(lFunction, "E_T_ITEM", E_T_ITEM)
            GetTable(lFunction, "E_T_ITEMATTR", E_T_ITEMATTR)
            GetTable(lFunction, "E_T_ITEMBLOBDATA", E_T_ITEMBLOBDATA)
            GetTable(lFunction, "E_T_ITEMBLOBINFO", E_T_ITEMBLOBINFO)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' I_TEMPLATE is ByVal and goes out through SetValue. It is the counterpart of the
        ''' E_TEMPLATE string returned by RZX2_TEMPLATE_GET, but nothing string-valued comes back
        ''' from this call. C_T_TEMPLATE, C_T_BLOBDATA and C_T_BLOBINFO share their types with the
        ''' matching tables of RZX2_TEMPLATE_GET.
        ''' </summary>
        Public Sub RZX2_TEMPLATE_SET(ByVal I_TEMPLATE As String, ByRef E_SUBRC As Integer, ByRef C_T_BLOBDATA As RSZW_BLOBDATATable, ByRef C_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef C_T_TEMPLATE As RSZW_TEMPLATETable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLSETTable, ByRef I_T_PARAMS As RSZW_IPAR_TMPLSETTable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_TEMPLATE_SET")
            ' SetValue appears only for ByVal scalar inputs in this class: I_TEMPLATE here, and
            ' I_DATA in RZX2_BITM_SET and RZX2_BTMP_SET.
            SetValue(lFunction, "I_TEMPLATE", I_TEMPLATE)
            SetTable(lFunction, "C_T_BLOBDATA", C_T_BLOBDATA)
            SetTable(lFunction, "C_T_BLOBINFO", C_T_BLOBINFO)
            SetTable(lFunction, "C_T_TEMPLATE", C_T_TEMPLATE)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "C_T_BLOBDATA", C_T_BLOBDATA)
            GetTable(lFunction, "C_T_BLOBINFO", C_T_BLOBINFO)
            GetTable(lFunction, "C_T_TEMPLATE", C_T_TEMPLATE)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' This is the widest wrapper, with ten tables set before Invoke and the same ten read back
        ''' after it. E_T_TEMPLATE here is a table of RSZW_TEMPLATE rows, not the E_TEMPLATE string
        ''' of RZX2_TEMPLATE_GET. C_T_QUERYVIEW rows carry VIEWID, COMPID and INFOCUBE.
        ''' </summary>
        Public Sub RZX2_TEMPLATE_INFO_GET(ByRef E_SUBRC As Integer, ByRef C_T_ITEM As RSZW_ITEMTable, ByRef C_T_QUERYVIEW As RSZW_QUERYVIEWTable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_ITEMBLOBDATA As RSZW_BLOBDATATable, ByRef E_T_ITEMBLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLINFOGETTable, ByRef E_T_TEMPLATE As RSZW_TEMPLATETable, ByRef I_T_PARAMS As RSZW_IPAR_TMPLINFOGETTable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_TEMPLATE_INFO_GET")
            SetTable(lFunction, "C_T_ITEM", C_T_ITEM)
            SetTable(lFunction, "C_T_QUERYVIEW", C_T_QUERYVIEW)
            SetTable(lFunction, "E_T_BLOBDATA", E_T_BLOBDATA)
            SetTable(lFunction, "E_T_BLOBINFO", E_T_BLOBINFO)
            SetTable(lFunction, "E_T_ITEMATTR", E_T_ITEMATTR)
            SetTable(lFunction, "E_T_ITEMBLOBDATA", E_T_ITEMBLOBDATA)
            SetTable(lFunction, "E_T_ITEMBLOBINFO", E_T_ITEMBLOBINFO)
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "E_T_TEMPLATE", E_T_TEMPLATE)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "C_T_ITEM", C_T_ITEM)
            GetTable(lFunction, "C_T_QUERYVIEW", C_T_QUERYVIEW)
            GetTable(lFunction, "E_T_BLOBDATA", E_T_BLOBDATA)
            GetTable(lFunction, "E_T_BLOBINFO", E_T_BLOBINFO)
            GetTable(lFunction, "E_T_ITEMATTR", E_T_ITEMATTR)
            GetTable(lFunction, "E_T_ITEMBLOBDATA", E_T_ITEMBLOBDATA)
            GetTable(lFunction, "E_T_ITEMBLOBINFO", E_T_ITEMBLOBINFO)
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "E_T_TEMPLATE", E_T_TEMPLATE)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' The result comes back as W3HTML rows, each holding a single LINE string. The input rows
        ''' are NAME and VALUE pairs.
        ''' </summary>
        Public Sub RZX2_GET_STYLESHEETS(ByRef E_SUBRC As Integer, ByRef E_T_LIST As W3HTMLTable, ByRef I_T_PARAMS As RSZW_IPAR_STYLESHTable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_GET_STYLESHEETS")
            SetTable(lFunction, "E_T_LIST", E_T_LIST)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_LIST", E_T_LIST)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Input and output rows have the same two fields, NAME and TEXT, but they are distinct
        ''' classes. Output rows are not interchangeable with input rows without copying.
        ''' </summary>
        Public Sub RZX2_HTML_ESCAPE(ByRef E_SUBRC As Integer, ByRef E_T_PARAMS As RSZW_EPAR_ESCAPETable, ByRef I_T_PARAMS As RSZW_IPAR_ESCAPETable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_HTML_ESCAPE")
            SetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_PARAMS", E_T_PARAMS)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Input rows carry NAME, URL and TXTLG. E_SUBRC is the only result.
        ''' </summary>
        Public Sub RZX2_IVIEW_SAVE(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_URLSETTable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_IVIEW_SAVE")
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' This uses the same parameter table type as RZX2_OBJECT_ENQUEUE. It adds a message table,
        ''' sent before the call like the other tables, and a scalar maximum message type read after
        ''' it.
        ''' </summary>
        Public Sub RZX2_BOBJ_ENQUEUE(ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef I_T_PARAMS As RSZW_IPAR_OBJENQUEUETable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_BOBJ_ENQUEUE")
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            ' The wrapper copies this string as returned and does not compare it with the rows of
            ' E_T_MESSAGE. Any check that the summary and the rows agree has to happen in the
            ' caller.
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' This mirrors RZX2_BOBJ_ENQUEUE step for step but takes the dequeue parameter type, so
        ''' rows used to enqueue must be copied into RSZW_IPAR_OBJDEQUEUETable first.
        ''' </summary>
        Public Sub RZX2_BOBJ_DEQUEUE(ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef I_T_PARAMS As RSZW_IPAR_OBJDEQUEUETable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_BOBJ_DEQUEUE")
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' This is the first wrapper to pass structures. I_S_PARAMS is ByVal and only sent.
        ''' C_S_HEAD is sent before the call and then replaced by the GetStructure result assigned
        ''' to the ByRef argument. E_S_PARAMS is never sent, so any object the caller passes for it
        ''' is discarded and overwritten.
        ''' </summary>
        Public Sub RZX2_BITM_SET(ByVal I_DATA As String, ByVal I_S_PARAMS As RSDT_IPAR_OBJSET, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_S_PARAMS As RSDT_EPAR_OBJSET, ByRef E_SUBRC As Integer, ByRef C_S_HEAD As RSDT_X_BITMHEAD, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef I_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef I_T_TEXT As RSZW_X_TEMPLATETEXTTable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_BITM_SET")
            SetValue(lFunction, "I_DATA", I_DATA)
            SetStructure(lFunction, "I_S_PARAMS", I_S_PARAMS)
            ' The updated header reaches the caller through the reassignment after Invoke. It does
            ' not arrive through the object the caller originally passed.
            SetStructure(lFunction, "C_S_HEAD", C_S_HEAD)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            SetTable(lFunction, "I_T_HEADTXT", I_T_HEADTXT)
            SetTable(lFunction, "I_T_TEXT", I_T_TEXT)
            Invoke(lFunction)
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            ' The type argument of GetStructure must match the declared type of the ByRef target.
            ' Here that is RSDT_EPAR_OBJSET, and for C_S_HEAD it is RSDT_X_BITMHEAD.
            E_S_PARAMS = GetStructure(Of RSDT_EPAR_OBJSET)(lFunction, "E_S_PARAMS")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            C_S_HEAD = GetStructure(Of RSDT_X_BITMHEAD)(lFunction, "C_S_HEAD")
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "I_T_HEADTXT", I_T_HEADTXT)
            GetTable(lFunction, "I_T_TEXT", I_T_TEXT)
        End Sub

        ''' <summary>
        ''' This is the reverse of RZX2_BITM_SET. E_S_HEAD has the RSDT_X_BITMHEAD type that the
        ''' setter takes as C_S_HEAD. E_T_HEADTXT and E_T_TEXT share their types with I_T_HEADTXT
        ''' and I_T_TEXT, so an object read here can be fed back into the setter. RSDT_EPAR_OBJGET
        ''' carries TSTPNM, which RSDT_EPAR_OBJSET lacks.
        ''' </summary>
        Public Sub RZX2_BITM_GET(ByVal I_S_PARAMS As RSDT_IPAR_OBJGET, ByRef E_DATA As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_S_HEAD As RSDT_X_BITMHEAD, ByRef E_S_PARAMS As RSDT_EPAR_OBJGET, ByRef E_SUBRC As Integer, ByRef E_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_TEXT As RSZW_X_TEMPLATETEXTTable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_BITM_GET")
            SetStructure(lFunction, "I_S_PARAMS", I_S_PARAMS)
            SetTable(lFunction, "E_T_HEADTXT", E_T_HEADTXT)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            SetTable(lFunction, "E_T_TEXT", E_T_TEXT)
            Invoke(lFunction)
            ' Content arrives as one E_DATA string through GetString. Unlike the item and template
            ' methods, there are no blob tables here.
            E_DATA = lFunction.GetString("E_DATA")
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            E_S_HEAD = GetStructure(Of RSDT_X_BITMHEAD)(lFunction, "E_S_HEAD")
            E_S_PARAMS = GetStructure(Of RSDT_EPAR_OBJGET)(lFunction, "E_S_PARAMS")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_HEADTXT", E_T_HEADTXT)
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "E_T_TEXT", E_T_TEXT)
        End Sub

        ''' <summary>
        ''' This runs the same sequence, line for line, as RZX2_BITM_SET. The only difference is the
        ''' header type, RSDT_X_BTMPHEAD, which has no ITEMTYPE field.
        ''' </summary>
        Public Sub RZX2_BTMP_SET(ByVal I_DATA As String, ByVal I_S_PARAMS As RSDT_IPAR_OBJSET, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_S_PARAMS As RSDT_EPAR_OBJSET, ByRef E_SUBRC As Integer, ByRef C_S_HEAD As RSDT_X_BTMPHEAD, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef I_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef I_T_TEXT As RSZW_X_TEMPLATETEXTTable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_BTMP_SET")
            SetValue(lFunction, "I_DATA", I_DATA)
            SetStructure(lFunction, "I_S_PARAMS", I_S_PARAMS)
            SetStructure(lFunction, "C_S_HEAD", C_S_HEAD)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            SetTable(lFunction, "I_T_HEADTXT", I_T_HEADTXT)
            SetTable(lFunction, "I_T_TEXT", I_T_TEXT)
            Invoke(lFunction)
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            E_S_PARAMS = GetStructure(Of RSDT_EPAR_OBJSET)(lFunction, "E_S_PARAMS")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            C_S_HEAD = GetStructure(Of RSDT_X_BTMPHEAD)(lFunction, "C_S_HEAD")
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "I_T_HEADTXT", I_T_HEADTXT)
            GetTable(lFunction, "I_T_TEXT", I_T_TEXT)
        End Sub

        ''' <summary>
        ''' This mirrors RZX2_BITM_GET but returns an RSDT_X_BTMPHEAD header. The GetStructure type
        ''' argument must follow that header type.
        ''' </summary>
        Public Sub RZX2_BTMP_GET(ByVal I_S_PARAMS As RSDT_IPAR_OBJGET, ByRef E_DATA As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_S_HEAD As RSDT_X_BTMPHEAD, ByRef E_S_PARAMS As RSDT_EPAR_OBJGET, ByRef E_SUBRC As Integer, ByRef E_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_TEXT As RSZW_X_TEMPLATETEXTTable)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_BTMP_GET")
            SetStructure(lFunction, "I_S_PARAMS", I_S_PARAMS)
            SetTable(lFunction, "E_T_HEADTXT", E_T_HEADTXT)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            SetTable(lFunction, "E_T_TEXT", E_T_TEXT)
            Invoke(lFunction)
            E_DATA = lFunction.GetString("E_DATA")
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            E_S_HEAD = GetStructure(Of RSDT_X_BTMPHEAD)(lFunction, "E_S_HEAD")
            E_S_PARAMS = GetStructure(Of RSDT_EPAR_OBJGET)(lFunction, "E_S_PARAMS")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_HEADTXT", E_T_HEADTXT)
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "E_T_TEXT", E_T_TEXT)
        End Sub

        ''' <summary>
        ''' The method has no input parameters. It returns nine strings, E_DATA1 to E_DATA9, each
        ''' read by its own GetString call. Adding a tenth output needs both a new ByRef parameter
        ''' and a new read.
        ''' </summary>
        Public Sub RZX2_MIG3X70_DATA_GET(ByRef E_DATA1 As String, ByRef E_DATA2 As String, ByRef E_DATA3 As String, ByRef E_DATA4 As String, ByRef E_DATA5 As String, ByRef E_DATA6 As String, ByRef E_DATA7 As String, ByRef E_DATA8 As String, ByRef E_DATA9 As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)
            Dim lFunction As RfcFunction = CreateFunction("RZX2_MIG3X70_DATA_GET")
            ' E_T_MESSAGE is the only thing passed in before Invoke.
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            Invoke(lFunction)
            E_DATA1 = lFunction.GetString("E_DATA1")
            E_DATA2 = lFunction.GetString("E_DATA2")
            E_DATA3 = lFunction.GetString("E_DATA3")
            E_DATA4 = lFunction.GetString("E_DATA4")
            E_DATA5 = lFunction.GetString("E_DATA5")
            E_DATA6 = lFunction.GetString("E_DATA6")
            E_DATA7 = lFunction.GetString("E_DATA7")
            E_DATA8 = lFunction.GetString("E_DATA8")
            E_DATA9 = lFunction.GetString("E_DATA9")
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
        End Sub

    End Class

    ''' <summary>
    ''' This is the row type behind BICS_PROV_T_MESSAGE, the message table used by every BOBJ, BITM,
    ''' BTMP and MIG3X70 wrapper. Each property starts as an empty string, so a newly created row
    ''' never holds Nothing; MSGNO is kept as text.
    ''' </summary>
    Public Class BICS_PROV_S_MESSAGE
        Public Property MSGTY As String = ""
        Public Property MSGID As String = ""
        Public Property MSGNO As String = ""
        Public Property MESSAGE As String = ""
    End Class

    ''' <summary>
    ''' Both RZX2_BITM_GET and RZX2_BTMP_GET return this type as E_S_PARAMS. TIMESTMP is held as a
    ''' String, so comparing or ordering timestamps requires an explicit conversion.
    ''' </summary>
    Public Class RSDT_EPAR_OBJGET
        Public Property OBJID As String = ""
        Public Property OBJVERS As String = ""
        Public Property TSTPNM As String = ""
        Public Property TIMESTMP As String = ""
    End Class

    ''' <summary>
    ''' Both RZX2_BITM_SET and RZX2_BTMP_SET return this type. It has OBJID, OBJVERS and TIMESTMP
    ''' but no TSTPNM.
    ''' </summary>
    Public Class RSDT_EPAR_OBJSET
        Public Property OBJID As String = ""
        Public Property OBJVERS As String = ""
        Public Property TIMESTMP As String = ""
    End Class

    ''' <summary>
    ''' The getters send this type ByVal and never read it back after the call.
    ''' </summary>
    Public Class RSDT_IPAR_OBJGET
        Public Property OBJID As String = ""
        Public Property OBJVERS As String = ""
        Public Property LANGU As String = ""
    End Class

    ''' <summary>
    ''' The same OVERWRITE text field also appears in RSZW_IPAR_ITEMSET and RSZW_IPAR_TMPLSET.
    ''' </summary>
    Public Class RSDT_IPAR_OBJSET
        Public Property OBJID As String = ""
        Public Property OVERWRITE As String = ""
    End Class

    ''' <summary>
    ''' This differs from RSDT_X_BTMPHEAD only by ITEMTYPE, so the two header types are not
    ''' interchangeable in GetStructure calls.
    ''' </summary>
    Public Class RSDT_X_BITMHEAD
        Public Property OBJID As String = ""
        Public Property OBJVERS As String = ""
        Public Property ITEMTYPE As String = ""
        Public Property OWNER As String = ""
        Public Property TIMESTMP As String = ""
    End Class

    Public Class RSDT_X_BTMPHEAD
        Public Property OBJID As String = ""
        Public Property OBJVERS As String = ""
        Public Property OWNER As String = ""
        Public Property TIMESTMP As String = ""
    End Class

    ''' <summary>
    ''' Tables of these rows go out as I_T_HEADTXT in the setters and come back as E_T_HEADTXT in
    ''' the getters.
    ''' </summary>
    Public Class RSDT_X_HEADTXT
        Public Property LANGU As String = ""
        Public Property TXTSH As String = ""
        Public Property TXTLG As String = ""
    End Class

    ''' <summary>
    ''' Content is spread across many rows with one LINE each. The rows are only meaningful together
    ''' with the RSZW_BLOBINFO rows returned beside them.
    ''' </summary>
    Public Class RSZW_BLOBDATA
        Public Property LINE As String = ""
    End Class

    ''' <summary>
    ''' BLOBLEN is a String, so any length arithmetic needs an explicit conversion first.
    ''' </summary>
    Public Class RSZW_BLOBINFO
        Public Property BLOBID As String = ""
        Public Property BLOBLEN As String = ""
        Public Property CHARTTYPE As String = ""
    End Class

    ''' <summary>
    ''' This has the same fields as RSZW_IPAR_ESCAPE but is a separate class, so the two table types
    ''' cannot be swapped.
    ''' </summary>
    Public Class RSZW_EPAR_ESCAPE
        Public Property NAME As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RSZW_EPAR_ITEMGET
        Public Property ITEMID As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZW_EPAR_ITEMSET
        Public Property ITEMID As String = ""
        Public Property MSGTY As String = ""
        Public Property MESSAGE As String = ""
    End Class

    ''' <summary>
    ''' RZX2_OBJECT_DELETE returns these result rows, each with TLOGO and OBJID alongside MSGTY and
    ''' MESSAGE.
    ''' </summary>
    Public Class RSZW_EPAR_OBJDELETE
        Public Property TLOGO As String = ""
        Public Property OBJID As String = ""
        Public Property MSGTY As String = ""
        Public Property MESSAGE As String = ""
    End Class

    Public Class RSZW_EPAR_OBJSAVECHK
        Public Property TLOGO As String = ""
        Public Property OBJID As String = ""
        Public Property STATUS As String = ""
        Public Property MESSAGE As String = ""
    End Class

    Public Class RSZW_EPAR_OOBJGET
        Public Property TLOGO As String = ""
        Public Property OBJID As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZW_EPAR_TMPLGET
        Public Property TEMPLATEID As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZW_EPAR_TMPLINFOGET
        Public Property TEMPLATEID As String = ""
        Public Property TXTLG As String = ""
        Public Property OWNER As String = ""
    End Class

    Public Class RSZW_EPAR_TMPLSET
        Public Property TEMPLATEID As String = ""
        Public Property MSGTY As String = ""
        Public Property MESSAGE As String = ""
    End Class

    ''' <summary>
    ''' These are the rows of I_T_FILTER in RZX2_OPEN_OBJECTS_GET. All five fields are text that
    ''' starts empty, and HIGH stays empty unless the caller sets it.
    ''' </summary>
    Public Class RSZW_FILTER
        Public Property NAME As String = ""
        Public Property SIGN As String = ""
        Public Property OPT As String = ""
        Public Property LOW As String = ""
        Public Property HIGH As String = ""
    End Class

    Public Class RSZW_IPAR_ESCAPE
        Public Property NAME As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RSZW_IPAR_ITEMGET
        Public Property ITEMID As String = ""
        Public Property OBJVERS As String = ""
        Public Property LANGU As String = ""
    End Class

    Public Class RSZW_IPAR_ITEMSET
        Public Property ITEMID As String = ""
        Public Property TXTLG As String = ""
        Public Property OVERWRITE As String = ""
    End Class

    ''' <summary>
    ''' RZX2_OBJECT_DELETE takes this row type. It is a different class from RSZW_IPAR_OBJ_DELETE
    ''' despite having identical fields.
    ''' </summary>
    Public Class RSZW_IPAR_OBJDELETE
        Public Property TLOGO As String = ""
        Public Property OBJID As String = ""
    End Class

    Public Class RSZW_IPAR_OBJDEQUEUE
        Public Property TLOGO As String = ""
        Public Property OBJID As String = ""
    End Class

    ''' <summary>
    ''' Both enqueue wrappers take tables of this row type.
    ''' </summary>
    Public Class RSZW_IPAR_OBJENQUEUE
        Public Property TLOGO As String = ""
        Public Property OBJID As String = ""
    End Class

    Public Class RSZW_IPAR_OBJSAVECHK
        Public Property TLOGO As String = ""
        Public Property OBJID As String = ""
    End Class

    ''' <summary>
    ''' RZX2_TREE_DELETE_RFC takes this row type. The underscore in the name is the only thing
    ''' separating it from RSZW_IPAR_OBJDELETE.
    ''' </summary>
    Public Class RSZW_IPAR_OBJ_DELETE
        Public Property TLOGO As String = ""
        Public Property OBJID As String = ""
    End Class

    Public Class RSZW_IPAR_OOBJGET
        Public Property TLOGO As String = ""
        Public Property OBJID As String = ""
    End Class

    Public Class RSZW_IPAR_STYLESH
        Public Property NAME As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RSZW_IPAR_TMPLGET
        Public Property TEMPLATEID As String = ""
        Public Property OBJVERS As String = ""
        Public Property LANGU As String = ""
    End Class

    Public Class RSZW_IPAR_TMPLINFOGET
        Public Property TEMPLATEID As String = ""
        Public Property OBJVERS As String = ""
        Public Property LANGU As String = ""
    End Class

    Public Class RSZW_IPAR_TMPLSET
        Public Property TEMPLATEID As String = ""
        Public Property TXTLG As String = ""
        Public Property OVERWRITE As String = ""
    End Class

    Public Class RSZW_IPAR_URLSET
        Public Property NAME As String = ""
        Public Property URL As String = ""
        Public Property TXTLG As String = ""
    End Class

    ''' <summary>
    ''' Both this class and RSZW_ITEMATTR carry ITEMID. Item and attribute tables are returned and
    ''' sent side by side.
    ''' </summary>
    Public Class RSZW_ITEM
        Public Property ITEMID As String = ""
        Public Property ITEMTYPE As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZW_ITEMATTR
        Public Property ITEMID As String = ""
        Public Property NAME As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RSZW_PROPERTIES
        Public Property NAME As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RSZW_QUERYVIEW
        Public Property VIEWID As String = ""
        Public Property COMPID As String = ""
        Public Property INFOCUBE As String = ""
    End Class

    ''' <summary>
    ''' These rows fill C_T_TEMPLATE in the template get and set methods and E_T_TEMPLATE in
    ''' RZX2_TEMPLATE_INFO_GET.
    ''' </summary>
    Public Class RSZW_TEMPLATE
        Public Property TEMPLATEID As String = ""
        Public Property OBJVERS As String = ""
        Public Property TXTLG As String = ""
    End Class

    ''' <summary>
    ''' Each node row stores its own NODEID and its PARENTID as text. Any tree structure has to be
    ''' rebuilt from these two fields by the caller.
    ''' </summary>
    Public Class RSZW_TREENODES
        Public Property NODEID As String = ""
        Public Property PARENTID As String = ""
        Public Property TLOGO As String = ""
        Public Property OBJID As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZW_USELIST
        Public Property TLOGO As String = ""
        Public Property OBJID As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSZW_X_TEMPLATETEXT
        Public Property TEXTID As String = ""
        Public Property LANGU As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RZX2_EPAR_NODE_PROPERTIES
        Public Property NODEID As String = ""
        Public Property MSGTY As String = ""
        Public Property MESSAGE As String = ""
    End Class

    ''' <summary>
    ''' ACTION is a free text field in the request rows of RZX2_NODE_MANIPULATION. This file defines
    ''' no set of allowed values for it.
    ''' </summary>
    Public Class RZX2_IPAR_NODE_PROPERTIES
        Public Property ACTION As String = ""
        Public Property NODEID As String = ""
        Public Property PARENTID As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class W3HTML
        Public Property LINE As String = ""
    End Class

    ''' <summary>
    ''' Unlike every other table class here, this name has no Table suffix. Like the others, it adds
    ''' no members to BExTable.
    ''' </summary>
    Public Class BICS_PROV_T_MESSAGE
        Inherits BExTable(Of BICS_PROV_S_MESSAGE)
    End Class

    Public Class RSDT_X_HEADTXTTable
        Inherits BExTable(Of RSDT_X_HEADTXT)
    End Class

    ''' <summary>
    ''' Each table class is an empty subclass, so every remote table gets its own .NET type and the
    ''' wrapper signatures can tell the tables apart. This type serves both the item blob data and
    ''' the template blob data.
    ''' </summary>
    Public Class RSZW_BLOBDATATable
        Inherits BExTable(Of RSZW_BLOBDATA)
    End Class

    Public Class RSZW_BLOBINFOTable
        Inherits BExTable(Of RSZW_BLOBINFO)
    End Class

    Public Class RSZW_EPAR_ESCAPETable
        Inherits BExTable(Of RSZW_EPAR_ESCAPE)
    End Class

    Public Class RSZW_EPAR_ITEMGETTable
        Inherits BExTable(Of RSZW_EPAR_ITEMGET)
    End Class

    Public Class RSZW_EPAR_ITEMSETTable
        Inherits BExTable(Of RSZW_EPAR_ITEMSET)
    End Class

    Public Class RSZW_EPAR_OBJDELETETable
        Inherits BExTable(Of RSZW_EPAR_OBJDELETE)
    End Class

    Public Class RSZW_EPAR_OBJSAVECHKTable
        Inherits BExTable(Of RSZW_EPAR_OBJSAVECHK)
    End Class

    Public Class RSZW_EPAR_OOBJGETTable
        Inherits BExTable(Of RSZW_EPAR_OOBJGET)
    End Class

    Public Class RSZW_EPAR_TMPLGETTable
        Inherits BExTable(Of RSZW_EPAR_TMPLGET)
    End Class

    Public Class RSZW_EPAR_TMPLINFOGETTable
        Inherits BExTable(Of RSZW_EPAR_TMPLINFOGET)
    End Class

    Public Class RSZW_EPAR_TMPLSETTable
        Inherits BExTable(Of RSZW_EPAR_TMPLSET)
    End Class

    Public Class RSZW_FILTERTable
        Inherits BExTable(Of RSZW_FILTER)
    End Class

    Public Class RSZW_IPAR_ESCAPETable
        Inherits BExTable(Of RSZW_IPAR_ESCAPE)
    End Class

    Public Class RSZW_IPAR_ITEMGETTable
        Inherits BExTable(Of RSZW_IPAR_ITEMGET)
    End Class

    Public Class RSZW_IPAR_ITEMSETTable
        Inherits BExTable(Of RSZW_IPAR_ITEMSET)
    End Class

    Public Class RSZW_IPAR_OBJDELETETable
        Inherits BExTable(Of RSZW_IPAR_OBJDELETE)
    End Class

    Public Class RSZW_IPAR_OBJDEQUEUETable
        Inherits BExTable(Of RSZW_IPAR_OBJDEQUEUE)
    End Class

    Public Class RSZW_IPAR_OBJENQUEUETable
        Inherits BExTable(Of RSZW_IPAR_OBJENQUEUE)
    End Class

    Public Class RSZW_IPAR_OBJSAVECHKTable
        Inherits BExTable(Of RSZW_IPAR_OBJSAVECHK)
    End Class

    ''' <summary>
    ''' This is the table of RZX2_TREE_DELETE_RFC. It is deliberately a different type from
    ''' RSZW_IPAR_OBJDELETETable.
    ''' </summary>
    Public Class RSZW_IPAR_OBJ_DELETETable
        Inherits BExTable(Of RSZW_IPAR_OBJ_DELETE)
    End Class

    Public Class RSZW_IPAR_OOBJGETTable
        Inherits BExTable(Of RSZW_IPAR_OOBJGET)
    End Class

    Public Class RSZW_IPAR_STYLESHTable
        Inherits BExTable(Of RSZW_IPAR_STYLESH)
    End Class

    Public Class RSZW_IPAR_TMPLGETTable
        Inherits BExTable(Of RSZW_IPAR_TMPLGET)
    End Class

    Public Class RSZW_IPAR_TMPLINFOGETTable
        Inherits BExTable(Of RSZW_IPAR_TMPLINFOGET)
    End Class

    Public Class RSZW_IPAR_TMPLSETTable
        Inherits BExTable(Of RSZW_IPAR_TMPLSET)
    End Class

    Public Class RSZW_IPAR_URLSETTable
        Inherits BExTable(Of RSZW_IPAR_URLSET)
    End Class

    Public Class RSZW_ITEMATTRTable
        Inherits BExTable(Of RSZW_ITEMATTR)
    End Class

    Public Class RSZW_ITEMTable
        Inherits BExTable(Of RSZW_ITEM)
    End Class

    Public Class RSZW_PROPERTIESTable
        Inherits BExTable(Of RSZW_PROPERTIES)
    End Class

    Public Class RSZW_QUERYVIEWTable
        Inherits BExTable(Of RSZW_QUERYVIEW)
    End Class

    Public Class RSZW_TEMPLATETable
        Inherits BExTable(Of RSZW_TEMPLATE)
    End Class

    ''' <summary>
    ''' RZX2_OPEN_OBJECTS_GET and RZX2_NODE_MANIPULATION share this table type.
    ''' </summary>
    Public Class RSZW_TREENODESTable
        Inherits BExTable(Of RSZW_TREENODES)
    End Class

    Public Class RSZW_USELISTTable
        Inherits BExTable(Of RSZW_USELIST)
    End Class

    Public Class RSZW_X_TEMPLATETEXTTable
        Inherits BExTable(Of RSZW_X_TEMPLATETEXT)
    End Class

    Public Class RZX2_EPAR_NODE_PROPERTIESTable
        Inherits BExTable(Of RZX2_EPAR_NODE_PROPERTIES)
    End Class

    Public Class RZX2_IPAR_NODE_PROPERTIESTable
        Inherits BExTable(Of RZX2_IPAR_NODE_PROPERTIES)
    End Class

    ''' <summary>
    ''' W3HTML rows hold only LINE. RZX2_GET_STYLESHEETS returns this table type as E_T_LIST.
    ''' </summary>
    Public Class W3HTMLTable
        Inherits BExTable(Of W3HTML)
    End Class

End Namespace
