' Routes the IRZX2 interface onto one BExGeneratedRZX2 object, so callers can run the RZX2 remote
' functions through a single class that holds the destination. Each interface member does one of
' two things: it forwards its arguments to the same-named generated method, often in a different
' order, or it only allocates empty tables. Most operations come in three forms. The plain form
' uses the tables as passed, the CreateET form first replaces the export tables with new empty
' ones and then calls, and the CreateTables form allocates tables without calling. The
' SAPConnection setter is the only place that hands a destination to the wrapped object.
Option Explicit On
Option Strict On

Imports com.sap.bi.et.communication.RZX2


''' <summary>
''' Keeps no data beyond one connection and one generated object and delegates all remote work.
''' Adding an IRZX2 member therefore means adding a forwarding method here that maps each argument
''' to the generated signature by position.
''' </summary>
Public Class RZX2standalone
    Implements IRZX2


#Region "  Variables  "

    ''' <summary>
    ''' Assigned only by the SAPConnection setter and Nothing until that setter runs; the getter
    ''' returns the stored reference as is.
    ''' </summary>
    Private mConnection As BExSAPConnection
    ''' <summary>
    ''' Created once in Sub New and never reassigned. Every forwarded call in this class therefore
    ''' reaches the same generated object and whatever it keeps between calls, including the
    ''' destination pushed in by SAPConnection.
    ''' </summary>
    Private mFUGR As BExGeneratedRZX2

#End Region

#Region "  Properties  "

    ''' <summary>
    ''' Private accessor that every forwarding method goes through instead of mFUGR. It adds no
    ''' check, so it returns whatever the constructor stored.
    ''' </summary>
    Private ReadOnly Property pFUGR() As BExGeneratedRZX2
        Get
            Return mFUGR
        End Get
    End Property

    ''' <summary>
    ''' Setting this property does two things in order: it keeps the connection for the getter, then
    ''' copies its NCoDestination onto the generated object. The copy happens only at assignment, so
    ''' giving the same connection a different NCoDestination later is not seen by mFUGR until
    ''' SAPConnection is set again.
    ''' </summary>
    Public Property SAPConnection() As BExSAPConnection Implements IRZX2.SAPConnection
        Get
            Return mConnection
        End Get
        Set(ByVal Value As BExSAPConnection)
            mConnection = Value
            ' mConnection is already stored when Value is dereferenced here. A Nothing value
            ' therefore ends up in the field and then raises NullReferenceException on this line,
            ' leaving mFUGR with the destination it had before.
            pFUGR.NCoDestination = Value.NCoDestination
        End Set
    End Property
#End Region

