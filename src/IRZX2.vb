' Declares the client-side contract for a family of remote function calls that read and write
' items, templates, blobs, tree nodes and locks. Each call's inputs, outputs and return code
' travel through ByRef parameters. A caller sets SAPConnection, calls InitPrepare, and then uses
' either the short wrapper members or the proxy members. For each remote function there are three
' members: the call itself, a _CreateET variant with an identical parameter list, and a
' _CreateTables variant that takes only the table parameters. Prefixes follow the import (I_),
' changing (C_) and export (E_) split, and Option Strict On blocks implicit narrowing and late
' binding on these typed tables.
Option Strict On

''' <summary>
''' Implementers must provide every member below, including both variants of each remote function,
''' even where a caller only uses the plain call. Adding a member here breaks every implementing
''' class until it is added there too.
''' </summary>
Public Interface IRZX2

    ''' <summary>
    ''' Read-write, so code that holds only the interface can assign or replace the connection
    ''' without knowing the concrete proxy class.
    ''' </summary>
    Property SAPConnection As BExSAPConnection

    ''' <summary>
    ''' Takes nothing and returns nothing, so whatever it prepares is kept in the implementing
    ''' instance. The wrapper members' remarks make it a precondition, but the interface cannot
    ''' enforce that, so calling a wrapper first is not caught at compile time.
    ''' </summary>
    Sub InitPrepare()

#Region " RSZW_BLOBINFO/RSZW_BLOBDATA "

    ''' <summary>
    ''' Both arguments are ByVal, so the method cannot hand the caller a new object, and the result
    ''' can reach the caller only through the target instance passed in. Keep iSrc first and eTgt
    ''' second: both share one type, so swapped arguments still compile.
    ''' </summary>
    Sub CopyContent_RSZW_BLOBINFO(ByVal iSrc As RZX2.RSZW_BLOBINFO, ByVal eTgt As RZX2.RSZW_BLOBINFO)

    ''' <summary>
    ''' Companion to the info copy, with the same ByVal rules and argument order. Every member below
    ''' that takes an RSZW_BLOBDATATable also takes an RSZW_BLOBINFOTable, so the two kinds of rows
    ''' always travel together through these calls.
    ''' </summary>
    Sub CopyContent_RSZW_BLOBDATA(ByVal iSrc As RZX2.RSZW_BLOBDATA, ByVal eTgt As RZX2.RSZW_BLOBDATA)

#End Region

    ''' <summary> Method OpenObjectsGet uses following parameters of the generated proxy method RZX2_OPEN_OBJECTS_GET </summary>
    ''' <remarks> Caller must initialize using #InitPrepare prior to calling this method. </remarks>
    Sub OpenObjectsGet(ByRef eSubrc As Integer, _
                       ByRef ctProps As RZX2.RSZW_PROPERTIESTable, _
                       ByRef etNodes As RZX2.RSZW_TREENODESTable, _
                       ByRef etParams As RZX2.RSZW_EPAR_OOBJGETTable, _
                       ByRef itFilter As RZX2.RSZW_FILTERTable, _
                       ByRef itParams As RZX2.RSZW_IPAR_OOBJGETTable)

    ''' <summary> 'TreeDeleteRFC' is obsolete. Use 'RZX2_TREE_DELETE_RFC' instead. </summary>
    ''' <remarks> Caller must initialize using #InitPrepare prior to calling this method. </remarks>
    Sub TreeDeleteRFC(ByRef eSubrc As Integer, _
                      ByRef itParams As RZX2.RSZW_IPAR_OBJ_DELETETable)

    ''' <summary> Method ObjectDelete uses following parameters of the generated proxy method RZX2_OBJECT_DELETE </summary>
    ''' <remarks> Caller must initialize using #InitPrepare prior to calling this method. </remarks>
    Sub ObjectDelete(ByRef eSubrc As Integer, _
                     ByRef itParams As RZX2.RSZW_IPAR_OBJDELETETable, _
                     ByRef etParams As RZX2.RSZW_EPAR_OBJDELETETable, _
                     ByRef etUsedBy As RZX2.RSZW_USELISTTable)

    ''' <summary> Method NodeManipulation uses following parameters of the generated proxy method RZX2_NODE_MANIPULATION </summary>
    ''' <remarks> Caller must initialize using #InitPrepare prior to calling this method. </remarks>
    Sub NodeManipulation(ByRef eSubrc As Integer, _
                         ByRef itParams As RZX2.RZX2_IPAR_NODE_PROPERTIESTable, _
                         ByRef etParams As RZX2.RZX2_EPAR_NODE_PROPERTIESTable, _
                         ByRef etTreeNodes As RZX2.RSZW_TREENODESTable)

#Region " Access to 'ObjectSaveCheck' "

    ''' <summary> Method ObjectSaveCheck uses following parameters of the generated proxy method RZX2_OBJECT_SAVE_CHECK </summary>
    ''' <remarks> Caller must initialize using #InitPrepare prior to calling this method. </remarks>
    Sub ObjectSaveCheck(ByRef eSubrc As Integer, _
                        ByRef itParams As RZX2.RSZW_IPAR_OBJSAVECHKTable, _
                        ByRef etParams As RZX2.RSZW_EPAR_OBJSAVECHKTable)

