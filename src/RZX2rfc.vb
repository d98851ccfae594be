' Wraps the IRZX2 operations around one shared BExGeneratedRZX2 object, which makes the actual
' calls through the RfcDestination taken from the connection assigned to SAPConnection. Each
' call-making method first makes sure its table and structure arguments are not Nothing, creating
' empty ones where needed. It then forwards every argument to the generated method of the same
' function name, often in a different order, and passes any exception to
' BExRfcErrorHandling.ThrowBExRfcException. Most functions come in three forms: a plain call that
' keeps the objects the caller supplied, a _CreateET call that always starts from fresh export
' tables, and a _CreateTables helper that only allocates tables. The connection and generated
' object are Shared, so every instance and every caller uses the same destination.
Imports System.Runtime.InteropServices
Imports SAP.Middleware.Connector
Imports com.sap.bi.foundation.common
Imports com.sap.bi.et.Communication.RZX2

''' <summary>
''' Holds no instance fields of its own, so creating several RZX2rfc objects gives several views
''' onto the same two Shared fields below. Code that assigns SAPConnection on one instance therefore
''' changes the destination used by calls made through any other instance.
''' </summary>
Public Class RZX2rfc
    Implements IRZX2


'START OF CHANGE 20120702 Thread-save comamnds
Private Shared mFUGR As BExGeneratedRZX2 = New BExGeneratedRZX2()
''' <summary>
''' Holds the connection last assigned through SAPConnection, or Nothing before the first
''' assignment. mFUGR above is also Shared and is created once when the type is initialised, so it
''' is never Nothing; only its NCoDestination changes, and only when SAPConnection is set.
''' </summary>
Private Shared mConnection As BExSAPConnection
'END
Private Function pFUGR() As BExGeneratedRZX2 
' Every wrapper reaches the generated object through this accessor rather than through mFUGR
' directly, so this is the single place that decides which BExGeneratedRZX2 instance carries out
' the calls.
Return mFUGR
End Function

#Region "RFC-Connection"
''' <summary>
''' The getter hands back the stored connection object. The setter also pushes that connection's
''' destination into the shared generated object, so assigning this property is what points all
''' later calls at a system.
''' </summary>
Public Property SAPConnection() As BExSAPConnection Implements IRZX2.SAPConnection
Get
Return mConnection
End Get
Set(ByVal value As BExSAPConnection)
' Stored before the destination is pushed, so the getter already returns the new connection even
' if reading its NCoDestination below throws.
mConnection = value

' Assigning Nothing clears the destination on the generated object as well, so later calls do not
' quietly reuse the destination of the previous connection.
If value Is Nothing Then
	mFUGR.NCoDestination = Nothing
Else
	' The destination is read once, at assignment time. If the connection object later exposes a
	' different NCoDestination, mFUGR keeps the old value until SAPConnection is assigned again.
	mFUGR.NCoDestination = mConnection.NCoDestination
End If
End Set
End Property
#End Region



#Region "Copy-Content-BEGIN"




''' <summary>
''' Copies exactly three fields from iSrc into eTgt and allocates nothing. Any other members of eTgt
''' keep their previous values, so a target reused from an earlier record may still hold that
''' record's data in those members.
''' </summary>
Public Sub CopyContent_RSZW_BLOBINFO(ByVal iSrc As RSZW_BLOBINFO, ByVal eTgt As RSZW_BLOBINFO) Implements IRZX2.CopyContent_RSZW_BLOBINFO
eTgt.BLOBID = iSrc.BLOBID			' Einzelfeld: BLOBID
eTgt.BLOBLEN = iSrc.BLOBLEN			' Einzelfeld: BLOBLEN
eTgt.CHARTTYPE = iSrc.CHARTTYPE			' Einzelfeld: CHARTTYPE
End Sub




Public Sub CopyContent_RSZW_BLOBDATA(ByVal iSrc As RSZW_BLOBDATA, ByVal eTgt As RSZW_BLOBDATA) Implements IRZX2.CopyContent_RSZW_BLOBDATA
' LINE is the only field copied, so after this call eTgt matches iSrc in that one field and in
' nothing else.
eTgt.LINE = iSrc.LINE			' Einzelfeld: LINE
End Sub


#End Region

#Region "New RFC-Methods"

'Öffnen von einem oder mehreren Objekten

Public Sub OpenObjectsGet(ByRef eSubrc As Integer, ByRef ctProps As RSZW_PROPERTIESTable, ByRef etNodes As RSZW_TREENODESTable, ByRef etParams As RSZW_EPAR_OOBJGETTable, ByRef itFilter As RSZW_FILTERTable, ByRef itParams As RSZW_IPAR_OOBJGETTable) Implements IRZX2.OpenObjectsGet
'RFC HIDDEN BREAKPOINT  
Dim dest As RfcDestination = pFUGR().NCoDestination
' Each Nothing argument is replaced by an empty table. Because the parameters are ByRef, the
' caller's variable holds that new table after return; for example, a caller passing Nothing for
' etNodes gets back a RSZW_TREENODESTable object. The generated call therefore never receives
' Nothing for any of the five tables.
If ctProps Is Nothing Then
ctProps = New RSZW_PROPERTIESTable()
End If
If etNodes Is Nothing Then
etNodes = New RSZW_TREENODESTable()
End If
If etParams Is Nothing Then
etParams = New RSZW_EPAR_OOBJGETTable()
End If
If itFilter Is Nothing Then
itFilter = New RSZW_FILTERTable()
End If
If itParams Is Nothing Then
itParams = New RSZW_IPAR_OOBJGETTable()
End If

Try
' The arguments already follow the generated method's order: subrc, changing, export, then import
' tables. This makes the method the same call as RZX2_OPEN_OBJECTS_GET further down, which reaches
' this target by reordering its own parameters.
pFUGR().RZX2_OPEN_OBJECTS_GET(eSubrc, ctProps, etNodes, etParams, itFilter, itParams)
Catch e As Exception
' Any exception raised by the generated call, including one caused by a missing destination, is
' handed to the shared error handler. What the caller finally sees is decided there, and eSubrc
' and the tables may already have been changed by that point.
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


'Löschen von Ausprägungen. Gleichnamig vorhandene
'Schreibtischobjekte/Queries werden nicht mitgelöscht.

Public Sub TreeDeleteRFC(ByRef eSubrc As Integer, ByRef itParams As RSZW_IPAR_OBJ_DELETETable) Implements IRZX2.TreeDeleteRFC
'RFC HIDDEN BREAKPOINT  
If itParams Is Nothing Then
' Behaves exactly like RZX2_TREE_DELETE_RFC further down: it passes the same single input table to
' the same generated method, and it also creates that table when the caller passes Nothing.
itParams = New RSZW_IPAR_OBJ_DELETETable()
End If

Try
' eSubrc is passed ByRef, so the return code set by the generated call reaches the caller. No
' output tables exist, so that return code is the only result the caller gets back.
pFUGR().RZX2_TREE_DELETE_RFC(eSubrc, itParams)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Same call as RZX2_OBJECT_DELETE. The import table comes second here, but the generated method
''' expects the two export tables first and the import table last.
''' </summary>
Public Sub ObjectDelete(ByRef eSubrc As Integer, ByRef itParams As RSZW_IPAR_OBJDELETETable, ByRef etParams As RSZW_EPAR_OBJDELETETable, ByRef etUsedBy As RSZW_USELISTTable) Implements IRZX2.ObjectDelete
'RFC HIDDEN BREAKPOINT  
If itParams Is Nothing Then
itParams = New RSZW_IPAR_OBJDELETETable()
End If
If etParams Is Nothing Then
etParams = New RSZW_EPAR_OBJDELETETable()
End If
If etUsedBy Is Nothing Then
etUsedBy = New RSZW_USELISTTable()
End If

Try
' The order is subrc, etParams, etUsedBy, itParams. Swapping etParams and etUsedBy would not
' compile, because their types differ, so a mistake in this particular order is caught by the
' compiler.
pFUGR().RZX2_OBJECT_DELETE(eSubrc, etParams, etUsedBy, itParams)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


'Aktionen auf Ordner
'Anlage eines neuen Ordners
'Sett status of trans
'Änderung eines vorhanden Ordners

Public Sub NodeManipulation(ByRef eSubrc As Integer, ByRef itParams As RZX2_IPAR_NODE_PROPERTIESTable, ByRef etParams As RZX2_EPAR_NODE_PROPERTIESTable, ByRef etTreeNodes As RSZW_TREENODESTable) Implements IRZX2.NodeManipulation
'RFC HIDDEN BREAKPOINT  
If itParams Is Nothing Then
' Null guards for the node call. Two export tables, etParams and etTreeNodes, are created only
' when missing, so any objects the caller supplies are passed through to the call unchanged.
itParams = New RZX2_IPAR_NODE_PROPERTIESTable()
End If
If etParams Is Nothing Then
etParams = New RZX2_EPAR_NODE_PROPERTIESTable()
End If
If etTreeNodes Is Nothing Then
etTreeNodes = New RSZW_TREENODESTable()
End If