#Region "  BAPI-Wrapper  "
    ''' <summary>
    ''' The only work is creating a local RSZW_BLOBDATATable and clearing it. No field of this class
    ''' and no argument or caller-held table is changed.
    ''' </summary>
    Public Sub InitPrepare() Implements IRZX2.InitPrepare
        'Im Prepare alle Tabellen initialisieren und zur Sicherheit leeren
        Dim lTable As New RSZW_BLOBDATATable
        lTable.Clear()
    End Sub

    ''' <summary>
    ''' Transfers exactly three fields from iSrc to eTgt, in the order BLOBID, BLOBLEN, CHARTTYPE;
    ''' any other member of eTgt keeps the value it had.
    ''' </summary>
    Public Sub CopyContent_RSZW_BLOBINFO(ByVal iSrc As RSZW_BLOBINFO, ByVal eTgt As RSZW_BLOBINFO) Implements IRZX2.CopyContent_RSZW_BLOBINFO

        eTgt.BLOBID = iSrc.BLOBID
        eTgt.BLOBLEN = iSrc.BLOBLEN
        eTgt.CHARTTYPE = iSrc.CHARTTYPE

    End Sub

    ''' <summary>
    ''' Transfers only the LINE field from iSrc to eTgt; nothing else on eTgt is assigned.
    ''' </summary>
    Public Sub CopyContent_RSZW_BLOBDATA(ByVal iSrc As RSZW_BLOBDATA, ByVal eTgt As RSZW_BLOBDATA) Implements IRZX2.CopyContent_RSZW_BLOBDATA

        eTgt.LINE = iSrc.LINE

    End Sub

    ''' <summary>
    ''' Makes exactly the same generated call as RZX2_OPEN_OBJECTS_GET further down. Its parameter
    ''' order (subrc, properties, nodes, export params, filter, import params) already matches the
    ''' generated method, so the arguments pass straight through without reordering.
    ''' </summary>
    Public Sub OpenObjectsGet(ByRef eSubrc As Integer, _
                              ByRef ctProps As RSZW_PROPERTIESTable, _
                              ByRef etNodes As RSZW_TREENODESTable, _
                              ByRef etParams As RSZW_EPAR_OOBJGETTable, _
                              ByRef itFilter As RSZW_FILTERTable, _
                              ByRef itParams As RSZW_IPAR_OOBJGETTable) _
                              Implements IRZX2.OpenObjectsGet

        pFUGR.RZX2_OPEN_OBJECTS_GET(eSubrc, ctProps, etNodes, etParams, itFilter, itParams)

    End Sub

    ''' <summary>
    ''' Same generated call as RZX2_TREE_DELETE_RFC. Only a return code and one import table are
    ''' involved, so there is nothing to reorder or allocate.
    ''' </summary>
    Public Sub TreeDeleteRFC(ByRef eSubrc As Integer, _
                             ByRef itParams As RSZW_IPAR_OBJ_DELETETable) Implements IRZX2.TreeDeleteRFC

        pFUGR.RZX2_TREE_DELETE_RFC(eSubrc, itParams)

    End Sub

    ''' <summary>
    ''' The interface passes the import table second, but the generated method expects it last,
    ''' after the export parameters and the used-by list, so the call moves it. The result is
    ''' identical to RZX2_OBJECT_DELETE below, and the two mappings have to stay in step when either
    ''' changes.
    ''' </summary>
    Public Sub ObjectDelete(ByRef eSubrc As Integer, _
                            ByRef itParams As RSZW_IPAR_OBJDELETETable, _
                            ByRef etParams As RSZW_EPAR_OBJDELETETable, _
                            ByRef etUsedBy As RSZW_USELISTTable) Implements IRZX2.ObjectDelete

        pFUGR.RZX2_OBJECT_DELETE(eSubrc, etParams, etUsedBy, itParams)

    End Sub

    ''' <summary>
    ''' The import table again moves from second to last place; the generated order is subrc, export
    ''' params, tree nodes, import params. No tables are allocated here, so whatever the caller
    ''' passes, including Nothing, reaches the generated method unchanged.
    ''' </summary>
    Public Sub NodeManipulation(ByRef eSubrc As Integer, _
                                ByRef itParams As RZX2_IPAR_NODE_PROPERTIESTable, _
                                ByRef etParams As RZX2_EPAR_NODE_PROPERTIESTable, _
                                ByRef etTreeNodes As RSZW_TREENODESTable) Implements IRZX2.NodeManipulation

        pFUGR.RZX2_NODE_MANIPULATION(eSubrc, etParams, etTreeNodes, itParams)

    End Sub

    ''' <summary>
    ''' Same shift as the delete and node methods, with the import table moved to the end. The
    ''' effect is identical to RZX2_OBJECT_SAVE_CHECK.
    ''' </summary>
    Public Sub ObjectSaveCheck(ByRef eSubrc As Integer, _
                               ByRef itParams As RSZW_IPAR_OBJSAVECHKTable, _
                               ByRef etParams As RSZW_EPAR_OBJSAVECHKTable) Implements IRZX2.ObjectSaveCheck
        pFUGR.RZX2_OBJECT_SAVE_CHECK(eSubrc, etParams, itParams)
    End Sub

    ''' <summary>
    ''' The only assignment of mFUGR, so the generated object exists before SAPConnection can be
    ''' set. Without it, the setter would raise NullReferenceException when it writes
    ''' pFUGR.NCoDestination.
    ''' </summary>
    Sub New()
        mFUGR = New BExGeneratedRZX2()
    End Sub

    ''' <summary>
    ''' Enqueue has no export tables, so this form and the CreateET form below make the identical
    ''' call with the return code and the import table only.
    ''' </summary>
    Public Sub RZX2_OBJECT_ENQUEUE(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJENQUEUETable) Implements IRZX2.RZX2_OBJECT_ENQUEUE
        pFUGR.RZX2_OBJECT_ENQUEUE(E_SUBRC, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' There is no E_T_ table for enqueue, so nothing is allocated before the call and the body
    ''' matches RZX2_OBJECT_ENQUEUE line for line.
    ''' </summary>
    Public Sub RZX2_OBJECT_ENQUEUE_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJENQUEUETable) Implements IRZX2.RZX2_OBJECT_ENQUEUE_CreateET
        pFUGR.RZX2_OBJECT_ENQUEUE(E_SUBRC, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' Allocation only: through ByRef the caller's variable is replaced by a new empty import
    ''' table, and no remote call is made.
    ''' </summary>
    Public Sub RZX2_OBJECT_ENQUEUE_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_OBJENQUEUETable) Implements IRZX2.RZX2_OBJECT_ENQUEUE_CreateTables
        I_T_PARAMS = New RSZW_IPAR_OBJENQUEUETable()
    End Sub

    ''' <summary>
    ''' The tables arrive as the caller built them. The generated method takes the return code, then
    ''' the five export tables, then the import table, so I_T_PARAMS moves from second to final
    ''' position.
    ''' </summary>
    Public Sub RZX2_ITEM_GET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_ITEMGETTable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEM As RSZW_ITEMTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_PARAMS As RSZW_EPAR_ITEMGETTable) Implements IRZX2.RZX2_ITEM_GET
        pFUGR.RZX2_ITEM_GET(E_SUBRC, E_T_BLOBDATA, E_T_BLOBINFO, E_T_ITEM, E_T_ITEMATTR, E_T_PARAMS, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' Each of the five E_T_ arguments is replaced with a new empty table before the call, so rows
    ''' in the caller's earlier tables cannot mix with the result. Because they are ByRef, the
    ''' caller's variables point at the new tables afterwards, while the old table objects are left
    ''' as they were. I_T_PARAMS passes through as received.
    ''' </summary>
    Public Sub RZX2_ITEM_GET_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_ITEMGETTable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEM As RSZW_ITEMTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_PARAMS As RSZW_EPAR_ITEMGETTable) Implements IRZX2.RZX2_ITEM_GET_CreateET
        E_T_BLOBDATA = New RSZW_BLOBDATATable
        E_T_BLOBINFO = New RSZW_BLOBINFOTable
        E_T_ITEM = New RSZW_ITEMTable
        E_T_ITEMATTR = New RSZW_ITEMATTRTable
        E_T_PARAMS = New RSZW_EPAR_ITEMGETTable

        ' Same argument order as RZX2_ITEM_GET; the two forms differ only in the allocation above.
        pFUGR.RZX2_ITEM_GET(E_SUBRC, E_T_BLOBDATA, E_T_BLOBINFO, E_T_ITEM, E_T_ITEMATTR, E_T_PARAMS, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' Creates the import table and the five export tables and returns. They match the parameter
    ''' list of RZX2_ITEM_GET one for one, so they can be handed straight to either calling form.
    ''' </summary>
    Public Sub RZX2_ITEM_GET_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_ITEMGETTable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEM As RSZW_ITEMTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_PARAMS As RSZW_EPAR_ITEMGETTable) Implements IRZX2.RZX2_ITEM_GET_CreateTables
        I_T_PARAMS = New RSZW_IPAR_ITEMGETTable
        E_T_BLOBDATA = New RSZW_BLOBDATATable
        E_T_BLOBINFO = New RSZW_BLOBINFOTable
        E_T_ITEM = New RSZW_ITEMTable
        E_T_ITEMATTR = New RSZW_ITEMATTRTable
        E_T_PARAMS = New RSZW_EPAR_ITEMGETTable

    End Sub

    ''' <summary>
    ''' E_TEMPLATE and C_T_TEMPLATE keep their interface order after the return code, and the import
    ''' table goes last. Two pairs share a type, E_T_BLOBDATA with E_T_ITEMBLOBDATA and E_T_BLOBINFO
    ''' with E_T_ITEMBLOBINFO. Swapping either pair in this call would still compile under Option
    ''' Strict and would exchange template and item blob tables without any error.
    ''' </summary>
    Public Sub RZX2_TEMPLATE_GET(ByRef E_SUBRC As Integer, ByRef E_TEMPLATE As String, ByRef I_T_PARAMS As RSZW_IPAR_TMPLGETTable, ByRef C_T_TEMPLATE As RSZW_TEMPLATETable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEM As RSZW_ITEMTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_ITEMBLOBDATA As RSZW_BLOBDATATable, ByRef E_T_ITEMBLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLGETTable) Implements IRZX2.RZX2_TEMPLATE_GET
        pFUGR.RZX2_TEMPLATE_GET(E_SUBRC, E_TEMPLATE, C_T_TEMPLATE, E_T_BLOBDATA, E_T_BLOBINFO, E_T_ITEM, E_T_ITEMATTR, E_T_ITEMBLOBDATA, E_T_ITEMBLOBINFO, E_T_PARAMS, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' All seven E_T_ tables are recreated. C_T_TEMPLATE and the String E_TEMPLATE are passed
    ''' exactly as the caller holds them, so any rows already in C_T_TEMPLATE reach the generated
    ''' call.
    ''' </summary>
    Public Sub RZX2_TEMPLATE_GET_CreateET(ByRef E_SUBRC As Integer, ByRef E_TEMPLATE As String, ByRef I_T_PARAMS As RSZW_IPAR_TMPLGETTable, ByRef C_T_TEMPLATE As RSZW_TEMPLATETable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEM As RSZW_ITEMTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_ITEMBLOBDATA As RSZW_BLOBDATATable, ByRef E_T_ITEMBLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLGETTable) Implements IRZX2.RZX2_TEMPLATE_GET_CreateET
        E_T_BLOBDATA = New RSZW_BLOBDATATable
        E_T_BLOBINFO = New RSZW_BLOBINFOTable
        E_T_ITEM = New RSZW_ITEMTable
        E_T_ITEMATTR = New RSZW_ITEMATTRTable
        E_T_ITEMBLOBDATA = New RSZW_BLOBDATATable
        E_T_ITEMBLOBINFO = New RSZW_BLOBINFOTable
        E_T_PARAMS = New RSZW_EPAR_TMPLGETTable

        ' Uses the same argument mapping and the same pairwise type overlap as RZX2_TEMPLATE_GET.
        pFUGR.RZX2_TEMPLATE_GET(E_SUBRC, E_TEMPLATE, C_T_TEMPLATE, E_T_BLOBDATA, E_T_BLOBINFO, E_T_ITEM, E_T_ITEMATTR, E_T_ITEMBLOBDATA, E_T_ITEMBLOBINFO, E_T_PARAMS, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' Unlike the CreateET form, this one also creates C_T_TEMPLATE and the import table, nine
    ''' tables in all; E_TEMPLATE is a String and gets no value here.
    ''' </summary>
    Public Sub RZX2_TEMPLATE_GET_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_TMPLGETTable, ByRef C_T_TEMPLATE As RSZW_TEMPLATETable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEM As RSZW_ITEMTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_ITEMBLOBDATA As RSZW_BLOBDATATable, ByRef E_T_ITEMBLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLGETTable) Implements IRZX2.RZX2_TEMPLATE_GET_CreateTables
        I_T_PARAMS = New RSZW_IPAR_TMPLGETTable
        C_T_TEMPLATE = New RSZW_TEMPLATETable
        E_T_BLOBDATA = New RSZW_BLOBDATATable
        E_T_BLOBINFO = New RSZW_BLOBINFOTable
        E_T_ITEM = New RSZW_ITEMTable
        E_T_ITEMATTR = New RSZW_ITEMATTRTable
        E_T_ITEMBLOBDATA = New RSZW_BLOBDATATable
        E_T_ITEMBLOBINFO = New RSZW_BLOBINFOTable
        E_T_PARAMS = New RSZW_EPAR_TMPLGETTable

    End Sub

    ''' <summary>
    ''' Dequeue mirrors enqueue: one import table, no export tables, and a CreateET form below that
    ''' makes the same call.
    ''' </summary>
    Public Sub RZX2_OBJECT_DEQUEUE(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJDEQUEUETable) Implements IRZX2.RZX2_OBJECT_DEQUEUE
        pFUGR.RZX2_OBJECT_DEQUEUE(E_SUBRC, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' Nothing to allocate, so the body equals RZX2_OBJECT_DEQUEUE.
    ''' </summary>
    Public Sub RZX2_OBJECT_DEQUEUE_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJDEQUEUETable) Implements IRZX2.RZX2_OBJECT_DEQUEUE_CreateET
        pFUGR.RZX2_OBJECT_DEQUEUE(E_SUBRC, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' Only the import table is created; the trailing parentheses after the type name make no
    ''' difference compared with the bare New used elsewhere.
    ''' </summary>
    Public Sub RZX2_OBJECT_DEQUEUE_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_OBJDEQUEUETable) Implements IRZX2.RZX2_OBJECT_DEQUEUE_CreateTables
        I_T_PARAMS = New RSZW_IPAR_OBJDEQUEUETable()
    End Sub

    ''' <summary>
    ''' The generated signature puts the export list before the import table, the reverse of the
    ''' interface order.
    ''' </summary>
    Public Sub RZX2_GET_STYLESHEETS(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_STYLESHTable, ByRef E_T_LIST As W3HTMLTable) Implements IRZX2.RZX2_GET_STYLESHEETS
        pFUGR.RZX2_GET_STYLESHEETS(E_SUBRC, E_T_LIST, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' Only E_T_LIST is replaced. A W3HTMLTable the caller held before keeps its rows, but that
    ''' variable no longer refers to it after the call.
    ''' </summary>
    Public Sub RZX2_GET_STYLESHEETS_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_STYLESHTable, ByRef E_T_LIST As W3HTMLTable) Implements IRZX2.RZX2_GET_STYLESHEETS_CreateET
        E_T_LIST = New W3HTMLTable
        pFUGR.RZX2_GET_STYLESHEETS(E_SUBRC, E_T_LIST, I_T_PARAMS)
    End Sub

    Public Sub RZX2_GET_STYLESHEETS_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_STYLESHTable, ByRef E_T_LIST As W3HTMLTable) Implements IRZX2.RZX2_GET_STYLESHEETS_CreateTables
        ' Both tables are new and empty; the return code is not a parameter here because nothing
        ' is called.
        I_T_PARAMS = New RSZW_IPAR_STYLESHTable
        E_T_LIST = New W3HTMLTable
    End Sub

    ''' <summary>
    ''' The interface order is import then export, while the generated method takes export then
    ''' import.
    ''' </summary>
    Public Sub RZX2_HTML_ESCAPE(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_ESCAPETable, ByRef E_T_PARAMS As RSZW_EPAR_ESCAPETable) Implements IRZX2.RZX2_HTML_ESCAPE
        pFUGR.RZX2_HTML_ESCAPE(E_SUBRC, E_T_PARAMS, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' Only E_T_PARAMS is fresh; I_T_PARAMS carries the caller's input unchanged.
    ''' </summary>
    Public Sub RZX2_HTML_ESCAPE_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_ESCAPETable, ByRef E_T_PARAMS As RSZW_EPAR_ESCAPETable) Implements IRZX2.RZX2_HTML_ESCAPE_CreateET
        E_T_PARAMS = New RSZW_EPAR_ESCAPETable
        pFUGR.RZX2_HTML_ESCAPE(E_SUBRC, E_T_PARAMS, I_T_PARAMS)
    End Sub

    Public Sub RZX2_HTML_ESCAPE_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_ESCAPETable, ByRef E_T_PARAMS As RSZW_EPAR_ESCAPETable) Implements IRZX2.RZX2_HTML_ESCAPE_CreateTables
        ' Allocates the pair of escape tables without calling.
        I_T_PARAMS = New RSZW_IPAR_ESCAPETable
        E_T_PARAMS = New RSZW_EPAR_ESCAPETable
    End Sub

    ''' <summary>
    ''' Makes exactly the same call as ObjectDelete above. Both names exist in IRZX2, so a change to
    ''' the argument mapping belongs in both places.
    ''' </summary>
    Public Sub RZX2_OBJECT_DELETE(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJDELETETable, ByRef E_T_PARAMS As RSZW_EPAR_OBJDELETETable, ByRef E_T_USEDBY As RSZW_USELISTTable) Implements IRZX2.RZX2_OBJECT_DELETE
        pFUGR.RZX2_OBJECT_DELETE(E_SUBRC, E_T_PARAMS, E_T_USEDBY, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' Both export tables, the parameters and the used-by list, are replaced before the call, and
    ''' the import table is left as passed.
    ''' </summary>
    Public Sub RZX2_OBJECT_DELETE_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJDELETETable, ByRef E_T_PARAMS As RSZW_EPAR_OBJDELETETable, ByRef E_T_USEDBY As RSZW_USELISTTable) Implements IRZX2.RZX2_OBJECT_DELETE_CreateET
        E_T_PARAMS = New RSZW_EPAR_OBJDELETETable
        E_T_USEDBY = New RSZW_USELISTTable
        pFUGR.RZX2_OBJECT_DELETE(E_SUBRC, E_T_PARAMS, E_T_USEDBY, I_T_PARAMS)
    End Sub

    Public Sub RZX2_OBJECT_DELETE_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_OBJDELETETable, ByRef E_T_PARAMS As RSZW_EPAR_OBJDELETETable, ByRef E_T_USEDBY As RSZW_USELISTTable) Implements IRZX2.RZX2_OBJECT_DELETE_CreateTables
        ' Creates all three delete tables and returns without a remote call.
        I_T_PARAMS = New RSZW_IPAR_OBJDELETETable
        E_T_PARAMS = New RSZW_EPAR_OBJDELETETable
        E_T_USEDBY = New RSZW_USELISTTable
    End Sub

    ''' <summary>
    ''' The generated method takes the changing tables C_T_ITEM and C_T_QUERYVIEW right after the
    ''' return code, then seven export tables, and the import table last. The blob data and blob
    ''' info tables overlap in type here just as in RZX2_TEMPLATE_GET, so their order is guarded
    ''' only by position.
    ''' </summary>
    Public Sub RZX2_TEMPLATE_INFO_GET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_TMPLINFOGETTable, ByRef C_T_ITEM As RSZW_ITEMTable, ByRef C_T_QUERYVIEW As RSZW_QUERYVIEWTable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_ITEMBLOBDATA As RSZW_BLOBDATATable, ByRef E_T_ITEMBLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLINFOGETTable, ByRef E_T_TEMPLATE As RSZW_TEMPLATETable) Implements IRZX2.RZX2_TEMPLATE_INFO_GET
        pFUGR.RZX2_TEMPLATE_INFO_GET(E_SUBRC, C_T_ITEM, C_T_QUERYVIEW, E_T_BLOBDATA, E_T_BLOBINFO, E_T_ITEMATTR, E_T_ITEMBLOBDATA, E_T_ITEMBLOBINFO, E_T_PARAMS, E_T_TEMPLATE, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' Only the seven E_T_ tables are allocated. C_T_ITEM and C_T_QUERYVIEW are handed over as the
    ''' caller holds them, so any rows they contain reach the generated call.
    ''' </summary>
    Public Sub RZX2_TEMPLATE_INFO_GET_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_TMPLINFOGETTable, ByRef C_T_ITEM As RSZW_ITEMTable, ByRef C_T_QUERYVIEW As RSZW_QUERYVIEWTable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_ITEMBLOBDATA As RSZW_BLOBDATATable, ByRef E_T_ITEMBLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLINFOGETTable, ByRef E_T_TEMPLATE As RSZW_TEMPLATETable) Implements IRZX2.RZX2_TEMPLATE_INFO_GET_CreateET
        E_T_BLOBDATA = New RSZW_BLOBDATATable
        E_T_BLOBINFO = New RSZW_BLOBINFOTable
        E_T_ITEMATTR = New RSZW_ITEMATTRTable
        E_T_ITEMBLOBDATA = New RSZW_BLOBDATATable
        E_T_ITEMBLOBINFO = New RSZW_BLOBINFOTable
        E_T_PARAMS = New RSZW_EPAR_TMPLINFOGETTable
        E_T_TEMPLATE = New RSZW_TEMPLATETable

        pFUGR.RZX2_TEMPLATE_INFO_GET(E_SUBRC, C_T_ITEM, C_T_QUERYVIEW, E_T_BLOBDATA, E_T_BLOBINFO, E_T_ITEMATTR, E_T_ITEMBLOBDATA, E_T_ITEMBLOBINFO, E_T_PARAMS, E_T_TEMPLATE, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' Creates all ten tables, including the changing and import ones, and makes no call.
    ''' </summary>
    Public Sub RZX2_TEMPLATE_INFO_GET_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_TMPLINFOGETTable, ByRef C_T_ITEM As RSZW_ITEMTable, ByRef C_T_QUERYVIEW As RSZW_QUERYVIEWTable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_ITEMBLOBDATA As RSZW_BLOBDATATable, ByRef E_T_ITEMBLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLINFOGETTable, ByRef E_T_TEMPLATE As RSZW_TEMPLATETable) Implements IRZX2.RZX2_TEMPLATE_INFO_GET_CreateTables
        I_T_PARAMS = New RSZW_IPAR_TMPLINFOGETTable
        C_T_ITEM = New RSZW_ITEMTable
        C_T_QUERYVIEW = New RSZW_QUERYVIEWTable
        E_T_BLOBDATA = New RSZW_BLOBDATATable
        E_T_BLOBINFO = New RSZW_BLOBINFOTable
        E_T_ITEMATTR = New RSZW_ITEMATTRTable
        E_T_ITEMBLOBDATA = New RSZW_BLOBDATATable
        E_T_ITEMBLOBINFO = New RSZW_BLOBINFOTable
        E_T_PARAMS = New RSZW_EPAR_TMPLINFOGETTable
        E_T_TEMPLATE = New RSZW_TEMPLATETable
    End Sub

    ''' <summary>
    ''' Equivalent to TreeDeleteRFC: the return code and one import table, passed in the same order.
    ''' </summary>
    Public Sub RZX2_TREE_DELETE_RFC(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJ_DELETETable) Implements IRZX2.RZX2_TREE_DELETE_RFC
        pFUGR.RZX2_TREE_DELETE_RFC(E_SUBRC, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' There are no export tables, so this form adds nothing over the plain call.
    ''' </summary>
    Public Sub RZX2_TREE_DELETE_RFC_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJ_DELETETable) Implements IRZX2.RZX2_TREE_DELETE_RFC_CreateET
        pFUGR.RZX2_TREE_DELETE_RFC(E_SUBRC, I_T_PARAMS)
    End Sub

    Public Sub RZX2_TREE_DELETE_RFC_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_OBJ_DELETETable) Implements IRZX2.RZX2_TREE_DELETE_RFC_CreateTables
        ' Allocates the single import table only.
        I_T_PARAMS = New RSZW_IPAR_OBJ_DELETETable
    End Sub

    ''' <summary>
    ''' Equivalent to ObjectSaveCheck, with the import table moved after the export table.
    ''' </summary>
    Public Sub RZX2_OBJECT_SAVE_CHECK(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJSAVECHKTable, ByRef E_T_PARAMS As RSZW_EPAR_OBJSAVECHKTable) Implements IRZX2.RZX2_OBJECT_SAVE_CHECK
        pFUGR.RZX2_OBJECT_SAVE_CHECK(E_SUBRC, E_T_PARAMS, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' Only E_T_PARAMS is new before the call.
    ''' </summary>
    Public Sub RZX2_OBJECT_SAVE_CHECK_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJSAVECHKTable, ByRef E_T_PARAMS As RSZW_EPAR_OBJSAVECHKTable) Implements IRZX2.RZX2_OBJECT_SAVE_CHECK_CreateET
        E_T_PARAMS = New RSZW_EPAR_OBJSAVECHKTable
        pFUGR.RZX2_OBJECT_SAVE_CHECK(E_SUBRC, E_T_PARAMS, I_T_PARAMS)
    End Sub

    Public Sub RZX2_OBJECT_SAVE_CHECK_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_OBJSAVECHKTable, ByRef E_T_PARAMS As RSZW_EPAR_OBJSAVECHKTable) Implements IRZX2.RZX2_OBJECT_SAVE_CHECK_CreateTables
        ' Creates both save-check tables; nothing is sent.
        I_T_PARAMS = New RSZW_IPAR_OBJSAVECHKTable
        E_T_PARAMS = New RSZW_EPAR_OBJSAVECHKTable
    End Sub

    ''' <summary>
    ''' The interface order here is filter, import params, properties, nodes, export params. The
    ''' generated method puts C_T_PROPS and the two export tables first and the filter and import
    ''' params last, which is the order OpenObjectsGet already uses.
    ''' </summary>
    Public Sub RZX2_OPEN_OBJECTS_GET(ByRef E_SUBRC As Integer, ByRef I_T_FILTER As RSZW_FILTERTable, ByRef I_T_PARAMS As RSZW_IPAR_OOBJGETTable, ByRef C_T_PROPS As RSZW_PROPERTIESTable, ByRef E_T_NODES As RSZW_TREENODESTable, ByRef E_T_PARAMS As RSZW_EPAR_OOBJGETTable) Implements IRZX2.RZX2_OPEN_OBJECTS_GET
        pFUGR.RZX2_OPEN_OBJECTS_GET(E_SUBRC, C_T_PROPS, E_T_NODES, E_T_PARAMS, I_T_FILTER, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' Replaces E_T_NODES and E_T_PARAMS; C_T_PROPS, I_T_FILTER and I_T_PARAMS pass through
    ''' unchanged.
    ''' </summary>
    Public Sub RZX2_OPEN_OBJECTS_GET_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_FILTER As RSZW_FILTERTable, ByRef I_T_PARAMS As RSZW_IPAR_OOBJGETTable, ByRef C_T_PROPS As RSZW_PROPERTIESTable, ByRef E_T_NODES As RSZW_TREENODESTable, ByRef E_T_PARAMS As RSZW_EPAR_OOBJGETTable) Implements IRZX2.RZX2_OPEN_OBJECTS_GET_CreateET
        E_T_NODES = New RSZW_TREENODESTable
        E_T_PARAMS = New RSZW_EPAR_OOBJGETTable
        pFUGR.RZX2_OPEN_OBJECTS_GET(E_SUBRC, C_T_PROPS, E_T_NODES, E_T_PARAMS, I_T_FILTER, I_T_PARAMS)
    End Sub

    Public Sub RZX2_OPEN_OBJECTS_GET_CreateTables(ByRef I_T_FILTER As RSZW_FILTERTable, ByRef I_T_PARAMS As RSZW_IPAR_OOBJGETTable, ByRef C_T_PROPS As RSZW_PROPERTIESTable, ByRef E_T_NODES As RSZW_TREENODESTable, ByRef E_T_PARAMS As RSZW_EPAR_OOBJGETTable) Implements IRZX2.RZX2_OPEN_OBJECTS_GET_CreateTables
        ' All five tables, including the filter table, are created fresh.
        I_T_FILTER = New RSZW_FILTERTable
        I_T_PARAMS = New RSZW_IPAR_OOBJGETTable
        C_T_PROPS = New RSZW_PROPERTIESTable
        E_T_NODES = New RSZW_TREENODESTable
        E_T_PARAMS = New RSZW_EPAR_OOBJGETTable
    End Sub

    ''' <summary>
    ''' Takes only a return code and one import table, so there is nothing to reorder or allocate.
    ''' </summary>
    Public Sub RZX2_IVIEW_SAVE(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_URLSETTable) Implements IRZX2.RZX2_IVIEW_SAVE
        pFUGR.RZX2_IVIEW_SAVE(E_SUBRC, I_T_PARAMS)
    End Sub

    Public Sub RZX2_IVIEW_SAVE_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_URLSETTable) Implements IRZX2.RZX2_IVIEW_SAVE_CreateET
        ' Identical to RZX2_IVIEW_SAVE, since no export table exists to be recreated.
        pFUGR.RZX2_IVIEW_SAVE(E_SUBRC, I_T_PARAMS)
    End Sub

    Public Sub RZX2_IVIEW_SAVE_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_URLSETTable) Implements IRZX2.RZX2_IVIEW_SAVE_CreateTables
        ' Allocates the single import table only.
        I_T_PARAMS = New RSZW_IPAR_URLSETTable
    End Sub

    ''' <summary>
    ''' Same generated call and mapping as NodeManipulation, with the import table moved last.
    ''' </summary>
    Public Sub RZX2_NODE_MANIPULATION(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RZX2_IPAR_NODE_PROPERTIESTable, ByRef E_T_PARAMS As RZX2_EPAR_NODE_PROPERTIESTable, ByRef E_T_TREENODES As RSZW_TREENODESTable) Implements IRZX2.RZX2_NODE_MANIPULATION
        pFUGR.RZX2_NODE_MANIPULATION(E_SUBRC, E_T_PARAMS, E_T_TREENODES, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' Both export tables, the parameters and the tree nodes, are replaced before the call.
    ''' </summary>
    Public Sub RZX2_NODE_MANIPULATION_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RZX2_IPAR_NODE_PROPERTIESTable, ByRef E_T_PARAMS As RZX2_EPAR_NODE_PROPERTIESTable, ByRef E_T_TREENODES As RSZW_TREENODESTable) Implements IRZX2.RZX2_NODE_MANIPULATION_CreateET
        E_T_PARAMS = New RZX2_EPAR_NODE_PROPERTIESTable
        E_T_TREENODES = New RSZW_TREENODESTable
        pFUGR.RZX2_NODE_MANIPULATION(E_SUBRC, E_T_PARAMS, E_T_TREENODES, I_T_PARAMS)
    End Sub

    Public Sub RZX2_NODE_MANIPULATION_CreateTables(ByRef I_T_PARAMS As RZX2_IPAR_NODE_PROPERTIESTable, ByRef E_T_PARAMS As RZX2_EPAR_NODE_PROPERTIESTable, ByRef E_T_TREENODES As RSZW_TREENODESTable) Implements IRZX2.RZX2_NODE_MANIPULATION_CreateTables
        ' Creates the three node tables and returns.
        I_T_PARAMS = New RZX2_IPAR_NODE_PROPERTIESTable
        E_T_PARAMS = New RZX2_EPAR_NODE_PROPERTIESTable
        E_T_TREENODES = New RSZW_TREENODESTable
    End Sub

    ''' <summary>
    ''' The four C_T_ tables keep their relative order, and E_T_PARAMS follows them. Only I_T_PARAMS
    ''' moves, from second position to last.
    ''' </summary>
    Public Sub RZX2_ITEM_SET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_ITEMSETTable, ByRef C_T_BLOBDATA As RSZW_BLOBDATATable, ByRef C_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef C_T_ITEM As RSZW_ITEMTable, ByRef C_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_PARAMS As RSZW_EPAR_ITEMSETTable) Implements IRZX2.RZX2_ITEM_SET
        pFUGR.RZX2_ITEM_SET(E_SUBRC, C_T_BLOBDATA, C_T_BLOBINFO, C_T_ITEM, C_T_ITEMATTR, E_T_PARAMS, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' Only E_T_PARAMS is replaced. The four C_T_ tables keep whatever the caller put in them, and
    ''' that content is what this call hands to the generated method.
    ''' </summary>
    Public Sub RZX2_ITEM_SET_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_ITEMSETTable, ByRef C_T_BLOBDATA As RSZW_BLOBDATATable, ByRef C_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef C_T_ITEM As RSZW_ITEMTable, ByRef C_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_PARAMS As RSZW_EPAR_ITEMSETTable) Implements IRZX2.RZX2_ITEM_SET_CreateET
        E_T_PARAMS = New RSZW_EPAR_ITEMSETTable
        pFUGR.RZX2_ITEM_SET(E_SUBRC, C_T_BLOBDATA, C_T_BLOBINFO, C_T_ITEM, C_T_ITEMATTR, E_T_PARAMS, I_T_PARAMS)
    End Sub

    Public Sub RZX2_ITEM_SET_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_ITEMSETTable, ByRef C_T_BLOBDATA As RSZW_BLOBDATATable, ByRef C_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef C_T_ITEM As RSZW_ITEMTable, ByRef C_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_PARAMS As RSZW_EPAR_ITEMSETTable) Implements IRZX2.RZX2_ITEM_SET_CreateTables
        ' Allocates the import table, the four changing tables and the export table, six in all.
        I_T_PARAMS = New RSZW_IPAR_ITEMSETTable
        C_T_BLOBDATA = New RSZW_BLOBDATATable
        C_T_BLOBINFO = New RSZW_BLOBINFOTable
        C_T_ITEM = New RSZW_ITEMTable
        C_T_ITEMATTR = New RSZW_ITEMATTRTable
        E_T_PARAMS = New RSZW_EPAR_ITEMSETTable
    End Sub

    ''' <summary>
    ''' E_MAX_MESSAGE_TYPE and E_SUBRC keep their leading places, and the message table moves ahead
    ''' of the import table in the generated call.
    ''' </summary>
    Public Sub RZX2_BOBJ_ENQUEUE(ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJENQUEUETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BOBJ_ENQUEUE
        pFUGR.RZX2_BOBJ_ENQUEUE(E_MAX_MESSAGE_TYPE, E_SUBRC, E_T_MESSAGE, I_T_PARAMS)
    End Sub

    ''' <summary>
    ''' Only the message table is recreated. The String and Integer outputs are passed as they are.
    ''' </summary>
    Public Sub RZX2_BOBJ_ENQUEUE_CreateET(ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJENQUEUETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BOBJ_ENQUEUE_CreateET
        E_T_MESSAGE = New BICS_PROV_T_MESSAGE
        pFUGR.RZX2_BOBJ_ENQUEUE(E_MAX_MESSAGE_TYPE, E_SUBRC, E_T_MESSAGE, I_T_PARAMS)
    End Sub

    Public Sub RZX2_BOBJ_ENQUEUE_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_OBJENQUEUETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BOBJ_ENQUEUE_CreateTables
        ' Creates the import and message tables only.
        I_T_PARAMS = New RSZW_IPAR_OBJENQUEUETable
        E_T_MESSAGE = New BICS_PROV_T_MESSAGE
    End Sub

    ''' <summary>
    ''' Same mapping as RZX2_BOBJ_ENQUEUE, with the dequeue import table type.
    ''' </summary>
    Public Sub RZX2_BOBJ_DEQUEUE(ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJDEQUEUETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BOBJ_DEQUEUE
        pFUGR.RZX2_BOBJ_DEQUEUE(E_MAX_MESSAGE_TYPE, E_SUBRC, E_T_MESSAGE, I_T_PARAMS)
    End Sub

    Public Sub RZX2_BOBJ_DEQUEUE_CreateET(ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJDEQUEUETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BOBJ_DEQUEUE_CreateET
        ' Only E_T_MESSAGE is recreated before the call.
        E_T_MESSAGE = New BICS_PROV_T_MESSAGE
        pFUGR.RZX2_BOBJ_DEQUEUE(E_MAX_MESSAGE_TYPE, E_SUBRC, E_T_MESSAGE, I_T_PARAMS)
    End Sub

    Public Sub RZX2_BOBJ_DEQUEUE_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_OBJDEQUEUETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BOBJ_DEQUEUE_CreateTables
        ' Creates the dequeue import table and an empty message table.
        I_T_PARAMS = New RSZW_IPAR_OBJDEQUEUETable()
        E_T_MESSAGE = New BICS_PROV_T_MESSAGE
    End Sub

    ''' <summary>
    ''' Reorders nine arguments. The generated method expects data, import structure, max message
    ''' type, export structure, return code, head structure, message table, then the two import
    ''' tables. I_DATA and E_MAX_MESSAGE_TYPE are both Strings, so a mix-up between them would
    ''' compile without error.
    ''' </summary>
    Public Sub RZX2_BITM_SET(ByRef I_DATA As String, ByRef I_S_PARAMS As RSDT_IPAR_OBJSET, ByRef C_S_HEAD As RSDT_X_BITMHEAD, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_S_PARAMS As RSDT_EPAR_OBJSET, ByRef I_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef I_T_TEXT As RSZW_X_TEMPLATETEXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BITM_SET
        pFUGR.RZX2_BITM_SET(I_DATA, I_S_PARAMS, E_MAX_MESSAGE_TYPE, E_S_PARAMS, E_SUBRC, C_S_HEAD, E_T_MESSAGE, I_T_HEADTXT, I_T_TEXT)
    End Sub

    ''' <summary>
    ''' Recreates only E_T_MESSAGE. I_T_HEADTXT and I_T_TEXT are import tables, and C_S_HEAD and the
    ''' parameter structures are not tables, so none of them is touched.
    ''' </summary>
    Public Sub RZX2_BITM_SET_CreateET(ByRef I_DATA As String, ByRef I_S_PARAMS As RSDT_IPAR_OBJSET, ByRef C_S_HEAD As RSDT_X_BITMHEAD, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_S_PARAMS As RSDT_EPAR_OBJSET, ByRef I_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef I_T_TEXT As RSZW_X_TEMPLATETEXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BITM_SET_CreateET
        E_T_MESSAGE = New BICS_PROV_T_MESSAGE
        pFUGR.RZX2_BITM_SET(I_DATA, I_S_PARAMS, E_MAX_MESSAGE_TYPE, E_S_PARAMS, E_SUBRC, C_S_HEAD, E_T_MESSAGE, I_T_HEADTXT, I_T_TEXT)
    End Sub

    ''' <summary>
    ''' Only the three tables are created. The structures I_S_PARAMS, C_S_HEAD and E_S_PARAMS are
    ''' not parameters of this method and come from the caller for the SET call.
    ''' </summary>
    Public Sub RZX2_BITM_SET_CreateTables(ByRef I_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef I_T_TEXT As RSZW_X_TEMPLATETEXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BITM_SET_CreateTables
        I_T_HEADTXT = New RSDT_X_HEADTXTTable
        I_T_TEXT = New RSZW_X_TEMPLATETEXTTable
        E_T_MESSAGE = New BICS_PROV_T_MESSAGE
    End Sub

    ''' <summary>
    ''' In the generated order E_S_HEAD comes before E_S_PARAMS, and E_SUBRC follows both
    ''' structures. E_DATA and E_MAX_MESSAGE_TYPE are adjacent Strings in both orders, so only their
    ''' positions keep them apart.
    ''' </summary>
    Public Sub RZX2_BITM_GET(ByRef I_S_PARAMS As RSDT_IPAR_OBJGET, ByRef E_DATA As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_S_HEAD As RSDT_X_BITMHEAD, ByRef E_S_PARAMS As RSDT_EPAR_OBJGET, ByRef E_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_TEXT As RSZW_X_TEMPLATETEXTTable) Implements IRZX2.RZX2_BITM_GET
        pFUGR.RZX2_BITM_GET(I_S_PARAMS, E_DATA, E_MAX_MESSAGE_TYPE, E_S_HEAD, E_S_PARAMS, E_SUBRC, E_T_HEADTXT, E_T_MESSAGE, E_T_TEXT)
    End Sub

    ''' <summary>
    ''' All three export tables are replaced. The String, Integer and structure outputs are passed
    ''' as they come.
    ''' </summary>
    Public Sub RZX2_BITM_GET_CreateET(ByRef I_S_PARAMS As RSDT_IPAR_OBJGET, ByRef E_DATA As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_S_HEAD As RSDT_X_BITMHEAD, ByRef E_S_PARAMS As RSDT_EPAR_OBJGET, ByRef E_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_TEXT As RSZW_X_TEMPLATETEXTTable) Implements IRZX2.RZX2_BITM_GET_CreateET
        E_T_HEADTXT = New RSDT_X_HEADTXTTable
        E_T_MESSAGE = New BICS_PROV_T_MESSAGE
        E_T_TEXT = New RSZW_X_TEMPLATETEXTTable
        pFUGR.RZX2_BITM_GET(I_S_PARAMS, E_DATA, E_MAX_MESSAGE_TYPE, E_S_HEAD, E_S_PARAMS, E_SUBRC, E_T_HEADTXT, E_T_MESSAGE, E_T_TEXT)
    End Sub

    Public Sub RZX2_BITM_GET_CreateTables(ByRef E_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_TEXT As RSZW_X_TEMPLATETEXTTable) Implements IRZX2.RZX2_BITM_GET_CreateTables
        ' Allocates the three BITM export tables without calling.
        E_T_HEADTXT = New RSDT_X_HEADTXTTable
        E_T_MESSAGE = New BICS_PROV_T_MESSAGE
        E_T_TEXT = New RSZW_X_TEMPLATETEXTTable
    End Sub

    ''' <summary>
    ''' Follows the same argument mapping as RZX2_BITM_SET, with an RSDT_X_BTMPHEAD head structure
    ''' in place of the BITM one.
    ''' </summary>
    Public Sub RZX2_BTMP_SET(ByRef I_DATA As String, ByRef I_S_PARAMS As RSDT_IPAR_OBJSET, ByRef C_S_HEAD As RSDT_X_BTMPHEAD, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_S_PARAMS As RSDT_EPAR_OBJSET, ByRef I_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef I_T_TEXT As RSZW_X_TEMPLATETEXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BTMP_SET
        pFUGR.RZX2_BTMP_SET(I_DATA, I_S_PARAMS, E_MAX_MESSAGE_TYPE, E_S_PARAMS, E_SUBRC, C_S_HEAD, E_T_MESSAGE, I_T_HEADTXT, I_T_TEXT)
    End Sub

    Public Sub RZX2_BTMP_SET_CreateET(ByRef I_DATA As String, ByRef I_S_PARAMS As RSDT_IPAR_OBJSET, ByRef C_S_HEAD As RSDT_X_BTMPHEAD, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_S_PARAMS As RSDT_EPAR_OBJSET, ByRef I_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef I_T_TEXT As RSZW_X_TEMPLATETEXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BTMP_SET_CreateET
        ' Recreates only E_T_MESSAGE, as in the BITM form.
        E_T_MESSAGE = New BICS_PROV_T_MESSAGE
        pFUGR.RZX2_BTMP_SET(I_DATA, I_S_PARAMS, E_MAX_MESSAGE_TYPE, E_S_PARAMS, E_SUBRC, C_S_HEAD, E_T_MESSAGE, I_T_HEADTXT, I_T_TEXT)
    End Sub

    Public Sub RZX2_BTMP_SET_CreateTables(ByRef I_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef I_T_TEXT As RSZW_X_TEMPLATETEXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BTMP_SET_CreateTables
        ' Creates the same three tables as RZX2_BITM_SET_CreateTables.
        I_T_HEADTXT = New RSDT_X_HEADTXTTable
        I_T_TEXT = New RSZW_X_TEMPLATETEXTTable
        E_T_MESSAGE = New BICS_PROV_T_MESSAGE
    End Sub

    ''' <summary>
    ''' Same mapping as RZX2_BITM_GET, differing only in the head structure type.
    ''' </summary>
    Public Sub RZX2_BTMP_GET(ByRef I_S_PARAMS As RSDT_IPAR_OBJGET, ByRef E_DATA As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_S_HEAD As RSDT_X_BTMPHEAD, ByRef E_S_PARAMS As RSDT_EPAR_OBJGET, ByRef E_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_TEXT As RSZW_X_TEMPLATETEXTTable) Implements IRZX2.RZX2_BTMP_GET
        pFUGR.RZX2_BTMP_GET(I_S_PARAMS, E_DATA, E_MAX_MESSAGE_TYPE, E_S_HEAD, E_S_PARAMS, E_SUBRC, E_T_HEADTXT, E_T_MESSAGE, E_T_TEXT)
    End Sub

    Public Sub RZX2_BTMP_GET_CreateET(ByRef I_S_PARAMS As RSDT_IPAR_OBJGET, ByRef E_DATA As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_S_HEAD As RSDT_X_BTMPHEAD, ByRef E_S_PARAMS As RSDT_EPAR_OBJGET, ByRef E_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_TEXT As RSZW_X_TEMPLATETEXTTable) Implements IRZX2.RZX2_BTMP_GET_CreateET
        ' All three export tables are replaced before the call.
        E_T_HEADTXT = New RSDT_X_HEADTXTTable
        E_T_MESSAGE = New BICS_PROV_T_MESSAGE
        E_T_TEXT = New RSZW_X_TEMPLATETEXTTable
        pFUGR.RZX2_BTMP_GET(I_S_PARAMS, E_DATA, E_MAX_MESSAGE_TYPE, E_S_HEAD, E_S_PARAMS, E_SUBRC, E_T_HEADTXT, E_T_MESSAGE, E_T_TEXT)
    End Sub

    Public Sub RZX2_BTMP_GET_CreateTables(ByRef E_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_TEXT As RSZW_X_TEMPLATETEXTTable) Implements IRZX2.RZX2_BTMP_GET_CreateTables
        ' Allocates the three BTMP export tables only.
        E_T_HEADTXT = New RSDT_X_HEADTXTTable
        E_T_MESSAGE = New BICS_PROV_T_MESSAGE
        E_T_TEXT = New RSZW_X_TEMPLATETEXTTable
    End Sub

    ''' <summary>
    ''' I_TEMPLATE and E_SUBRC stay first, the three changing tables and the export table follow,
    ''' and the import table moves to the end.
    ''' </summary>
    Public Sub RZX2_TEMPLATE_SET(ByRef I_TEMPLATE As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_TMPLSETTable, ByRef C_T_BLOBDATA As RSZW_BLOBDATATable, ByRef C_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef C_T_TEMPLATE As RSZW_TEMPLATETable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLSETTable) Implements IRZX2.RZX2_TEMPLATE_SET
        pFUGR.RZX2_TEMPLATE_SET(I_TEMPLATE, E_SUBRC, C_T_BLOBDATA, C_T_BLOBINFO, C_T_TEMPLATE, E_T_PARAMS, I_T_PARAMS)
    End Sub

    Public Sub RZX2_TEMPLATE_SET_CreateET(ByRef I_TEMPLATE As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_TMPLSETTable, ByRef C_T_BLOBDATA As RSZW_BLOBDATATable, ByRef C_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef C_T_TEMPLATE As RSZW_TEMPLATETable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLSETTable) Implements IRZX2.RZX2_TEMPLATE_SET_CreateET
        ' Only E_T_PARAMS is new. C_T_BLOBDATA, C_T_BLOBINFO and C_T_TEMPLATE go to the generated
        ' call with the caller's rows.
        E_T_PARAMS = New RSZW_EPAR_TMPLSETTable
        pFUGR.RZX2_TEMPLATE_SET(I_TEMPLATE, E_SUBRC, C_T_BLOBDATA, C_T_BLOBINFO, C_T_TEMPLATE, E_T_PARAMS, I_T_PARAMS)
    End Sub

    Public Sub RZX2_TEMPLATE_SET_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_TMPLSETTable, ByRef C_T_BLOBDATA As RSZW_BLOBDATATable, ByRef C_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef C_T_TEMPLATE As RSZW_TEMPLATETable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLSETTable) Implements IRZX2.RZX2_TEMPLATE_SET_CreateTables
        ' Creates the five tables; I_TEMPLATE is a String and is not set here.
        I_T_PARAMS = New RSZW_IPAR_TMPLSETTable
        C_T_BLOBDATA = New RSZW_BLOBDATATable
        C_T_BLOBINFO = New RSZW_BLOBINFOTable
        C_T_TEMPLATE = New RSZW_TEMPLATETable
        E_T_PARAMS = New RSZW_EPAR_TMPLSETTable
    End Sub

    ''' <summary>
    ''' Passes nine String outputs, then message type, return code and message table, in exactly the
    ''' order they arrive. Since the nine data strings share one type, their positions are the only
    ''' thing that ties each one to its counterpart in the generated method.
    ''' </summary>
    Public Sub RZX2_MIG3X70_DATA_GET(ByRef E_DATA1 As String, ByRef E_DATA2 As String, ByRef E_DATA3 As String, ByRef E_DATA4 As String, ByRef E_DATA5 As String, ByRef E_DATA6 As String, ByRef E_DATA7 As String, ByRef E_DATA8 As String, ByRef E_DATA9 As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_MIG3X70_DATA_GET
        pFUGR.RZX2_MIG3X70_DATA_GET(E_DATA1, E_DATA2, E_DATA3, E_DATA4, E_DATA5, E_DATA6, E_DATA7, E_DATA8, E_DATA9, E_MAX_MESSAGE_TYPE, E_SUBRC, E_T_MESSAGE)
    End Sub

    Public Sub RZX2_MIG3X70_DATA_GET_CreateET(ByRef E_DATA1 As String, ByRef E_DATA2 As String, ByRef E_DATA3 As String, ByRef E_DATA4 As String, ByRef E_DATA5 As String, ByRef E_DATA6 As String, ByRef E_DATA7 As String, ByRef E_DATA8 As String, ByRef E_DATA9 As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_MIG3X70_DATA_GET_CreateET
        ' Only the message table is replaced before the call; the ten String and Integer outputs
        ' pass through as given.
        E_T_MESSAGE = New BICS_PROV_T_MESSAGE
        pFUGR.RZX2_MIG3X70_DATA_GET(E_DATA1, E_DATA2, E_DATA3, E_DATA4, E_DATA5, E_DATA6, E_DATA7, E_DATA8, E_DATA9, E_MAX_MESSAGE_TYPE, E_SUBRC, E_T_MESSAGE)
    End Sub

    Public Sub RZX2_MIG3X70_DATA_GET_CreateTables(ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_MIG3X70_DATA_GET_CreateTables
        ' The message table is the only table this operation has, so it is the only thing created.
        E_T_MESSAGE = New BICS_PROV_T_MESSAGE
    End Sub

#End Region


End Class