#End Region

    ' ---------------------------
    ' Proxy method declarations:
    ' ---------------------------

#Region " Access to 'ObjectEnqueue' "

    ''' <summary>
    ''' RZX2_OBJECT_ENQUEUE
    ''' </summary>
    Sub RZX2_OBJECT_ENQUEUE( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJENQUEUETable)

    ''' <summary>
    ''' RZX2_OBJECT_ENQUEUE_CreateET
    ''' </summary>
    Sub RZX2_OBJECT_ENQUEUE_CreateET( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJENQUEUETable)

    ''' <summary>
    ''' RZX2_OBJECT_ENQUEUE_CreateTables
    ''' </summary>
    Sub RZX2_OBJECT_ENQUEUE_CreateTables( _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJENQUEUETable)

#End Region


#Region " Access to 'ItemGet' "

    ''' <summary>
    ''' Sends I_T_PARAMS and receives four content tables plus E_T_PARAMS. All outputs are ByRef, so
    ''' the implementation may replace the caller's table objects rather than fill them. Read
    ''' results from the passed variables after the call, not from references saved before it.
    ''' </summary>
    Sub RZX2_ITEM_GET( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_ITEMGETTable, _
         ByRef E_T_BLOBDATA As RZX2.RSZW_BLOBDATATable, _
         ByRef E_T_BLOBINFO As RZX2.RSZW_BLOBINFOTable, _
         ByRef E_T_ITEM As RZX2.RSZW_ITEMTable, _
         ByRef E_T_ITEMATTR As RZX2.RSZW_ITEMATTRTable, _
         ByRef E_T_PARAMS As RZX2.RSZW_EPAR_ITEMGETTable)

    ''' <summary>
    ''' Repeats the plain call's parameters exactly, so a caller can switch between the two without
    ''' touching its arguments.
    ''' </summary>
    Sub RZX2_ITEM_GET_CreateET( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_ITEMGETTable, _
         ByRef E_T_BLOBDATA As RZX2.RSZW_BLOBDATATable, _
         ByRef E_T_BLOBINFO As RZX2.RSZW_BLOBINFOTable, _
         ByRef E_T_ITEM As RZX2.RSZW_ITEMTable, _
         ByRef E_T_ITEMATTR As RZX2.RSZW_ITEMATTRTable, _
         ByRef E_T_PARAMS As RZX2.RSZW_EPAR_ITEMGETTable)

    ''' <summary>
    ''' Takes just the five table parameters of RZX2_ITEM_GET, without E_SUBRC. ByRef lets it place
    ''' new table objects in the caller's variables; rows added earlier to a variable that gets
    ''' reassigned are then no longer reachable through it.
    ''' </summary>
    Sub RZX2_ITEM_GET_CreateTables( _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_ITEMGETTable, _
         ByRef E_T_BLOBDATA As RZX2.RSZW_BLOBDATATable, _
         ByRef E_T_BLOBINFO As RZX2.RSZW_BLOBINFOTable, _
         ByRef E_T_ITEM As RZX2.RSZW_ITEMTable, _
         ByRef E_T_ITEMATTR As RZX2.RSZW_ITEMATTRTable, _
         ByRef E_T_PARAMS As RZX2.RSZW_EPAR_ITEMGETTable)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' Mirror of RZX2_ITEM_GET for writing. The same four content tables are C_ here, so they go
    ''' out with the call and can come back changed, and E_T_PARAMS is the only export table.
    ''' </summary>
    Sub RZX2_ITEM_SET( _
       ByRef E_SUBRC As Integer, _
       ByRef I_T_PARAMS As RZX2.RSZW_IPAR_ITEMSETTable, _
       ByRef C_T_BLOBDATA As RZX2.RSZW_BLOBDATATable, _
       ByRef C_T_BLOBINFO As RZX2.RSZW_BLOBINFOTable, _
       ByRef C_T_ITEM As RZX2.RSZW_ITEMTable, _
       ByRef C_T_ITEMATTR As RZX2.RSZW_ITEMATTRTable, _
       ByRef E_T_PARAMS As RZX2.RSZW_EPAR_ITEMSETTable)

    ''' <summary>
    ''' Parameter list identical to RZX2_ITEM_SET, changing tables included, so the same variables
    ''' fit either member.
    ''' </summary>
    Sub RZX2_ITEM_SET_CreateET( _
   ByRef E_SUBRC As Integer, _
   ByRef I_T_PARAMS As RZX2.RSZW_IPAR_ITEMSETTable, _
       ByRef C_T_BLOBDATA As RZX2.RSZW_BLOBDATATable, _
       ByRef C_T_BLOBINFO As RZX2.RSZW_BLOBINFOTable, _
       ByRef C_T_ITEM As RZX2.RSZW_ITEMTable, _
       ByRef C_T_ITEMATTR As RZX2.RSZW_ITEMATTRTable, _
       ByRef E_T_PARAMS As RZX2.RSZW_EPAR_ITEMSETTable)

    ''' <summary>
    ''' Drops only E_SUBRC compared with the call; the six remaining parameters are all tables.
    ''' </summary>
    Sub RZX2_ITEM_SET_CreateTables( _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_ITEMSETTable, _
        ByRef C_T_BLOBDATA As RZX2.RSZW_BLOBDATATable, _
        ByRef C_T_BLOBINFO As RZX2.RSZW_BLOBINFOTable, _
        ByRef C_T_ITEM As RZX2.RSZW_ITEMTable, _
        ByRef C_T_ITEMATTR As RZX2.RSZW_ITEMATTRTable, _
        ByRef E_T_PARAMS As RZX2.RSZW_EPAR_ITEMSETTable)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' Holds the template in two shapes: the E_TEMPLATE string and the changing C_T_TEMPLATE table.
    ''' E_T_BLOBDATA and E_T_ITEMBLOBDATA share a type, as do E_T_BLOBINFO and E_T_ITEMBLOBINFO.
    ''' Option Strict will not catch a swapped pair in a positional call, so named arguments are the
    ''' safer form.
    ''' </summary>
    Sub RZX2_TEMPLATE_GET( _
        ByRef E_SUBRC As Integer, _
        ByRef E_TEMPLATE As String, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_TMPLGETTable, _
        ByRef C_T_TEMPLATE As RZX2.RSZW_TEMPLATETable, _
        ByRef E_T_BLOBDATA As RZX2.RSZW_BLOBDATATable, _
        ByRef E_T_BLOBINFO As RZX2.RSZW_BLOBINFOTable, _
        ByRef E_T_ITEM As RZX2.RSZW_ITEMTable, _
        ByRef E_T_ITEMATTR As RZX2.RSZW_ITEMATTRTable, _
        ByRef E_T_ITEMBLOBDATA As RZX2.RSZW_BLOBDATATable, _
        ByRef E_T_ITEMBLOBINFO As RZX2.RSZW_BLOBINFOTable, _
        ByRef E_T_PARAMS As RZX2.RSZW_EPAR_TMPLGETTable)

    ''' <summary>
    ''' Carries the same eleven parameters as RZX2_TEMPLATE_GET, with the same two same-typed blob
    ''' pairs to keep in order.
    ''' </summary>
    Sub RZX2_TEMPLATE_GET_CreateET( _
       ByRef E_SUBRC As Integer, _
       ByRef E_TEMPLATE As String, _
       ByRef I_T_PARAMS As RZX2.RSZW_IPAR_TMPLGETTable, _
       ByRef C_T_TEMPLATE As RZX2.RSZW_TEMPLATETable, _
       ByRef E_T_BLOBDATA As RZX2.RSZW_BLOBDATATable, _
       ByRef E_T_BLOBINFO As RZX2.RSZW_BLOBINFOTable, _
       ByRef E_T_ITEM As RZX2.RSZW_ITEMTable, _
       ByRef E_T_ITEMATTR As RZX2.RSZW_ITEMATTRTable, _
       ByRef E_T_ITEMBLOBDATA As RZX2.RSZW_BLOBDATATable, _
       ByRef E_T_ITEMBLOBINFO As RZX2.RSZW_BLOBINFOTable, _
       ByRef E_T_PARAMS As RZX2.RSZW_EPAR_TMPLGETTable)

    ''' <summary>
    ''' Omits the two scalar outputs, E_SUBRC and E_TEMPLATE, leaving nine tables in the same
    ''' relative order as the call.
    ''' </summary>
    Sub RZX2_TEMPLATE_GET_CreateTables( _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_TMPLGETTable, _
        ByRef C_T_TEMPLATE As RZX2.RSZW_TEMPLATETable, _
        ByRef E_T_BLOBDATA As RZX2.RSZW_BLOBDATATable, _
        ByRef E_T_BLOBINFO As RZX2.RSZW_BLOBINFOTable, _
        ByRef E_T_ITEM As RZX2.RSZW_ITEMTable, _
        ByRef E_T_ITEMATTR As RZX2.RSZW_ITEMATTRTable, _
        ByRef E_T_ITEMBLOBDATA As RZX2.RSZW_BLOBDATATable, _
        ByRef E_T_ITEMBLOBINFO As RZX2.RSZW_BLOBINFOTable, _
        ByRef E_T_PARAMS As RZX2.RSZW_EPAR_TMPLGETTable)