Try
' The generated order puts both export tables before itParams; this wrapper and
' RZX2_NODE_MANIPULATION both forward to this one target.
pFUGR().RZX2_NODE_MANIPULATION(eSubrc, etParams, etTreeNodes, itParams)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


'Vor dem Sichern Status der Ausprägung in ET-Parameter prüfen

Public Sub ObjectSaveCheck(ByRef eSubrc As Integer, ByRef itParams As RSZW_IPAR_OBJSAVECHKTable, ByRef etParams As RSZW_EPAR_OBJSAVECHKTable) Implements IRZX2.ObjectSaveCheck
'RFC HIDDEN BREAKPOINT  
If itParams Is Nothing Then
' Only missing tables are created here. A caller that supplies an existing etParams therefore gets
' back that same object, not a new one.
itParams = New RSZW_IPAR_OBJSAVECHKTable()
End If
If etParams Is Nothing Then
etParams = New RSZW_EPAR_OBJSAVECHKTable()
End If

Try
' The export table comes before the import table here, mirroring RZX2_OBJECT_SAVE_CHECK, which
' makes the same call.
pFUGR().RZX2_OBJECT_SAVE_CHECK(eSubrc, etParams, itParams)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub

#End Region



''' <summary>
''' Instance entry point required by IRZX2. It has no logic of its own and simply delegates to the
''' Shared Prepare, so it can also be reached through the interface.
''' </summary>
Public Sub InitPrepare() Implements IRZX2.InitPrepare
Prepare()
End Sub

''' <summary>
''' Can be called without an instance. Its body touches no field of this class.
''' </summary>
Public Shared Sub Prepare() 
' The table is a local variable. Once the method returns, it is not reachable from mFUGR, from
' mConnection or from the caller.
Dim plist As RSZW_X_TEMPLATETEXTTable = New RSZW_X_TEMPLATETEXTTable()
' Clearing a table created one line earlier leaves it empty, as it was. No other table is
' affected.
plist.Clear()
End Sub



#Region "old RZX2-Methods"


''' <summary>
''' Lock request with only an import table, so the caller's sole result is the return code written
''' into E_SUBRC.
''' </summary>
Public Sub RZX2_OBJECT_ENQUEUE(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJENQUEUETable) Implements IRZX2.RZX2_OBJECT_ENQUEUE
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_OBJENQUEUETable()
End If

Try
' The generated method takes the return code first and the input table second, the same order as
' this wrapper's own parameters.
pFUGR().RZX2_OBJECT_ENQUEUE(E_SUBRC, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Identical to RZX2_OBJECT_ENQUEUE. The function has no export tables, so there is nothing for the
''' _CreateET form to reset.
''' </summary>
Public Sub RZX2_OBJECT_ENQUEUE_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJENQUEUETable) Implements IRZX2.RZX2_OBJECT_ENQUEUE_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_OBJENQUEUETable()
End If

Try
pFUGR().RZX2_OBJECT_ENQUEUE(E_SUBRC, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Rebinds the caller's variable to a new empty table without calling the system. Any table the
''' caller previously held is not modified; the variable simply stops referring to it.
''' </summary>
Public Sub RZX2_OBJECT_ENQUEUE_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_OBJENQUEUETable) Implements IRZX2.RZX2_OBJECT_ENQUEUE_CreateTables
I_T_PARAMS = New RSZW_IPAR_OBJENQUEUETable()
End Sub


''' <summary>
''' Plain form: all six tables are created only when Nothing, so objects the caller already holds,
''' for example from an earlier call, are handed to the generated call as they are.
''' </summary>
Public Sub RZX2_ITEM_GET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_ITEMGETTable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEM As RSZW_ITEMTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_PARAMS As RSZW_EPAR_ITEMGETTable) Implements IRZX2.RZX2_ITEM_GET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_ITEMGETTable()
End If
If E_T_BLOBDATA Is Nothing Then
E_T_BLOBDATA = New RSZW_BLOBDATATable()
End If
If E_T_BLOBINFO Is Nothing Then
E_T_BLOBINFO = New RSZW_BLOBINFOTable()
End If
If E_T_ITEM Is Nothing Then
E_T_ITEM = New RSZW_ITEMTable()
End If
If E_T_ITEMATTR Is Nothing Then
E_T_ITEMATTR = New RSZW_ITEMATTRTable()
End If
If E_T_PARAMS Is Nothing Then
E_T_PARAMS = New RSZW_EPAR_ITEMGETTable()
End If

Try
' The order is E_SUBRC, then the five export tables, then I_T_PARAMS last, whereas this wrapper
' lists I_T_PARAMS second. New arguments must be placed to match the generated signature, not this
' one.
pFUGR().RZX2_ITEM_GET(E_SUBRC, E_T_BLOBDATA, E_T_BLOBINFO, E_T_ITEM, E_T_ITEMATTR, E_T_PARAMS, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' The import table is kept if supplied. All five export tables are always replaced, so the call
''' starts from empty tables even if the caller passes tables left over from an earlier call.
''' </summary>
Public Sub RZX2_ITEM_GET_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_ITEMGETTable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEM As RSZW_ITEMTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_PARAMS As RSZW_EPAR_ITEMGETTable) Implements IRZX2.RZX2_ITEM_GET_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_ITEMGETTable()
End If
' Unconditional assignment. The objects the caller passed in are dropped from the caller's
' variables and stay as they were.
E_T_BLOBDATA = New RSZW_BLOBDATATable()
E_T_BLOBINFO = New RSZW_BLOBINFOTable()
E_T_ITEM = New RSZW_ITEMTable()
E_T_ITEMATTR = New RSZW_ITEMATTRTable()
E_T_PARAMS = New RSZW_EPAR_ITEMGETTable()

Try
pFUGR().RZX2_ITEM_GET(E_SUBRC, E_T_BLOBDATA, E_T_BLOBINFO, E_T_ITEM, E_T_ITEMATTR, E_T_PARAMS, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Allocates all six tables, import and export alike, without contacting the system. A caller can
''' use this to get a full empty set, fill I_T_PARAMS, and then call the plain RZX2_ITEM_GET.
''' </summary>
Public Sub RZX2_ITEM_GET_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_ITEMGETTable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEM As RSZW_ITEMTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_PARAMS As RSZW_EPAR_ITEMGETTable) Implements IRZX2.RZX2_ITEM_GET_CreateTables
I_T_PARAMS = New RSZW_IPAR_ITEMGETTable()
E_T_BLOBDATA = New RSZW_BLOBDATATable()
E_T_BLOBINFO = New RSZW_BLOBINFOTable()
E_T_ITEM = New RSZW_ITEMTable()
E_T_ITEMATTR = New RSZW_ITEMATTRTable()
E_T_PARAMS = New RSZW_EPAR_ITEMGETTable()
End Sub


''' <summary>
''' E_TEMPLATE is a plain String and is not checked; it goes to the call as it is. C_T_TEMPLATE is a
''' changing table and, like the import table, is created only when it is Nothing.
''' </summary>
Public Sub RZX2_TEMPLATE_GET(ByRef E_SUBRC As Integer, ByRef E_TEMPLATE As String, ByRef I_T_PARAMS As RSZW_IPAR_TMPLGETTable, ByRef C_T_TEMPLATE As RSZW_TEMPLATETable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEM As RSZW_ITEMTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_ITEMBLOBDATA As RSZW_BLOBDATATable, ByRef E_T_ITEMBLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLGETTable) Implements IRZX2.RZX2_TEMPLATE_GET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_TMPLGETTable()
End If
If C_T_TEMPLATE Is Nothing Then
C_T_TEMPLATE = New RSZW_TEMPLATETable()
End If
If E_T_BLOBDATA Is Nothing Then
E_T_BLOBDATA = New RSZW_BLOBDATATable()
End If
If E_T_BLOBINFO Is Nothing Then
E_T_BLOBINFO = New RSZW_BLOBINFOTable()
End If
If E_T_ITEM Is Nothing Then
E_T_ITEM = New RSZW_ITEMTable()
End If
If E_T_ITEMATTR Is Nothing Then
E_T_ITEMATTR = New RSZW_ITEMATTRTable()
End If
If E_T_ITEMBLOBDATA Is Nothing Then
E_T_ITEMBLOBDATA = New RSZW_BLOBDATATable()
End If
If E_T_ITEMBLOBINFO Is Nothing Then
E_T_ITEMBLOBINFO = New RSZW_BLOBINFOTable()
End If
If E_T_PARAMS Is Nothing Then
E_T_PARAMS = New RSZW_EPAR_TMPLGETTable()
End If

Try
' E_T_BLOBDATA and E_T_ITEMBLOBDATA are both RSZW_BLOBDATATable, and the two BLOBINFO tables also
' share a type. Swapping either pair in this positional list would still compile and would route
' the data into the wrong table, so this order must match the generated signature exactly.
pFUGR().RZX2_TEMPLATE_GET(E_SUBRC, E_TEMPLATE, C_T_TEMPLATE, E_T_BLOBDATA, E_T_BLOBINFO, E_T_ITEM, E_T_ITEMATTR, E_T_ITEMBLOBDATA, E_T_ITEMBLOBINFO, E_T_PARAMS, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' C_T_TEMPLATE is treated like an input here and kept when supplied, because its contents go into
''' the call. The seven export tables are always replaced with new ones.
''' </summary>
Public Sub RZX2_TEMPLATE_GET_CreateET(ByRef E_SUBRC As Integer, ByRef E_TEMPLATE As String, ByRef I_T_PARAMS As RSZW_IPAR_TMPLGETTable, ByRef C_T_TEMPLATE As RSZW_TEMPLATETable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEM As RSZW_ITEMTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_ITEMBLOBDATA As RSZW_BLOBDATATable, ByRef E_T_ITEMBLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLGETTable) Implements IRZX2.RZX2_TEMPLATE_GET_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_TMPLGETTable()
End If
If C_T_TEMPLATE Is Nothing Then
C_T_TEMPLATE = New RSZW_TEMPLATETable()
End If
' From this line through 342, every export table is new and empty before the call, whatever the
' caller passed.
E_T_BLOBDATA = New RSZW_BLOBDATATable()
E_T_BLOBINFO = New RSZW_BLOBINFOTable()
E_T_ITEM = New RSZW_ITEMTable()
E_T_ITEMATTR = New RSZW_ITEMATTRTable()
E_T_ITEMBLOBDATA = New RSZW_BLOBDATATable()
E_T_ITEMBLOBINFO = New RSZW_BLOBINFOTable()
E_T_PARAMS = New RSZW_EPAR_TMPLGETTable()

Try
pFUGR().RZX2_TEMPLATE_GET(E_SUBRC, E_TEMPLATE, C_T_TEMPLATE, E_T_BLOBDATA, E_T_BLOBINFO, E_T_ITEM, E_T_ITEMATTR, E_T_ITEMBLOBDATA, E_T_ITEMBLOBINFO, E_T_PARAMS, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Allocates all nine tables, including the changing C_T_TEMPLATE. E_TEMPLATE and E_SUBRC are not
''' parameters, so they are left for the call itself.
''' </summary>
Public Sub RZX2_TEMPLATE_GET_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_TMPLGETTable, ByRef C_T_TEMPLATE As RSZW_TEMPLATETable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEM As RSZW_ITEMTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_ITEMBLOBDATA As RSZW_BLOBDATATable, ByRef E_T_ITEMBLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLGETTable) Implements IRZX2.RZX2_TEMPLATE_GET_CreateTables
I_T_PARAMS = New RSZW_IPAR_TMPLGETTable()
C_T_TEMPLATE = New RSZW_TEMPLATETable()
E_T_BLOBDATA = New RSZW_BLOBDATATable()
E_T_BLOBINFO = New RSZW_BLOBINFOTable()
E_T_ITEM = New RSZW_ITEMTable()
E_T_ITEMATTR = New RSZW_ITEMATTRTable()
E_T_ITEMBLOBDATA = New RSZW_BLOBDATATable()
E_T_ITEMBLOBINFO = New RSZW_BLOBINFOTable()
E_T_PARAMS = New RSZW_EPAR_TMPLGETTable()
End Sub


''' <summary>
''' Counterpart of RZX2_OBJECT_ENQUEUE, with a single import table of the dequeue type.
''' </summary>
Public Sub RZX2_OBJECT_DEQUEUE(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJDEQUEUETable) Implements IRZX2.RZX2_OBJECT_DEQUEUE
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_OBJDEQUEUETable()
End If