#End Region

#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' RZX2_OBJECT_DEQUEUE
    ''' </summary>
    Sub RZX2_OBJECT_DEQUEUE( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJDEQUEUETable)

    ''' <summary>
    ''' RZX2_OBJECT_DEQUEUE_CreateET
    ''' </summary>
    Sub RZX2_OBJECT_DEQUEUE_CreateET( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJDEQUEUETable)

    ''' <summary>
    ''' RZX2_OBJECT_DEQUEUE_CreateTables
    ''' </summary>
    Sub RZX2_OBJECT_DEQUEUE_CreateTables( _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJDEQUEUETable)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' RZX2_GET_STYLESHEETS
    ''' </summary>
    Sub RZX2_GET_STYLESHEETS( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_STYLESHTable, _
         ByRef E_T_LIST As RZX2.W3HTMLTable)

    ''' <summary>
    ''' RZX2_GET_STYLESHEETS_CreateET
    ''' </summary>
    Sub RZX2_GET_STYLESHEETS_CreateET( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_STYLESHTable, _
         ByRef E_T_LIST As RZX2.W3HTMLTable)

    ''' <summary>
    ''' RZX2_GET_STYLESHEETS_CreateTables
    ''' </summary>
    Sub RZX2_GET_STYLESHEETS_CreateTables( _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_STYLESHTable, _
         ByRef E_T_LIST As RZX2.W3HTMLTable)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' RZX2_HTML_ESCAPE
    ''' </summary>
    Sub RZX2_HTML_ESCAPE( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_ESCAPETable, _
         ByRef E_T_PARAMS As RZX2.RSZW_EPAR_ESCAPETable)

    ''' <summary>
    ''' RZX2_HTML_ESCAPE_CreateET
    ''' </summary>
    Sub RZX2_HTML_ESCAPE_CreateET( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_ESCAPETable, _
         ByRef E_T_PARAMS As RZX2.RSZW_EPAR_ESCAPETable)

    ''' <summary>
    ''' RZX2_HTML_ESCAPE_CreateTables
    ''' </summary>
    Sub RZX2_HTML_ESCAPE_CreateTables( _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_ESCAPETable, _
         ByRef E_T_PARAMS As RZX2.RSZW_EPAR_ESCAPETable)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' Its parameters match the ObjectDelete wrapper one for one and in the same order, differing
    ''' only in names. E_T_USEDBY is a separate output list next to E_T_PARAMS.
    ''' </summary>
    Sub RZX2_OBJECT_DELETE( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJDELETETable, _
        ByRef E_T_PARAMS As RZX2.RSZW_EPAR_OBJDELETETable, _
        ByRef E_T_USEDBY As RZX2.RSZW_USELISTTable)

    ''' <summary>
    ''' Same four parameters as RZX2_OBJECT_DELETE, E_T_USEDBY included.
    ''' </summary>
    Sub RZX2_OBJECT_DELETE_CreateET( _
    ByRef E_SUBRC As Integer, _
    ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJDELETETable, _
    ByRef E_T_PARAMS As RZX2.RSZW_EPAR_OBJDELETETable, _
    ByRef E_T_USEDBY As RZX2.RSZW_USELISTTable)

    ''' <summary>
    ''' Three tables only; E_SUBRC is the one parameter left out.
    ''' </summary>
    Sub RZX2_OBJECT_DELETE_CreateTables( _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJDELETETable, _
        ByRef E_T_PARAMS As RZX2.RSZW_EPAR_OBJDELETETable, _
        ByRef E_T_USEDBY As RZX2.RSZW_USELISTTable)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' Unlike RZX2_TEMPLATE_GET, the template table here is export-only (E_T_TEMPLATE), while
    ''' C_T_ITEM and C_T_QUERYVIEW are changing. Here the item and query-view tables are the ones
    ''' passed in and possibly returned altered, and there is no template string output. The blob
    ''' tables again form two same-typed pairs.
    ''' </summary>
    Sub RZX2_TEMPLATE_INFO_GET( _
    ByRef E_SUBRC As Integer, _
    ByRef I_T_PARAMS As RZX2.RSZW_IPAR_TMPLINFOGETTable, _
        ByRef C_T_ITEM As RZX2.RSZW_ITEMTable, _
        ByRef C_T_QUERYVIEW As RZX2.RSZW_QUERYVIEWTable, _
        ByRef E_T_BLOBDATA As RZX2.RSZW_BLOBDATATable, _
        ByRef E_T_BLOBINFO As RZX2.RSZW_BLOBINFOTable, _
        ByRef E_T_ITEMATTR As RZX2.RSZW_ITEMATTRTable, _
        ByRef E_T_ITEMBLOBDATA As RZX2.RSZW_BLOBDATATable, _
        ByRef E_T_ITEMBLOBINFO As RZX2.RSZW_BLOBINFOTable, _
        ByRef E_T_PARAMS As RZX2.RSZW_EPAR_TMPLINFOGETTable, _
        ByRef E_T_TEMPLATE As RZX2.RSZW_TEMPLATETable)

    ''' <summary>
    ''' Same eleven parameters as RZX2_TEMPLATE_INFO_GET; the two BLOBDATA and two BLOBINFO tables
    ''' are again interchangeable to the compiler.
    ''' </summary>
    Sub RZX2_TEMPLATE_INFO_GET_CreateET( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_TMPLINFOGETTable, _
        ByRef C_T_ITEM As RZX2.RSZW_ITEMTable, _
        ByRef C_T_QUERYVIEW As RZX2.RSZW_QUERYVIEWTable, _
        ByRef E_T_BLOBDATA As RZX2.RSZW_BLOBDATATable, _
        ByRef E_T_BLOBINFO As RZX2.RSZW_BLOBINFOTable, _
        ByRef E_T_ITEMATTR As RZX2.RSZW_ITEMATTRTable, _
        ByRef E_T_ITEMBLOBDATA As RZX2.RSZW_BLOBDATATable, _
        ByRef E_T_ITEMBLOBINFO As RZX2.RSZW_BLOBINFOTable, _
        ByRef E_T_PARAMS As RZX2.RSZW_EPAR_TMPLINFOGETTable, _
        ByRef E_T_TEMPLATE As RZX2.RSZW_TEMPLATETable)

    ''' <summary>
    ''' Ten tables, everything in the call except E_SUBRC, in the call's order.
    ''' </summary>
    Sub RZX2_TEMPLATE_INFO_GET_CreateTables( _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_TMPLINFOGETTable, _
        ByRef C_T_ITEM As RZX2.RSZW_ITEMTable, _
        ByRef C_T_QUERYVIEW As RZX2.RSZW_QUERYVIEWTable, _
        ByRef E_T_BLOBDATA As RZX2.RSZW_BLOBDATATable, _
        ByRef E_T_BLOBINFO As RZX2.RSZW_BLOBINFOTable, _
        ByRef E_T_ITEMATTR As RZX2.RSZW_ITEMATTRTable, _
        ByRef E_T_ITEMBLOBDATA As RZX2.RSZW_BLOBDATATable, _
        ByRef E_T_ITEMBLOBINFO As RZX2.RSZW_BLOBINFOTable, _
        ByRef E_T_PARAMS As RZX2.RSZW_EPAR_TMPLINFOGETTable, _
        ByRef E_T_TEMPLATE As RZX2.RSZW_TEMPLATETable)

#End Region

#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' RZX2_TREE_DELETE_RFC
    ''' </summary>
    Sub RZX2_TREE_DELETE_RFC( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJ_DELETETable)

    ''' <summary>
    ''' RZX2_TREE_DELETE_RFC_CreateET
    ''' </summary>
    Sub RZX2_TREE_DELETE_RFC_CreateET( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJ_DELETETable)

    ''' <summary>
    ''' RZX2_TREE_DELETE_RFC_CreateTables
    ''' </summary>
    Sub RZX2_TREE_DELETE_RFC_CreateTables( _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJ_DELETETable)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' RZX2_OBJECT_SAVE_CHECK
    ''' </summary>
    Sub RZX2_OBJECT_SAVE_CHECK( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJSAVECHKTable, _
         ByRef E_T_PARAMS As RZX2.RSZW_EPAR_OBJSAVECHKTable)

    ''' <summary>
    ''' RZX2_OBJECT_SAVE_CHECK_CreateET
    ''' </summary>
    Sub RZX2_OBJECT_SAVE_CHECK_CreateET( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJSAVECHKTable, _
         ByRef E_T_PARAMS As RZX2.RSZW_EPAR_OBJSAVECHKTable)

    ''' <summary>
    ''' RZX2_OBJECT_SAVE_CHECK_CreateTables
    ''' </summary>
    Sub RZX2_OBJECT_SAVE_CHECK_CreateTables( _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJSAVECHKTable, _
         ByRef E_T_PARAMS As RZX2.RSZW_EPAR_OBJSAVECHKTable)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' Takes the same five tables plus E_SUBRC as the OpenObjectsGet wrapper, but in a different
    ''' order. Here I_T_FILTER and I_T_PARAMS follow E_SUBRC, while the wrapper lists ctProps,
    ''' etNodes, etParams, itFilter and itParams. All five table types differ, so a positional
    ''' mix-up fails to compile, but an argument list cannot be copied from one member to the other.
    ''' </summary>
    Sub RZX2_OPEN_OBJECTS_GET( _
    ByRef E_SUBRC As Integer, _
    ByRef I_T_FILTER As RZX2.RSZW_FILTERTable, _
    ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OOBJGETTable, _
        ByRef C_T_PROPS As RZX2.RSZW_PROPERTIESTable, _
        ByRef E_T_NODES As RZX2.RSZW_TREENODESTable, _
        ByRef E_T_PARAMS As RZX2.RSZW_EPAR_OOBJGETTable)

    ''' <summary>
    ''' Identical list to RZX2_OPEN_OBJECTS_GET, so it too differs in order from the wrapper.
    ''' </summary>
    Sub RZX2_OPEN_OBJECTS_GET_CreateET( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_FILTER As RZX2.RSZW_FILTERTable, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OOBJGETTable, _
        ByRef C_T_PROPS As RZX2.RSZW_PROPERTIESTable, _
        ByRef E_T_NODES As RZX2.RSZW_TREENODESTable, _
        ByRef E_T_PARAMS As RZX2.RSZW_EPAR_OOBJGETTable)

    ''' <summary>
    ''' Five tables, in the proxy's order rather than the wrapper's.
    ''' </summary>
    Sub RZX2_OPEN_OBJECTS_GET_CreateTables( _
        ByRef I_T_FILTER As RZX2.RSZW_FILTERTable, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OOBJGETTable, _
        ByRef C_T_PROPS As RZX2.RSZW_PROPERTIESTable, _
        ByRef E_T_NODES As RZX2.RSZW_TREENODESTable, _
        ByRef E_T_PARAMS As RZX2.RSZW_EPAR_OOBJGETTable)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' RZX2_IVIEW_SAVE
    ''' </summary>
    Sub RZX2_IVIEW_SAVE( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_URLSETTable)

    ''' <summary>
    ''' RZX2_IVIEW_SAVE_CreateET
    ''' </summary>
    Sub RZX2_IVIEW_SAVE_CreateET( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_URLSETTable)

    ''' <summary>
    ''' RZX2_IVIEW_SAVE_CreateTables
    ''' </summary>
    Sub RZX2_IVIEW_SAVE_CreateTables( _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_URLSETTable)

#End Region

#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' Unlike the table-driven calls, its parameters arrive as the single structure I_S_PARAMS and
    ''' the content as the I_DATA string. C_S_HEAD is changing, so the header sent can come back
    ''' altered. The outcome is reported three ways: E_SUBRC, the E_MAX_MESSAGE_TYPE string and the
    ''' E_T_MESSAGE table.
    ''' </summary>
    Sub RZX2_BITM_SET(ByRef I_DATA As String, _
        ByRef I_S_PARAMS As RZX2.RSDT_IPAR_OBJSET, _
        ByRef C_S_HEAD As RZX2.RSDT_X_BITMHEAD, _
        ByRef E_MAX_MESSAGE_TYPE As String, _
        ByRef E_SUBRC As Integer, _
        ByRef E_S_PARAMS As RZX2.RSDT_EPAR_OBJSET, _
        ByRef I_T_HEADTXT As RZX2.RSDT_X_HEADTXTTable, _
        ByRef I_T_TEXT As RZX2.RSZW_X_TEMPLATETEXTTable, _
        ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' Matches RZX2_BITM_SET parameter for parameter, header structure included.
    ''' </summary>
    Sub RZX2_BITM_SET_CreateET(ByRef I_DATA As String, _
        ByRef I_S_PARAMS As RZX2.RSDT_IPAR_OBJSET, _
        ByRef C_S_HEAD As RZX2.RSDT_X_BITMHEAD, _
        ByRef E_MAX_MESSAGE_TYPE As String, _
        ByRef E_SUBRC As Integer, _
        ByRef E_S_PARAMS As RZX2.RSDT_EPAR_OBJSET, _
        ByRef I_T_HEADTXT As RZX2.RSDT_X_HEADTXTTable, _
        ByRef I_T_TEXT As RZX2.RSZW_X_TEMPLATETEXTTable, _
        ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' Only the three tables. I_DATA, the I_S_ and C_S_ structures and the scalar outputs appear
    ''' only on the other two members.
    ''' </summary>
    Sub RZX2_BITM_SET_CreateTables( _
        ByRef I_T_HEADTXT As RZX2.RSDT_X_HEADTXTTable, _
        ByRef I_T_TEXT As RZX2.RSZW_X_TEMPLATETEXTTable, _
        ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' Inverse shape of RZX2_BITM_SET: I_S_PARAMS is the only input, and content, header, texts and
    ''' messages all come back as E_ parameters. E_S_HEAD has the same header type the setter takes
    ''' as C_S_HEAD.
    ''' </summary>
    Sub RZX2_BITM_GET(ByRef I_S_PARAMS As RZX2.RSDT_IPAR_OBJGET, _
        ByRef E_DATA As String, _
        ByRef E_MAX_MESSAGE_TYPE As String, _
        ByRef E_SUBRC As Integer, _
        ByRef E_S_HEAD As RZX2.RSDT_X_BITMHEAD, _
        ByRef E_S_PARAMS As RZX2.RSDT_EPAR_OBJGET, _
        ByRef E_T_HEADTXT As RZX2.RSDT_X_HEADTXTTable, _
        ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE, _
        ByRef E_T_TEXT As RZX2.RSZW_X_TEMPLATETEXTTable)

    ''' <summary>
    ''' Same nine parameters as RZX2_BITM_GET.
    ''' </summary>
    Sub RZX2_BITM_GET_CreateET(ByRef I_S_PARAMS As RZX2.RSDT_IPAR_OBJGET, _
        ByRef E_DATA As String, _
        ByRef E_MAX_MESSAGE_TYPE As String, _
        ByRef E_SUBRC As Integer, _
        ByRef E_S_HEAD As RZX2.RSDT_X_BITMHEAD, _
        ByRef E_S_PARAMS As RZX2.RSDT_EPAR_OBJGET, _
        ByRef E_T_HEADTXT As RZX2.RSDT_X_HEADTXTTable, _
        ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE, _
        ByRef E_T_TEXT As RZX2.RSZW_X_TEMPLATETEXTTable)

    ''' <summary>
    ''' Lists E_T_HEADTXT, E_T_MESSAGE and E_T_TEXT in the call's order. The setter's CreateTables
    ''' orders the same three types differently (head text, text, message); the types are distinct,
    ''' so the compiler flags a mix-up.
    ''' </summary>
    Sub RZX2_BITM_GET_CreateTables( _
        ByRef E_T_HEADTXT As RZX2.RSDT_X_HEADTXTTable, _
        ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE, _
        ByRef E_T_TEXT As RZX2.RSZW_X_TEMPLATETEXTTable)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' RZX2_NODE_MANIPULATION
    ''' </summary>
    Sub RZX2_NODE_MANIPULATION( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RZX2_IPAR_NODE_PROPERTIESTable, _
         ByRef E_T_PARAMS As RZX2.RZX2_EPAR_NODE_PROPERTIESTable, _
         ByRef E_T_TREENODES As RZX2.RSZW_TREENODESTable)

    ''' <summary>
    ''' RZX2_NODE_MANIPULATION_CreateET
    ''' </summary>
    Sub RZX2_NODE_MANIPULATION_CreateET( _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RZX2_IPAR_NODE_PROPERTIESTable, _
         ByRef E_T_PARAMS As RZX2.RZX2_EPAR_NODE_PROPERTIESTable, _
         ByRef E_T_TREENODES As RZX2.RSZW_TREENODESTable)

    ''' <summary>
    ''' RZX2_NODE_MANIPULATION_CreateTables
    ''' </summary>
    Sub RZX2_NODE_MANIPULATION_CreateTables( _
        ByRef I_T_PARAMS As RZX2.RZX2_IPAR_NODE_PROPERTIESTable, _
         ByRef E_T_PARAMS As RZX2.RZX2_EPAR_NODE_PROPERTIESTable, _
         ByRef E_T_TREENODES As RZX2.RSZW_TREENODESTable)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' Same shape as RZX2_BITM_SET, except that the header is RSDT_X_BTMPHEAD instead of
    ''' RSDT_X_BITMHEAD. The two headers are different types, so under Option Strict a header from
    ''' one family cannot be passed to the other without an explicit conversion.
    ''' </summary>
    Sub RZX2_BTMP_SET(ByRef I_DATA As String, _
    ByRef I_S_PARAMS As RZX2.RSDT_IPAR_OBJSET, _
    ByRef C_S_HEAD As RZX2.RSDT_X_BTMPHEAD, _
    ByRef E_MAX_MESSAGE_TYPE As String, _
    ByRef E_SUBRC As Integer, _
    ByRef E_S_PARAMS As RZX2.RSDT_EPAR_OBJSET, _
    ByRef I_T_HEADTXT As RZX2.RSDT_X_HEADTXTTable, _
    ByRef I_T_TEXT As RZX2.RSZW_X_TEMPLATETEXTTable, _
    ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' Identical list to RZX2_BTMP_SET, RSDT_X_BTMPHEAD header included.
    ''' </summary>
    Sub RZX2_BTMP_SET_CreateET(ByRef I_DATA As String, _
    ByRef I_S_PARAMS As RZX2.RSDT_IPAR_OBJSET, _
    ByRef C_S_HEAD As RZX2.RSDT_X_BTMPHEAD, _
    ByRef E_MAX_MESSAGE_TYPE As String, _
    ByRef E_SUBRC As Integer, _
    ByRef E_S_PARAMS As RZX2.RSDT_EPAR_OBJSET, _
    ByRef I_T_HEADTXT As RZX2.RSDT_X_HEADTXTTable, _
    ByRef I_T_TEXT As RZX2.RSZW_X_TEMPLATETEXTTable, _
    ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' Same three tables, in the same order, as RZX2_BITM_SET_CreateTables.
    ''' </summary>
    Sub RZX2_BTMP_SET_CreateTables( _
        ByRef I_T_HEADTXT As RZX2.RSDT_X_HEADTXTTable, _
        ByRef I_T_TEXT As RZX2.RSZW_X_TEMPLATETEXTTable, _
        ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' Counterpart of RZX2_BITM_GET with the RSDT_X_BTMPHEAD header; every parameter except
    ''' I_S_PARAMS is an output.
    ''' </summary>
    Sub RZX2_BTMP_GET(ByRef I_S_PARAMS As RZX2.RSDT_IPAR_OBJGET, _
            ByRef E_DATA As String, _
            ByRef E_MAX_MESSAGE_TYPE As String, _
            ByRef E_SUBRC As Integer, _
            ByRef E_S_HEAD As RZX2.RSDT_X_BTMPHEAD, _
            ByRef E_S_PARAMS As RZX2.RSDT_EPAR_OBJGET, _
            ByRef E_T_HEADTXT As RZX2.RSDT_X_HEADTXTTable, _
            ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE, _
            ByRef E_T_TEXT As RZX2.RSZW_X_TEMPLATETEXTTable)

    ''' <summary>
    ''' Nine parameters, identical to RZX2_BTMP_GET.
    ''' </summary>
    Sub RZX2_BTMP_GET_CreateET(ByRef I_S_PARAMS As RZX2.RSDT_IPAR_OBJGET, _
        ByRef E_DATA As String, _
        ByRef E_MAX_MESSAGE_TYPE As String, _
        ByRef E_SUBRC As Integer, _
        ByRef E_S_HEAD As RZX2.RSDT_X_BTMPHEAD, _
        ByRef E_S_PARAMS As RZX2.RSDT_EPAR_OBJGET, _
        ByRef E_T_HEADTXT As RZX2.RSDT_X_HEADTXTTable, _
        ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE, _
        ByRef E_T_TEXT As RZX2.RSZW_X_TEMPLATETEXTTable)

    ''' <summary>
    ''' Same three output tables, in the same order, as RZX2_BITM_GET_CreateTables.
    ''' </summary>
    Sub RZX2_BTMP_GET_CreateTables( _
        ByRef E_T_HEADTXT As RZX2.RSDT_X_HEADTXTTable, _
            ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE, _
            ByRef E_T_TEXT As RZX2.RSZW_X_TEMPLATETEXTTable)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' Takes the template string I_TEMPLATE alongside the changing C_T_TEMPLATE table. Unlike the
    ''' template readers, it has a single changing blob pair and no item tables, and E_T_PARAMS is
    ''' its only export table.
    ''' </summary>
    Sub RZX2_TEMPLATE_SET(ByRef I_TEMPLATE As String, _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_TMPLSETTable, _
        ByRef C_T_BLOBDATA As RZX2.RSZW_BLOBDATATable, _
        ByRef C_T_BLOBINFO As RZX2.RSZW_BLOBINFOTable, _
        ByRef C_T_TEMPLATE As RZX2.RSZW_TEMPLATETable, _
        ByRef E_T_PARAMS As RZX2.RSZW_EPAR_TMPLSETTable)

    ''' <summary>
    ''' Same seven parameters as RZX2_TEMPLATE_SET.
    ''' </summary>
    Sub RZX2_TEMPLATE_SET_CreateET(ByRef I_TEMPLATE As String, _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_TMPLSETTable, _
        ByRef C_T_BLOBDATA As RZX2.RSZW_BLOBDATATable, _
        ByRef C_T_BLOBINFO As RZX2.RSZW_BLOBINFOTable, _
        ByRef C_T_TEMPLATE As RZX2.RSZW_TEMPLATETable, _
        ByRef E_T_PARAMS As RZX2.RSZW_EPAR_TMPLSETTable)

    ''' <summary>
    ''' Five tables; both scalars, I_TEMPLATE and E_SUBRC, are omitted.
    ''' </summary>
    Sub RZX2_TEMPLATE_SET_CreateTables( _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_TMPLSETTable, _
        ByRef C_T_BLOBDATA As RZX2.RSZW_BLOBDATATable, _
        ByRef C_T_BLOBINFO As RZX2.RSZW_BLOBINFOTable, _
        ByRef C_T_TEMPLATE As RZX2.RSZW_TEMPLATETable, _
        ByRef E_T_PARAMS As RZX2.RSZW_EPAR_TMPLSETTable)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' RZX2_BOBJ_ENQUEUE
    ''' </summary>
    Sub RZX2_BOBJ_ENQUEUE( _
        ByRef E_MAX_MESSAGE_TYPE As String, _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJENQUEUETable, _
        ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' RZX2_BOBJ_ENQUEUE_CreateET
    ''' </summary>
    Sub RZX2_BOBJ_ENQUEUE_CreateET( _
        ByRef E_MAX_MESSAGE_TYPE As String, _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJENQUEUETable, _
        ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' RZX2_BOBJ_ENQUEUE_CreateTables
    ''' </summary>
    Sub RZX2_BOBJ_ENQUEUE_CreateTables( _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJENQUEUETable, _
        ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' RZX2_BOBJ_DEQUEUE
    ''' </summary>
    Sub RZX2_BOBJ_DEQUEUE( _
        ByRef E_MAX_MESSAGE_TYPE As String, _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJDEQUEUETable, _
        ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' RZX2_BOBJ_DEQUEUE_CreateET
    ''' </summary>
    Sub RZX2_BOBJ_DEQUEUE_CreateET( _
        ByRef E_MAX_MESSAGE_TYPE As String, _
        ByRef E_SUBRC As Integer, _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJDEQUEUETable, _
        ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' RZX2_BOBJ_DEQUEUE_CreateTables
    ''' </summary>
    Sub RZX2_BOBJ_DEQUEUE_CreateTables( _
        ByRef I_T_PARAMS As RZX2.RSZW_IPAR_OBJDEQUEUETable, _
        ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE)

#End Region


#Region " Access to Methods of class Proxy_RZX2_Rfc "

    ''' <summary>
    ''' The only remote function here with no input at all: it returns nine separate string outputs,
    ''' E_DATA1 to E_DATA9, plus the return code and messages. All nine are ByRef Strings, so the
    ''' compiler cannot tell them apart, and positional callers must keep their order exactly.
    ''' </summary>
    Sub RZX2_MIG3X70_DATA_GET(ByRef E_DATA1 As String, _
    ByRef E_DATA2 As String, _
    ByRef E_DATA3 As String, _
    ByRef E_DATA4 As String, _
    ByRef E_DATA5 As String, _
    ByRef E_DATA6 As String, _
    ByRef E_DATA7 As String, _
    ByRef E_DATA8 As String, _
    ByRef E_DATA9 As String, _
    ByRef E_MAX_MESSAGE_TYPE As String, _
    ByRef E_SUBRC As Integer, _
    ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' Same twelve parameters as RZX2_MIG3X70_DATA_GET.
    ''' </summary>
    Sub RZX2_MIG3X70_DATA_GET_CreateET(ByRef E_DATA1 As String, _
    ByRef E_DATA2 As String, _
    ByRef E_DATA3 As String, _
    ByRef E_DATA4 As String, _
    ByRef E_DATA5 As String, _
    ByRef E_DATA6 As String, _
    ByRef E_DATA7 As String, _
    ByRef E_DATA8 As String, _
    ByRef E_DATA9 As String, _
    ByRef E_MAX_MESSAGE_TYPE As String, _
    ByRef E_SUBRC As Integer, _
    ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' The call has no other tables, so this variant takes only the message table.
    ''' </summary>
    Sub RZX2_MIG3X70_DATA_GET_CreateTables( _
        ByRef E_T_MESSAGE As RZX2.BICS_PROV_T_MESSAGE)

#End Region

End Interface