Try
' As with enqueue, the caller gets only the return code back. Any failure goes through the shared
' handler.
pFUGR().RZX2_OBJECT_DEQUEUE(E_SUBRC, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Same body as RZX2_OBJECT_DEQUEUE, because the function has no export tables to reset.
''' </summary>
Public Sub RZX2_OBJECT_DEQUEUE_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJDEQUEUETable) Implements IRZX2.RZX2_OBJECT_DEQUEUE_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_OBJDEQUEUETable()
End If

Try
pFUGR().RZX2_OBJECT_DEQUEUE(E_SUBRC, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Only one table exists for this function, so this helper is just a fresh import table for the
''' caller.
''' </summary>
Public Sub RZX2_OBJECT_DEQUEUE_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_OBJDEQUEUETable) Implements IRZX2.RZX2_OBJECT_DEQUEUE_CreateTables
I_T_PARAMS = New RSZW_IPAR_OBJDEQUEUETable()
End Sub


''' <summary>
''' The result list comes back in E_T_LIST. This plain form reuses a list the caller supplies and
''' creates one only when Nothing is passed.
''' </summary>
Public Sub RZX2_GET_STYLESHEETS(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_STYLESHTable, ByRef E_T_LIST As W3HTMLTable) Implements IRZX2.RZX2_GET_STYLESHEETS
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_STYLESHTable()
End If
If E_T_LIST Is Nothing Then
E_T_LIST = New W3HTMLTable()
End If

Try
' The generated order puts E_T_LIST before I_T_PARAMS. The two have different types, so a swap
' here would not compile.
pFUGR().RZX2_GET_STYLESHEETS(E_SUBRC, E_T_LIST, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' The import table is kept if supplied; E_T_LIST is always replaced before the call.
''' </summary>
Public Sub RZX2_GET_STYLESHEETS_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_STYLESHTable, ByRef E_T_LIST As W3HTMLTable) Implements IRZX2.RZX2_GET_STYLESHEETS_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_STYLESHTable()
End If
' Because E_T_LIST is ByRef, the caller's variable points to this new list after the call, even
' when the call ends in an exception.
E_T_LIST = New W3HTMLTable()

Try
pFUGR().RZX2_GET_STYLESHEETS(E_SUBRC, E_T_LIST, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Gives the caller one empty import table and one empty result list, without calling the system.
''' </summary>
Public Sub RZX2_GET_STYLESHEETS_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_STYLESHTable, ByRef E_T_LIST As W3HTMLTable) Implements IRZX2.RZX2_GET_STYLESHEETS_CreateTables
I_T_PARAMS = New RSZW_IPAR_STYLESHTable()
E_T_LIST = New W3HTMLTable()
End Sub


''' <summary>
''' Plain form for the escape call. The input and result tables are created only when missing.
''' </summary>
Public Sub RZX2_HTML_ESCAPE(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_ESCAPETable, ByRef E_T_PARAMS As RSZW_EPAR_ESCAPETable) Implements IRZX2.RZX2_HTML_ESCAPE
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_ESCAPETable()
End If
If E_T_PARAMS Is Nothing Then
E_T_PARAMS = New RSZW_EPAR_ESCAPETable()
End If

Try
' As in the other table-based calls, the export table precedes the import table in the generated
' order.
pFUGR().RZX2_HTML_ESCAPE(E_SUBRC, E_T_PARAMS, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Differs from RZX2_HTML_ESCAPE only in always replacing E_T_PARAMS, so no results from an earlier
''' call are passed in.
''' </summary>
Public Sub RZX2_HTML_ESCAPE_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_ESCAPETable, ByRef E_T_PARAMS As RSZW_EPAR_ESCAPETable) Implements IRZX2.RZX2_HTML_ESCAPE_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_ESCAPETable()
End If
E_T_PARAMS = New RSZW_EPAR_ESCAPETable()

Try
pFUGR().RZX2_HTML_ESCAPE(E_SUBRC, E_T_PARAMS, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Allocation-only helper for the two escape tables.
''' </summary>
Public Sub RZX2_HTML_ESCAPE_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_ESCAPETable, ByRef E_T_PARAMS As RSZW_EPAR_ESCAPETable) Implements IRZX2.RZX2_HTML_ESCAPE_CreateTables
I_T_PARAMS = New RSZW_IPAR_ESCAPETable()
E_T_PARAMS = New RSZW_EPAR_ESCAPETable()
End Sub


''' <summary>
''' Same call as ObjectDelete near the top of the class, written with the upper-case parameter
''' names. A change to either should normally be made to both.
''' </summary>
Public Sub RZX2_OBJECT_DELETE(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJDELETETable, ByRef E_T_PARAMS As RSZW_EPAR_OBJDELETETable, ByRef E_T_USEDBY As RSZW_USELISTTable) Implements IRZX2.RZX2_OBJECT_DELETE
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_OBJDELETETable()
End If
If E_T_PARAMS Is Nothing Then
E_T_PARAMS = New RSZW_EPAR_OBJDELETETable()
End If
If E_T_USEDBY Is Nothing Then
E_T_USEDBY = New RSZW_USELISTTable()
End If

Try
' This forwards to the same target and in the same order as ObjectDelete, so both wrappers produce
' identical results for identical inputs.
pFUGR().RZX2_OBJECT_DELETE(E_SUBRC, E_T_PARAMS, E_T_USEDBY, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Keeps a supplied import table but always replaces E_T_PARAMS and the used-by list E_T_USEDBY.
''' </summary>
Public Sub RZX2_OBJECT_DELETE_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJDELETETable, ByRef E_T_PARAMS As RSZW_EPAR_OBJDELETETable, ByRef E_T_USEDBY As RSZW_USELISTTable) Implements IRZX2.RZX2_OBJECT_DELETE_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_OBJDELETETable()
End If
E_T_PARAMS = New RSZW_EPAR_OBJDELETETable()
E_T_USEDBY = New RSZW_USELISTTable()

Try
pFUGR().RZX2_OBJECT_DELETE(E_SUBRC, E_T_PARAMS, E_T_USEDBY, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Allocates all three delete tables. The caller fills I_T_PARAMS before calling one of the two
''' delete forms.
''' </summary>
Public Sub RZX2_OBJECT_DELETE_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_OBJDELETETable, ByRef E_T_PARAMS As RSZW_EPAR_OBJDELETETable, ByRef E_T_USEDBY As RSZW_USELISTTable) Implements IRZX2.RZX2_OBJECT_DELETE_CreateTables
I_T_PARAMS = New RSZW_IPAR_OBJDELETETable()
E_T_PARAMS = New RSZW_EPAR_OBJDELETETable()
E_T_USEDBY = New RSZW_USELISTTable()
End Sub


''' <summary>
''' Two changing tables, C_T_ITEM and C_T_QUERYVIEW, go to the call with their contents, and seven
''' export tables come back. Every one of them is created only when Nothing.
''' </summary>
Public Sub RZX2_TEMPLATE_INFO_GET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_TMPLINFOGETTable, ByRef C_T_ITEM As RSZW_ITEMTable, ByRef C_T_QUERYVIEW As RSZW_QUERYVIEWTable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_ITEMBLOBDATA As RSZW_BLOBDATATable, ByRef E_T_ITEMBLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLINFOGETTable, ByRef E_T_TEMPLATE As RSZW_TEMPLATETable) Implements IRZX2.RZX2_TEMPLATE_INFO_GET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_TMPLINFOGETTable()
End If
If C_T_ITEM Is Nothing Then
C_T_ITEM = New RSZW_ITEMTable()
End If
If C_T_QUERYVIEW Is Nothing Then
C_T_QUERYVIEW = New RSZW_QUERYVIEWTable()
End If
If E_T_BLOBDATA Is Nothing Then
E_T_BLOBDATA = New RSZW_BLOBDATATable()
End If
If E_T_BLOBINFO Is Nothing Then
E_T_BLOBINFO = New RSZW_BLOBINFOTable()
End If
If E_T_ITEMATTR Is Nothing Then
E_T_ITEMATTR = New RSZW_ITEMATTRTable()
End If
If E_T_ITEMBLOBDATA Is Nothing Then
E_T_ITEMBLOBDATA = New RSZW_BLOBDATATable()
End If
If E_T_ITEMBLOBINFO Is Nothing Then
E_T_ITEMBLOBINFO = New RSZW_BLOBINFOTable()
End If
If E_T_PARAMS Is Nothing Then
E_T_PARAMS = New RSZW_EPAR_TMPLINFOGETTable()
End If
If E_T_TEMPLATE Is Nothing Then
E_T_TEMPLATE = New RSZW_TEMPLATETable()
End If

Try
' The order is E_SUBRC, the two changing tables, the seven export tables, then I_T_PARAMS. The
' ITEM and non-ITEM BLOBDATA and BLOBINFO pairs share types, so a swap between them would compile
' silently.
pFUGR().RZX2_TEMPLATE_INFO_GET(E_SUBRC, C_T_ITEM, C_T_QUERYVIEW, E_T_BLOBDATA, E_T_BLOBINFO, E_T_ITEMATTR, E_T_ITEMBLOBDATA, E_T_ITEMBLOBINFO, E_T_PARAMS, E_T_TEMPLATE, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' The import table and both changing tables are kept when supplied. The seven export tables are
''' always new.
''' </summary>
Public Sub RZX2_TEMPLATE_INFO_GET_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_TMPLINFOGETTable, ByRef C_T_ITEM As RSZW_ITEMTable, ByRef C_T_QUERYVIEW As RSZW_QUERYVIEWTable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_ITEMBLOBDATA As RSZW_BLOBDATATable, ByRef E_T_ITEMBLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLINFOGETTable, ByRef E_T_TEMPLATE As RSZW_TEMPLATETable) Implements IRZX2.RZX2_TEMPLATE_INFO_GET_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_TMPLINFOGETTable()
End If
If C_T_ITEM Is Nothing Then
C_T_ITEM = New RSZW_ITEMTable()
End If
If C_T_QUERYVIEW Is Nothing Then
C_T_QUERYVIEW = New RSZW_QUERYVIEWTable()
End If
' From this line through 585, the export tables are reset unconditionally. Changing tables are
' deliberately left out, since their contents are inputs to the call.
E_T_BLOBDATA = New RSZW_BLOBDATATable()
E_T_BLOBINFO = New RSZW_BLOBINFOTable()
E_T_ITEMATTR = New RSZW_ITEMATTRTable()
E_T_ITEMBLOBDATA = New RSZW_BLOBDATATable()
E_T_ITEMBLOBINFO = New RSZW_BLOBINFOTable()
E_T_PARAMS = New RSZW_EPAR_TMPLINFOGETTable()
E_T_TEMPLATE = New RSZW_TEMPLATETable()

Try
pFUGR().RZX2_TEMPLATE_INFO_GET(E_SUBRC, C_T_ITEM, C_T_QUERYVIEW, E_T_BLOBDATA, E_T_BLOBINFO, E_T_ITEMATTR, E_T_ITEMBLOBDATA, E_T_ITEMBLOBINFO, E_T_PARAMS, E_T_TEMPLATE, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Allocates all ten tables, so any changing tables the caller filled earlier are replaced by empty
''' ones.
''' </summary>
Public Sub RZX2_TEMPLATE_INFO_GET_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_TMPLINFOGETTable, ByRef C_T_ITEM As RSZW_ITEMTable, ByRef C_T_QUERYVIEW As RSZW_QUERYVIEWTable, ByRef E_T_BLOBDATA As RSZW_BLOBDATATable, ByRef E_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_ITEMBLOBDATA As RSZW_BLOBDATATable, ByRef E_T_ITEMBLOBINFO As RSZW_BLOBINFOTable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLINFOGETTable, ByRef E_T_TEMPLATE As RSZW_TEMPLATETable) Implements IRZX2.RZX2_TEMPLATE_INFO_GET_CreateTables
I_T_PARAMS = New RSZW_IPAR_TMPLINFOGETTable()
C_T_ITEM = New RSZW_ITEMTable()
C_T_QUERYVIEW = New RSZW_QUERYVIEWTable()
E_T_BLOBDATA = New RSZW_BLOBDATATable()
E_T_BLOBINFO = New RSZW_BLOBINFOTable()
E_T_ITEMATTR = New RSZW_ITEMATTRTable()
E_T_ITEMBLOBDATA = New RSZW_BLOBDATATable()
E_T_ITEMBLOBINFO = New RSZW_BLOBINFOTable()
E_T_PARAMS = New RSZW_EPAR_TMPLINFOGETTable()
E_T_TEMPLATE = New RSZW_TEMPLATETable()
End Sub


''' <summary>
''' Same call as TreeDeleteRFC, under the upper-case naming. Only a return code comes back.
''' </summary>
Public Sub RZX2_TREE_DELETE_RFC(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJ_DELETETable) Implements IRZX2.RZX2_TREE_DELETE_RFC
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_OBJ_DELETETable()
End If

Try
pFUGR().RZX2_TREE_DELETE_RFC(E_SUBRC, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Identical to the plain form, because there are no export tables to reset.
''' </summary>
Public Sub RZX2_TREE_DELETE_RFC_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJ_DELETETable) Implements IRZX2.RZX2_TREE_DELETE_RFC_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_OBJ_DELETETable()
End If

Try
pFUGR().RZX2_TREE_DELETE_RFC(E_SUBRC, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Supplies an empty import table to be filled before the delete call.
''' </summary>
Public Sub RZX2_TREE_DELETE_RFC_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_OBJ_DELETETable) Implements IRZX2.RZX2_TREE_DELETE_RFC_CreateTables
I_T_PARAMS = New RSZW_IPAR_OBJ_DELETETable()
End Sub


''' <summary>
''' Same call as ObjectSaveCheck. The status result comes back in E_T_PARAMS.
''' </summary>
Public Sub RZX2_OBJECT_SAVE_CHECK(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJSAVECHKTable, ByRef E_T_PARAMS As RSZW_EPAR_OBJSAVECHKTable) Implements IRZX2.RZX2_OBJECT_SAVE_CHECK
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_OBJSAVECHKTable()
End If
If E_T_PARAMS Is Nothing Then
E_T_PARAMS = New RSZW_EPAR_OBJSAVECHKTable()
End If

Try
pFUGR().RZX2_OBJECT_SAVE_CHECK(E_SUBRC, E_T_PARAMS, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Always starts with an empty E_T_PARAMS, so the result reflects only this check.
''' </summary>
Public Sub RZX2_OBJECT_SAVE_CHECK_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJSAVECHKTable, ByRef E_T_PARAMS As RSZW_EPAR_OBJSAVECHKTable) Implements IRZX2.RZX2_OBJECT_SAVE_CHECK_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_OBJSAVECHKTable()
End If
E_T_PARAMS = New RSZW_EPAR_OBJSAVECHKTable()

Try
pFUGR().RZX2_OBJECT_SAVE_CHECK(E_SUBRC, E_T_PARAMS, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Allocates both save-check tables without calling the system.
''' </summary>
Public Sub RZX2_OBJECT_SAVE_CHECK_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_OBJSAVECHKTable, ByRef E_T_PARAMS As RSZW_EPAR_OBJSAVECHKTable) Implements IRZX2.RZX2_OBJECT_SAVE_CHECK_CreateTables
I_T_PARAMS = New RSZW_IPAR_OBJSAVECHKTable()
E_T_PARAMS = New RSZW_EPAR_OBJSAVECHKTable()
End Sub


''' <summary>
''' This wrapper lists the filter and import tables first. The generated method wants subrc,
''' C_T_PROPS, E_T_NODES, E_T_PARAMS, I_T_FILTER, I_T_PARAMS, which is the order OpenObjectsGet
''' already uses.
''' </summary>
Public Sub RZX2_OPEN_OBJECTS_GET(ByRef E_SUBRC As Integer, ByRef I_T_FILTER As RSZW_FILTERTable, ByRef I_T_PARAMS As RSZW_IPAR_OOBJGETTable, ByRef C_T_PROPS As RSZW_PROPERTIESTable, ByRef E_T_NODES As RSZW_TREENODESTable, ByRef E_T_PARAMS As RSZW_EPAR_OOBJGETTable) Implements IRZX2.RZX2_OPEN_OBJECTS_GET
'RFC HIDDEN BREAKPOINT  
If I_T_FILTER Is Nothing Then
I_T_FILTER = New RSZW_FILTERTable()
End If
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_OOBJGETTable()
End If
If C_T_PROPS Is Nothing Then
C_T_PROPS = New RSZW_PROPERTIESTable()
End If
If E_T_NODES Is Nothing Then
E_T_NODES = New RSZW_TREENODESTable()
End If
If E_T_PARAMS Is Nothing Then
E_T_PARAMS = New RSZW_EPAR_OOBJGETTable()
End If

Try
' Reordered call. C_T_PROPS is a changing table, so its contents go into the call and may come
' back altered.
pFUGR().RZX2_OPEN_OBJECTS_GET(E_SUBRC, C_T_PROPS, E_T_NODES, E_T_PARAMS, I_T_FILTER, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Keeps supplied filter, import and changing tables, but always replaces E_T_NODES and E_T_PARAMS.
''' </summary>
Public Sub RZX2_OPEN_OBJECTS_GET_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_FILTER As RSZW_FILTERTable, ByRef I_T_PARAMS As RSZW_IPAR_OOBJGETTable, ByRef C_T_PROPS As RSZW_PROPERTIESTable, ByRef E_T_NODES As RSZW_TREENODESTable, ByRef E_T_PARAMS As RSZW_EPAR_OOBJGETTable) Implements IRZX2.RZX2_OPEN_OBJECTS_GET_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_FILTER Is Nothing Then
I_T_FILTER = New RSZW_FILTERTable()
End If
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_OOBJGETTable()
End If
If C_T_PROPS Is Nothing Then
C_T_PROPS = New RSZW_PROPERTIESTable()
End If
E_T_NODES = New RSZW_TREENODESTable()
E_T_PARAMS = New RSZW_EPAR_OOBJGETTable()

Try
pFUGR().RZX2_OPEN_OBJECTS_GET(E_SUBRC, C_T_PROPS, E_T_NODES, E_T_PARAMS, I_T_FILTER, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub


''' <summary>
''' Allocates all five tables, including the filter table, so a filter set on an earlier table is
''' not carried over.
''' </summary>
Public Sub RZX2_OPEN_OBJECTS_GET_CreateTables(ByRef I_T_FILTER As RSZW_FILTERTable, ByRef I_T_PARAMS As RSZW_IPAR_OOBJGETTable, ByRef C_T_PROPS As RSZW_PROPERTIESTable, ByRef E_T_NODES As RSZW_TREENODESTable, ByRef E_T_PARAMS As RSZW_EPAR_OOBJGETTable) Implements IRZX2.RZX2_OPEN_OBJECTS_GET_CreateTables
I_T_FILTER = New RSZW_FILTERTable()
I_T_PARAMS = New RSZW_IPAR_OOBJGETTable()
C_T_PROPS = New RSZW_PROPERTIESTable()
E_T_NODES = New RSZW_TREENODESTable()
E_T_PARAMS = New RSZW_EPAR_OOBJGETTable()
End Sub



#Region "new RZX2-Methods"



''' <summary>
''' Only an import table and the return code, so the plain and _CreateET forms behave the same.
''' </summary>
Public Sub RZX2_IVIEW_SAVE(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_URLSETTable) Implements IRZX2.RZX2_IVIEW_SAVE
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_URLSETTable()
End If

Try
' Return code first, import table second. Any failure goes to the shared handler.
pFUGR().RZX2_IVIEW_SAVE(E_SUBRC, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Same body as RZX2_IVIEW_SAVE.
''' </summary>
Public Sub RZX2_IVIEW_SAVE_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_URLSETTable) Implements IRZX2.RZX2_IVIEW_SAVE_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_URLSETTable()
End If

Try
pFUGR().RZX2_IVIEW_SAVE(E_SUBRC, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Single-table helper for the save call.
''' </summary>
Public Sub RZX2_IVIEW_SAVE_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_URLSETTable) Implements IRZX2.RZX2_IVIEW_SAVE_CreateTables
I_T_PARAMS = New RSZW_IPAR_URLSETTable()
End Sub



''' <summary>
''' Same call as NodeManipulation, with upper-case parameter names.
''' </summary>
Public Sub RZX2_NODE_MANIPULATION(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RZX2_IPAR_NODE_PROPERTIESTable, ByRef E_T_PARAMS As RZX2_EPAR_NODE_PROPERTIESTable, ByRef E_T_TREENODES As RSZW_TREENODESTable) Implements IRZX2.RZX2_NODE_MANIPULATION
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RZX2_IPAR_NODE_PROPERTIESTable()
End If
If E_T_PARAMS Is Nothing Then
E_T_PARAMS = New RZX2_EPAR_NODE_PROPERTIESTable()
End If
If E_T_TREENODES Is Nothing Then
E_T_TREENODES = New RSZW_TREENODESTable()
End If

Try
' Forwards both export tables ahead of I_T_PARAMS, matching the call made by NodeManipulation.
pFUGR().RZX2_NODE_MANIPULATION(E_SUBRC, E_T_PARAMS, E_T_TREENODES, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' E_T_PARAMS and E_T_TREENODES are always replaced. The node import table is kept when supplied.
''' </summary>
Public Sub RZX2_NODE_MANIPULATION_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RZX2_IPAR_NODE_PROPERTIESTable, ByRef E_T_PARAMS As RZX2_EPAR_NODE_PROPERTIESTable, ByRef E_T_TREENODES As RSZW_TREENODESTable) Implements IRZX2.RZX2_NODE_MANIPULATION_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RZX2_IPAR_NODE_PROPERTIESTable()
End If
E_T_PARAMS = New RZX2_EPAR_NODE_PROPERTIESTable()
E_T_TREENODES = New RSZW_TREENODESTable()

Try
pFUGR().RZX2_NODE_MANIPULATION(E_SUBRC, E_T_PARAMS, E_T_TREENODES, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Allocates all three node tables without calling the system.
''' </summary>
Public Sub RZX2_NODE_MANIPULATION_CreateTables(ByRef I_T_PARAMS As RZX2_IPAR_NODE_PROPERTIESTable, ByRef E_T_PARAMS As RZX2_EPAR_NODE_PROPERTIESTable, ByRef E_T_TREENODES As RSZW_TREENODESTable) Implements IRZX2.RZX2_NODE_MANIPULATION_CreateTables
I_T_PARAMS = New RZX2_IPAR_NODE_PROPERTIESTable()
E_T_PARAMS = New RZX2_EPAR_NODE_PROPERTIESTable()
E_T_TREENODES = New RSZW_TREENODESTable()
End Sub



''' <summary>
''' Four changing tables carry the item data into the call; only E_T_PARAMS is pure output. Each
''' table is created only when Nothing.
''' </summary>
Public Sub RZX2_ITEM_SET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_ITEMSETTable, ByRef C_T_BLOBDATA As RSZW_BLOBDATATable, ByRef C_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef C_T_ITEM As RSZW_ITEMTable, ByRef C_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_PARAMS As RSZW_EPAR_ITEMSETTable) Implements IRZX2.RZX2_ITEM_SET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_ITEMSETTable()
End If
If C_T_BLOBDATA Is Nothing Then
C_T_BLOBDATA = New RSZW_BLOBDATATable()
End If
If C_T_BLOBINFO Is Nothing Then
C_T_BLOBINFO = New RSZW_BLOBINFOTable()
End If
If C_T_ITEM Is Nothing Then
C_T_ITEM = New RSZW_ITEMTable()
End If
If C_T_ITEMATTR Is Nothing Then
C_T_ITEMATTR = New RSZW_ITEMATTRTable()
End If
If E_T_PARAMS Is Nothing Then
E_T_PARAMS = New RSZW_EPAR_ITEMSETTable()
End If

Try
' The order is subrc, the four changing tables, E_T_PARAMS, and then I_T_PARAMS last. The import
' and export parameter tables have different types, so swapping them would not compile.
pFUGR().RZX2_ITEM_SET(E_SUBRC, C_T_BLOBDATA, C_T_BLOBINFO, C_T_ITEM, C_T_ITEMATTR, E_T_PARAMS, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Only E_T_PARAMS is reset. The changing tables keep the caller's data, because that data is what
''' the call writes.
''' </summary>
Public Sub RZX2_ITEM_SET_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_ITEMSETTable, ByRef C_T_BLOBDATA As RSZW_BLOBDATATable, ByRef C_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef C_T_ITEM As RSZW_ITEMTable, ByRef C_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_PARAMS As RSZW_EPAR_ITEMSETTable) Implements IRZX2.RZX2_ITEM_SET_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_ITEMSETTable()
End If
If C_T_BLOBDATA Is Nothing Then
C_T_BLOBDATA = New RSZW_BLOBDATATable()
End If
If C_T_BLOBINFO Is Nothing Then
C_T_BLOBINFO = New RSZW_BLOBINFOTable()
End If
If C_T_ITEM Is Nothing Then
C_T_ITEM = New RSZW_ITEMTable()
End If
If C_T_ITEMATTR Is Nothing Then
C_T_ITEMATTR = New RSZW_ITEMATTRTable()
End If
E_T_PARAMS = New RSZW_EPAR_ITEMSETTable()

Try
pFUGR().RZX2_ITEM_SET(E_SUBRC, C_T_BLOBDATA, C_T_BLOBINFO, C_T_ITEM, C_T_ITEMATTR, E_T_PARAMS, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Allocates all six tables; any item data the caller placed in the changing tables beforehand is
''' dropped from the caller's variables.
''' </summary>
Public Sub RZX2_ITEM_SET_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_ITEMSETTable, ByRef C_T_BLOBDATA As RSZW_BLOBDATATable, ByRef C_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef C_T_ITEM As RSZW_ITEMTable, ByRef C_T_ITEMATTR As RSZW_ITEMATTRTable, ByRef E_T_PARAMS As RSZW_EPAR_ITEMSETTable) Implements IRZX2.RZX2_ITEM_SET_CreateTables
I_T_PARAMS = New RSZW_IPAR_ITEMSETTable()
C_T_BLOBDATA = New RSZW_BLOBDATATable()
C_T_BLOBINFO = New RSZW_BLOBINFOTable()
C_T_ITEM = New RSZW_ITEMTable()
C_T_ITEMATTR = New RSZW_ITEMATTRTable()
E_T_PARAMS = New RSZW_EPAR_ITEMSETTable()
End Sub



''' <summary>
''' Besides the return code, returns E_MAX_MESSAGE_TYPE as a String and the messages in E_T_MESSAGE.
''' The message table is created only when Nothing.
''' </summary>
Public Sub RZX2_BOBJ_ENQUEUE(ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJENQUEUETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BOBJ_ENQUEUE
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_OBJENQUEUETable()
End If
If E_T_MESSAGE Is Nothing Then
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
End If

Try
' The generated order is E_MAX_MESSAGE_TYPE, E_SUBRC, E_T_MESSAGE, I_T_PARAMS, whereas the wrapper
' puts E_SUBRC first.
pFUGR().RZX2_BOBJ_ENQUEUE(E_MAX_MESSAGE_TYPE, E_SUBRC, E_T_MESSAGE, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' The message table is always new. The import table is kept when supplied.
''' </summary>
Public Sub RZX2_BOBJ_ENQUEUE_CreateET(ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJENQUEUETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BOBJ_ENQUEUE_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_OBJENQUEUETable()
End If
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()

Try
pFUGR().RZX2_BOBJ_ENQUEUE(E_MAX_MESSAGE_TYPE, E_SUBRC, E_T_MESSAGE, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Allocates the import table and the message table for the enqueue call.
''' </summary>
Public Sub RZX2_BOBJ_ENQUEUE_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_OBJENQUEUETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BOBJ_ENQUEUE_CreateTables
I_T_PARAMS = New RSZW_IPAR_OBJENQUEUETable()
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
End Sub



''' <summary>
''' Mirror of RZX2_BOBJ_ENQUEUE, with the dequeue import table type.
''' </summary>
Public Sub RZX2_BOBJ_DEQUEUE(ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJDEQUEUETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BOBJ_DEQUEUE
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_OBJDEQUEUETable()
End If
If E_T_MESSAGE Is Nothing Then
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
End If

Try
' Same order as the enqueue call: message type, return code, messages, import table.
pFUGR().RZX2_BOBJ_DEQUEUE(E_MAX_MESSAGE_TYPE, E_SUBRC, E_T_MESSAGE, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Starts with an empty message list, so only messages from this call come back.
''' </summary>
Public Sub RZX2_BOBJ_DEQUEUE_CreateET(ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_OBJDEQUEUETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BOBJ_DEQUEUE_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_OBJDEQUEUETable()
End If
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()

Try
pFUGR().RZX2_BOBJ_DEQUEUE(E_MAX_MESSAGE_TYPE, E_SUBRC, E_T_MESSAGE, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Allocates the dequeue import table and the message table.
''' </summary>
Public Sub RZX2_BOBJ_DEQUEUE_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_OBJDEQUEUETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BOBJ_DEQUEUE_CreateTables
I_T_PARAMS = New RSZW_IPAR_OBJDEQUEUETable()
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
End Sub



''' <summary>
''' Mixes String, structure and table parameters. I_DATA is not checked; the three structures and
''' three tables are created only when Nothing. C_S_HEAD is a changing structure, so its contents go
''' to the call.
''' </summary>
Public Sub RZX2_BITM_SET(ByRef I_DATA As String, ByRef I_S_PARAMS As RSDT_IPAR_OBJSET, ByRef C_S_HEAD As RSDT_X_BITMHEAD, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_S_PARAMS As RSDT_EPAR_OBJSET, ByRef I_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef I_T_TEXT As RSZW_X_TEMPLATETEXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BITM_SET
'RFC HIDDEN BREAKPOINT  
If I_S_PARAMS Is Nothing Then
I_S_PARAMS = New RSDT_IPAR_OBJSET()
End If
If C_S_HEAD Is Nothing Then
C_S_HEAD = New RSDT_X_BITMHEAD()
End If
If E_S_PARAMS Is Nothing Then
E_S_PARAMS = New RSDT_EPAR_OBJSET()
End If
If I_T_HEADTXT Is Nothing Then
I_T_HEADTXT = New RSDT_X_HEADTXTTable()
End If
If I_T_TEXT Is Nothing Then
I_T_TEXT = New RSZW_X_TEMPLATETEXTTable()
End If
If E_T_MESSAGE Is Nothing Then
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
End If

Try
' The generated order is I_DATA, I_S_PARAMS, E_MAX_MESSAGE_TYPE, E_S_PARAMS, E_SUBRC, C_S_HEAD,
' E_T_MESSAGE, I_T_HEADTXT, I_T_TEXT. I_DATA and E_MAX_MESSAGE_TYPE are both String, so exchanging
' them would compile and would send the message type as data.
pFUGR().RZX2_BITM_SET(I_DATA, I_S_PARAMS, E_MAX_MESSAGE_TYPE, E_S_PARAMS, E_SUBRC, C_S_HEAD, E_T_MESSAGE, I_T_HEADTXT, I_T_TEXT)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Same null guards as RZX2_BITM_SET, except that E_T_MESSAGE is always replaced.
''' </summary>
Public Sub RZX2_BITM_SET_CreateET(ByRef I_DATA As String, ByRef I_S_PARAMS As RSDT_IPAR_OBJSET, ByRef C_S_HEAD As RSDT_X_BITMHEAD, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_S_PARAMS As RSDT_EPAR_OBJSET, ByRef I_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef I_T_TEXT As RSZW_X_TEMPLATETEXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BITM_SET_CreateET
'RFC HIDDEN BREAKPOINT  
If I_S_PARAMS Is Nothing Then
I_S_PARAMS = New RSDT_IPAR_OBJSET()
End If
If C_S_HEAD Is Nothing Then
C_S_HEAD = New RSDT_X_BITMHEAD()
End If
If E_S_PARAMS Is Nothing Then
E_S_PARAMS = New RSDT_EPAR_OBJSET()
End If
If I_T_HEADTXT Is Nothing Then
I_T_HEADTXT = New RSDT_X_HEADTXTTable()
End If
If I_T_TEXT Is Nothing Then
I_T_TEXT = New RSZW_X_TEMPLATETEXTTable()
End If
' Only the message table is reset. The two text tables are inputs and keep what the caller
' supplied.
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()

Try
pFUGR().RZX2_BITM_SET(I_DATA, I_S_PARAMS, E_MAX_MESSAGE_TYPE, E_S_PARAMS, E_SUBRC, C_S_HEAD, E_T_MESSAGE, I_T_HEADTXT, I_T_TEXT)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Covers only the three tables. I_S_PARAMS, C_S_HEAD and E_S_PARAMS are not touched here; the
''' call-making forms create them when Nothing.
''' </summary>
Public Sub RZX2_BITM_SET_CreateTables(ByRef I_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef I_T_TEXT As RSZW_X_TEMPLATETEXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BITM_SET_CreateTables
I_T_HEADTXT = New RSDT_X_HEADTXTTable()
I_T_TEXT = New RSZW_X_TEMPLATETEXTTable()
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
End Sub



''' <summary>
''' Read counterpart of RZX2_BITM_SET. E_DATA and E_MAX_MESSAGE_TYPE are Strings and are not
''' checked, while every structure and table is created only when Nothing.
''' </summary>
Public Sub RZX2_BITM_GET(ByRef I_S_PARAMS As RSDT_IPAR_OBJGET, ByRef E_DATA As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_S_HEAD As RSDT_X_BITMHEAD, ByRef E_S_PARAMS As RSDT_EPAR_OBJGET, ByRef E_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_TEXT As RSZW_X_TEMPLATETEXTTable) Implements IRZX2.RZX2_BITM_GET
'RFC HIDDEN BREAKPOINT  
If I_S_PARAMS Is Nothing Then
I_S_PARAMS = New RSDT_IPAR_OBJGET()
End If
If E_S_HEAD Is Nothing Then
E_S_HEAD = New RSDT_X_BITMHEAD()
End If
If E_S_PARAMS Is Nothing Then
E_S_PARAMS = New RSDT_EPAR_OBJGET()
End If
If E_T_HEADTXT Is Nothing Then
E_T_HEADTXT = New RSDT_X_HEADTXTTable()
End If
If E_T_MESSAGE Is Nothing Then
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
End If
If E_T_TEXT Is Nothing Then
E_T_TEXT = New RSZW_X_TEMPLATETEXTTable()
End If

Try
' I_S_PARAMS comes first, and E_SUBRC sits after the header and parameter structures. E_DATA and
' E_MAX_MESSAGE_TYPE are adjacent Strings, so keeping them in this order matters.
pFUGR().RZX2_BITM_GET(I_S_PARAMS, E_DATA, E_MAX_MESSAGE_TYPE, E_S_HEAD, E_S_PARAMS, E_SUBRC, E_T_HEADTXT, E_T_MESSAGE, E_T_TEXT)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' The header and parameter structures are kept when supplied. The three tables are always new.
''' </summary>
Public Sub RZX2_BITM_GET_CreateET(ByRef I_S_PARAMS As RSDT_IPAR_OBJGET, ByRef E_DATA As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_S_HEAD As RSDT_X_BITMHEAD, ByRef E_S_PARAMS As RSDT_EPAR_OBJGET, ByRef E_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_TEXT As RSZW_X_TEMPLATETEXTTable) Implements IRZX2.RZX2_BITM_GET_CreateET
'RFC HIDDEN BREAKPOINT  
If I_S_PARAMS Is Nothing Then
I_S_PARAMS = New RSDT_IPAR_OBJGET()
End If
If E_S_HEAD Is Nothing Then
E_S_HEAD = New RSDT_X_BITMHEAD()
End If
If E_S_PARAMS Is Nothing Then
E_S_PARAMS = New RSDT_EPAR_OBJGET()
End If
' From this line through 1104, the result tables are reset, so text lines from an earlier read do
' not appear in the new result.
E_T_HEADTXT = New RSDT_X_HEADTXTTable()
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
E_T_TEXT = New RSZW_X_TEMPLATETEXTTable()

Try
pFUGR().RZX2_BITM_GET(I_S_PARAMS, E_DATA, E_MAX_MESSAGE_TYPE, E_S_HEAD, E_S_PARAMS, E_SUBRC, E_T_HEADTXT, E_T_MESSAGE, E_T_TEXT)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Allocates only the three result tables; the structures are left to the call-making forms.
''' </summary>
Public Sub RZX2_BITM_GET_CreateTables(ByRef E_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_TEXT As RSZW_X_TEMPLATETEXTTable) Implements IRZX2.RZX2_BITM_GET_CreateTables
E_T_HEADTXT = New RSDT_X_HEADTXTTable()
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
E_T_TEXT = New RSZW_X_TEMPLATETEXTTable()
End Sub



''' <summary>
''' Same shape as RZX2_BITM_SET, but C_S_HEAD is an RSDT_X_BTMPHEAD. Passing a BITM header here
''' would not compile.
''' </summary>
Public Sub RZX2_BTMP_SET(ByRef I_DATA As String, ByRef I_S_PARAMS As RSDT_IPAR_OBJSET, ByRef C_S_HEAD As RSDT_X_BTMPHEAD, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_S_PARAMS As RSDT_EPAR_OBJSET, ByRef I_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef I_T_TEXT As RSZW_X_TEMPLATETEXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BTMP_SET
'RFC HIDDEN BREAKPOINT  
If I_S_PARAMS Is Nothing Then
I_S_PARAMS = New RSDT_IPAR_OBJSET()
End If
If C_S_HEAD Is Nothing Then
C_S_HEAD = New RSDT_X_BTMPHEAD()
End If
If E_S_PARAMS Is Nothing Then
E_S_PARAMS = New RSDT_EPAR_OBJSET()
End If
If I_T_HEADTXT Is Nothing Then
I_T_HEADTXT = New RSDT_X_HEADTXTTable()
End If
If I_T_TEXT Is Nothing Then
I_T_TEXT = New RSZW_X_TEMPLATETEXTTable()
End If
If E_T_MESSAGE Is Nothing Then
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
End If

Try
' Same positional order as the RZX2_BITM_SET call, with the BTMP header in the sixth position.
pFUGR().RZX2_BTMP_SET(I_DATA, I_S_PARAMS, E_MAX_MESSAGE_TYPE, E_S_PARAMS, E_SUBRC, C_S_HEAD, E_T_MESSAGE, I_T_HEADTXT, I_T_TEXT)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' The message table is always new. All other objects are created only when missing.
''' </summary>
Public Sub RZX2_BTMP_SET_CreateET(ByRef I_DATA As String, ByRef I_S_PARAMS As RSDT_IPAR_OBJSET, ByRef C_S_HEAD As RSDT_X_BTMPHEAD, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_S_PARAMS As RSDT_EPAR_OBJSET, ByRef I_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef I_T_TEXT As RSZW_X_TEMPLATETEXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BTMP_SET_CreateET
'RFC HIDDEN BREAKPOINT  
If I_S_PARAMS Is Nothing Then
I_S_PARAMS = New RSDT_IPAR_OBJSET()
End If
If C_S_HEAD Is Nothing Then
C_S_HEAD = New RSDT_X_BTMPHEAD()
End If
If E_S_PARAMS Is Nothing Then
E_S_PARAMS = New RSDT_EPAR_OBJSET()
End If
If I_T_HEADTXT Is Nothing Then
I_T_HEADTXT = New RSDT_X_HEADTXTTable()
End If
If I_T_TEXT Is Nothing Then
I_T_TEXT = New RSZW_X_TEMPLATETEXTTable()
End If
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()

Try
pFUGR().RZX2_BTMP_SET(I_DATA, I_S_PARAMS, E_MAX_MESSAGE_TYPE, E_S_PARAMS, E_SUBRC, C_S_HEAD, E_T_MESSAGE, I_T_HEADTXT, I_T_TEXT)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Allocates the two input text tables and the message table.
''' </summary>
Public Sub RZX2_BTMP_SET_CreateTables(ByRef I_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef I_T_TEXT As RSZW_X_TEMPLATETEXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_BTMP_SET_CreateTables
I_T_HEADTXT = New RSDT_X_HEADTXTTable()
I_T_TEXT = New RSZW_X_TEMPLATETEXTTable()
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
End Sub



''' <summary>
''' Read counterpart of RZX2_BTMP_SET, returning an RSDT_X_BTMPHEAD in E_S_HEAD.
''' </summary>
Public Sub RZX2_BTMP_GET(ByRef I_S_PARAMS As RSDT_IPAR_OBJGET, ByRef E_DATA As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_S_HEAD As RSDT_X_BTMPHEAD, ByRef E_S_PARAMS As RSDT_EPAR_OBJGET, ByRef E_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_TEXT As RSZW_X_TEMPLATETEXTTable) Implements IRZX2.RZX2_BTMP_GET
'RFC HIDDEN BREAKPOINT  
If I_S_PARAMS Is Nothing Then
I_S_PARAMS = New RSDT_IPAR_OBJGET()
End If
If E_S_HEAD Is Nothing Then
E_S_HEAD = New RSDT_X_BTMPHEAD()
End If
If E_S_PARAMS Is Nothing Then
E_S_PARAMS = New RSDT_EPAR_OBJGET()
End If
If E_T_HEADTXT Is Nothing Then
E_T_HEADTXT = New RSDT_X_HEADTXTTable()
End If
If E_T_MESSAGE Is Nothing Then
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
End If
If E_T_TEXT Is Nothing Then
E_T_TEXT = New RSZW_X_TEMPLATETEXTTable()
End If

Try
' Same order as the RZX2_BITM_GET call.
pFUGR().RZX2_BTMP_GET(I_S_PARAMS, E_DATA, E_MAX_MESSAGE_TYPE, E_S_HEAD, E_S_PARAMS, E_SUBRC, E_T_HEADTXT, E_T_MESSAGE, E_T_TEXT)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Keeps supplied structures and always replaces the three result tables.
''' </summary>
Public Sub RZX2_BTMP_GET_CreateET(ByRef I_S_PARAMS As RSDT_IPAR_OBJGET, ByRef E_DATA As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_S_HEAD As RSDT_X_BTMPHEAD, ByRef E_S_PARAMS As RSDT_EPAR_OBJGET, ByRef E_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_TEXT As RSZW_X_TEMPLATETEXTTable) Implements IRZX2.RZX2_BTMP_GET_CreateET
'RFC HIDDEN BREAKPOINT  
If I_S_PARAMS Is Nothing Then
I_S_PARAMS = New RSDT_IPAR_OBJGET()
End If
If E_S_HEAD Is Nothing Then
E_S_HEAD = New RSDT_X_BTMPHEAD()
End If
If E_S_PARAMS Is Nothing Then
E_S_PARAMS = New RSDT_EPAR_OBJGET()
End If
E_T_HEADTXT = New RSDT_X_HEADTXTTable()
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
E_T_TEXT = New RSZW_X_TEMPLATETEXTTable()

Try
pFUGR().RZX2_BTMP_GET(I_S_PARAMS, E_DATA, E_MAX_MESSAGE_TYPE, E_S_HEAD, E_S_PARAMS, E_SUBRC, E_T_HEADTXT, E_T_MESSAGE, E_T_TEXT)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Allocates the three result tables only.
''' </summary>
Public Sub RZX2_BTMP_GET_CreateTables(ByRef E_T_HEADTXT As RSDT_X_HEADTXTTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_TEXT As RSZW_X_TEMPLATETEXTTable) Implements IRZX2.RZX2_BTMP_GET_CreateTables
E_T_HEADTXT = New RSDT_X_HEADTXTTable()
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
E_T_TEXT = New RSZW_X_TEMPLATETEXTTable()
End Sub



''' <summary>
''' I_TEMPLATE is a String passed unchecked. The BLOB and template tables are changing tables
''' created only when Nothing, so their contents go to the call.
''' </summary>
Public Sub RZX2_TEMPLATE_SET(ByRef I_TEMPLATE As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_TMPLSETTable, ByRef C_T_BLOBDATA As RSZW_BLOBDATATable, ByRef C_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef C_T_TEMPLATE As RSZW_TEMPLATETable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLSETTable) Implements IRZX2.RZX2_TEMPLATE_SET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_TMPLSETTable()
End If
If C_T_BLOBDATA Is Nothing Then
C_T_BLOBDATA = New RSZW_BLOBDATATable()
End If
If C_T_BLOBINFO Is Nothing Then
C_T_BLOBINFO = New RSZW_BLOBINFOTable()
End If
If C_T_TEMPLATE Is Nothing Then
C_T_TEMPLATE = New RSZW_TEMPLATETable()
End If
If E_T_PARAMS Is Nothing Then
E_T_PARAMS = New RSZW_EPAR_TMPLSETTable()
End If

Try
' I_TEMPLATE precedes E_SUBRC in the generated order, and I_T_PARAMS again comes last.
pFUGR().RZX2_TEMPLATE_SET(I_TEMPLATE, E_SUBRC, C_T_BLOBDATA, C_T_BLOBINFO, C_T_TEMPLATE, E_T_PARAMS, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Only E_T_PARAMS is reset; the changing tables keep the caller's template data.
''' </summary>
Public Sub RZX2_TEMPLATE_SET_CreateET(ByRef I_TEMPLATE As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSZW_IPAR_TMPLSETTable, ByRef C_T_BLOBDATA As RSZW_BLOBDATATable, ByRef C_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef C_T_TEMPLATE As RSZW_TEMPLATETable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLSETTable) Implements IRZX2.RZX2_TEMPLATE_SET_CreateET
'RFC HIDDEN BREAKPOINT  
If I_T_PARAMS Is Nothing Then
I_T_PARAMS = New RSZW_IPAR_TMPLSETTable()
End If
If C_T_BLOBDATA Is Nothing Then
C_T_BLOBDATA = New RSZW_BLOBDATATable()
End If
If C_T_BLOBINFO Is Nothing Then
C_T_BLOBINFO = New RSZW_BLOBINFOTable()
End If
If C_T_TEMPLATE Is Nothing Then
C_T_TEMPLATE = New RSZW_TEMPLATETable()
End If
E_T_PARAMS = New RSZW_EPAR_TMPLSETTable()

Try
pFUGR().RZX2_TEMPLATE_SET(I_TEMPLATE, E_SUBRC, C_T_BLOBDATA, C_T_BLOBINFO, C_T_TEMPLATE, E_T_PARAMS, I_T_PARAMS)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Allocates all five template tables.
''' </summary>
Public Sub RZX2_TEMPLATE_SET_CreateTables(ByRef I_T_PARAMS As RSZW_IPAR_TMPLSETTable, ByRef C_T_BLOBDATA As RSZW_BLOBDATATable, ByRef C_T_BLOBINFO As RSZW_BLOBINFOTable, ByRef C_T_TEMPLATE As RSZW_TEMPLATETable, ByRef E_T_PARAMS As RSZW_EPAR_TMPLSETTable) Implements IRZX2.RZX2_TEMPLATE_SET_CreateTables
I_T_PARAMS = New RSZW_IPAR_TMPLSETTable()
C_T_BLOBDATA = New RSZW_BLOBDATATable()
C_T_BLOBINFO = New RSZW_BLOBINFOTable()
C_T_TEMPLATE = New RSZW_TEMPLATETable()
E_T_PARAMS = New RSZW_EPAR_TMPLSETTable()
End Sub



''' <summary>
''' Returns nine separate String results plus a message type, a return code and messages. Only
''' E_T_MESSAGE is guarded, because the Strings need no allocation.
''' </summary>
Public Sub RZX2_MIG3X70_DATA_GET(ByRef E_DATA1 As String, ByRef E_DATA2 As String, ByRef E_DATA3 As String, ByRef E_DATA4 As String, ByRef E_DATA5 As String, ByRef E_DATA6 As String, ByRef E_DATA7 As String, ByRef E_DATA8 As String, ByRef E_DATA9 As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_MIG3X70_DATA_GET
'RFC HIDDEN BREAKPOINT  
If E_T_MESSAGE Is Nothing Then
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
End If

Try
' The nine Strings are passed in numeric order. All share a type, so any reordering would compile
' and shift every result by position.
pFUGR().RZX2_MIG3X70_DATA_GET(E_DATA1, E_DATA2, E_DATA3, E_DATA4, E_DATA5, E_DATA6, E_DATA7, E_DATA8, E_DATA9, E_MAX_MESSAGE_TYPE, E_SUBRC, E_T_MESSAGE)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' Differs from the plain form only in always replacing E_T_MESSAGE.
''' </summary>
Public Sub RZX2_MIG3X70_DATA_GET_CreateET(ByRef E_DATA1 As String, ByRef E_DATA2 As String, ByRef E_DATA3 As String, ByRef E_DATA4 As String, ByRef E_DATA5 As String, ByRef E_DATA6 As String, ByRef E_DATA7 As String, ByRef E_DATA8 As String, ByRef E_DATA9 As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_MIG3X70_DATA_GET_CreateET
'RFC HIDDEN BREAKPOINT  
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()

Try
pFUGR().RZX2_MIG3X70_DATA_GET(E_DATA1, E_DATA2, E_DATA3, E_DATA4, E_DATA5, E_DATA6, E_DATA7, E_DATA8, E_DATA9, E_MAX_MESSAGE_TYPE, E_SUBRC, E_T_MESSAGE)
Catch e As Exception
BExRfcErrorHandling.ThrowBExRfcException(e)
End Try

End Sub



''' <summary>
''' The message table is the only table of this function, so it is all this helper allocates.
''' </summary>
Public Sub RZX2_MIG3X70_DATA_GET_CreateTables(ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRZX2.RZX2_MIG3X70_DATA_GET_CreateTables
E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
End Sub

#End Region


#End Region



End Class
