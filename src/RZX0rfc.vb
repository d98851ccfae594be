''' <summary>
''' Wraps a set of remote function calls behind the IRZX0 interface. Each public method adapts its
''' .NET arguments, forwards them to one method of a single RZX0.BExGeneratedRZX0 instance held by
''' the object, and converts some results back. SAPConnection must be set before any call, because
''' its setter is what hands the connection's NCoDestination to that generated instance. Most
''' wrappers follow the same steps: replace Nothing tables with empty ones, turn Boolean inputs into
''' "X" or " " strings, make the call inside a Try whose exceptions go to
''' BExRfcErrorHandling.ThrowBExRfcException, then turn returned "X" strings into Booleans. Query
''' and component tables travel between caller and call in Hashtables keyed by IRZX0.QueryTableName
''' values.
''' </summary>
Public Class RZX0rfc
  Implements IRZX0

#Region " Definitions "
  ''' <summary>
  ''' One generated-call instance per RZX0rfc object. It is created together with the object and
  ''' never replaced, and every remote call in this class reaches it through pFUGR. Its destination
  ''' changes only when SAPConnection is set.
  ''' </summary>
  Private Shadows mFUGR As New RZX0.BExGeneratedRZX0
  ''' <summary>
  ''' Connection last given to SAPConnection. It is kept only so the getter can return it and so the
  ''' setter can read its NCoDestination.
  ''' </summary>
  Private mConnection As BExSAPConnection
  ''' <summary>
  ''' Single accessor for mFUGR used by every call wrapper below, so there is one place where the
  ''' generated instance is obtained.
  ''' </summary>
  Private Shadows Function pFUGR() As RZX0.BExGeneratedRZX0
    Return mFUGR
  End Function
#End Region

#Region "Properties"
  ''' --------------------------------------------------------------------------------------------
  '''  <summary>
  '''  SAP connection to be used
  '''  </summary>
  '''  <value>NCo connection</value>
  ''' --------------------------------------------------------------------------------------------
  Public Property SAPConnection() As BExSAPConnection Implements IRZX0.SAPConnection
    Get
      Return mConnection
    End Get
    Set(ByVal value As BExSAPConnection)
      ' The field is stored first because the Else branch reads the destination back from it.
      mConnection = value
      ' Clearing the connection also clears the generated instance's destination, so it no longer
      ' holds the previous connection's destination.
      If value Is Nothing Then
        Me.mFUGR.NCoDestination = Nothing
      Else
        ' Only the NCoDestination is handed on. mConnection is private and the generated instance
        ' never sees it, so switching systems requires setting this property again.
        Me.mFUGR.NCoDestination = Me.mConnection.NCoDestination
      End If
    End Set
  End Property
#End Region

#Region "Public Methods"
  ''' <summary>
  ''' Shared, so it needs neither an instance nor a connection. It constructs an
  ''' RZX0.RSZ_X_CTG_IPARAMSTable and calls its Clear method, touching no field of this class.
  ''' </summary>
  Public Shared Sub Prepare()
    Dim pRfcBw As RZX0.RSZ_X_CTG_IPARAMSTable
    pRfcBw = New RZX0.RSZ_X_CTG_IPARAMSTable
    pRfcBw.Clear()
  End Sub
  ''' <summary>
  ''' Interface entry point for the shared Prepare. It uses none of this instance's state, so it can
  ''' be called before SAPConnection is set.
  ''' </summary>
  Public Sub InitPrepare() Implements IRZX0.InitPrepare
    RZX0rfc.Prepare()
  End Sub

  ''' <summary>
  ''' Reads information about the provider named by iInfoCubeName. Three string flags from the call
  ''' become eCalculatedExist, eRestrictedExist and eTemplatesExist, and the caller's ByRef tables
  ''' receive the detail rows.
  ''' </summary>
  Public Sub rszxInfoObjectsGet(ByVal iInfoCubeName As String, ByRef eTextLong As String, ByRef eCalculatedExist As Boolean, ByRef eRestrictedExist As Boolean, ByRef eTemplatesExist As Boolean, ByRef esInfoProvCapabilities As RZX0.RSZ_X_INFOPROV_CAPABILITIES, ByRef etCobPro As RZX0.RSZ_X_COBPROTable, ByRef etIObjCmp As RZX0.RSZ_X_IOBJ_CMPTable, ByRef etDimeT As RZX0.RSZ_X_DIMETTable, ByRef etIObjHier As RZX0.RSZ_X_IOBJ_HIETable, ByRef eSubrc As Integer) Implements IRZX0.rszxInfoObjectsGet
    ' String holders for the call's flag outputs; they are converted to Booleans only after the
    ' call returns.
    Dim pCalculatedExist As String
    Dim pRestrictedExist As String
    Dim pTemplatesExist As String

    ' Each Nothing output table is replaced with an empty one. Because these parameters are ByRef,
    ' the caller receives the new instance too, and the call is never given Nothing for a table.
    If esInfoProvCapabilities Is Nothing Then esInfoProvCapabilities = New RZX0.RSZ_X_INFOPROV_CAPABILITIES
    If etCobPro Is Nothing Then etCobPro = New RZX0.RSZ_X_COBPROTable
    If etIObjCmp Is Nothing Then etIObjCmp = New RZX0.RSZ_X_IOBJ_CMPTable
    If etDimeT Is Nothing Then etDimeT = New RZX0.RSZ_X_DIMETTable
    If etIObjHier Is Nothing Then etIObjHier = New RZX0.RSZ_X_IOBJ_HIETable

    Try
      ' The fixed "A" and "" arguments are the same on every call from here. The arguments follow
      ' the generated method's signature rather than this method's: for example, eSubrc comes
      ' before pTemplatesExist, and etDimeT comes before etIObjCmp.
      Me.pFUGR.RSZ_X_INFO_OBJECTS_GET(iInfoCubeName, "A", pCalculatedExist, pRestrictedExist, esInfoProvCapabilities, eSubrc, pTemplatesExist, eTextLong, "", etCobPro, etDimeT, etIObjCmp, etIObjHier)
    Catch ex As Exception
      ' Any exception raised by the call is caught here and passed to
      ' BExRfcErrorHandling.ThrowBExRfcException. The same pattern wraps every remote call in this
      ' class.
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try

    ' Trim before comparing makes a padded "X " count as True. " " or "" trims to "" and gives
    ' False, and so does anything other than "X".
    eCalculatedExist = pCalculatedExist.Trim = "X"
    eRestrictedExist = pRestrictedExist.Trim = "X"
    eTemplatesExist = pTemplatesExist.Trim = "X"
  End Sub
  ''' <summary>
  ''' Passes the check inputs straight through, with eSubrc as the only result. The generated method
  ''' takes them in a different order, activity first and info cube last, so any change here must
  ''' follow that signature.
  ''' </summary>
  Public Sub rszxComponentAuthtyCheck(ByVal iInfoCube As String, ByVal iCompId As String, ByVal iCompUid As String, ByVal iGenUniId As String, ByVal iCompType As String, ByVal iActvt As String, ByRef eSubrc As Integer) Implements IRZX0.rszxComponentAuthtyCheck
    Try
      Me.pFUGR.RSZ_X_COMPONENT_AUTHTY_CHECK(iActvt, iCompId, iCompType, iCompUid, iGenUniId, iInfoCube, eSubrc)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Forwards the three component identifiers and iMode unchanged and adds the fixed "A" before
  ''' eSubrc. Nothing is converted and no table is involved.
  ''' </summary>
  Public Sub rszxComponentDequeue(ByVal iCompId As String, ByVal iCompUid As String, ByVal iGenUniId As String, ByVal iMode As String, ByRef eSubrc As Integer) Implements IRZX0.rszxComponentDequeue
    Try
      Me.pFUGR.RSZ_X_COMPONENT_DEQUEUE(iCompId, iCompUid, iGenUniId, iMode, "A", eSubrc)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Takes the same identifiers and mode as rszxComponentDequeue plus two outputs: a cancel flag
  ''' and a task table. The table is replaced with an empty one when the caller passes Nothing.
  ''' </summary>
  Public Sub rszxComponentEnqueue(ByVal iCompId As String, ByVal iCompUid As String, ByVal iGenUniId As String, ByVal iMode As String, ByRef eCanceled As Boolean, ByRef etEltTask As RZX0.RSZ_X_ELTTASKTable, ByRef eSubrc As Integer) Implements IRZX0.rszxComponentEnqueue
    Dim pCanceled As String
    If etEltTask Is Nothing Then etEltTask = New RZX0.RSZ_X_ELTTASKTable
    Try
      ' The empty string between iCompUid and iGenUniId, and the " " and "A" after iMode, are
      ' fixed inputs that callers cannot set.
      Me.pFUGR.RSZ_X_COMPONENT_ENQUEUE(iCompId, iCompUid, "", iGenUniId, iMode, " ", "A", pCanceled, eSubrc, etEltTask)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
    ' pCanceled is read only after the Try. An "X", padded or not, sets eCanceled; any other value
    ' clears it.
    eCanceled = pCanceled.Trim = "X"
  End Sub
  ''' <summary>
  ''' Table-in, table-out call: parameters go in through itParams and results come back in etParams.
  ''' Both are ByRef, so a Nothing argument is replaced for the caller as well.
  ''' </summary>
  Public Sub rszxBDNLaunch(ByRef itParams As RZX0.RSZX_IPAR_BDN_LAUNCHTable, ByRef etParams As RZX0.RSZX_EPAR_BDN_LAUNCHTable, ByRef eSubRc As Integer) Implements IRZX0.rszxBDNLaunch
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_BDN_LAUNCHTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_BDN_LAUNCHTable

    Try
      ' The generated method takes the return code first, then the output table, then the input
      ' table.
      Me.pFUGR.RSZ_X_BDN_LAUNCH(eSubRc, etParams, itParams)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Asks for where-used information about iEltUid. Only etWhereUsedInfo and the return code reach
  ''' the caller.
  ''' </summary>
  Public Sub rszxWhereUsedListGet(ByVal iEltUid As String, ByVal iIsQuery As Boolean, ByRef etWhereUsedInfo As RZX0.RSZ_X_WHERE_USED_INFOTable, ByRef eSubRc As Integer) Implements IRZX0.rszxWhereUsedListGet
    ' IIf returns Object, and the assignment relies on implicit conversion to String. For example,
    ' iIsQuery = False gives " ".
    Dim pIsQuery As String = IIf(iIsQuery, "X", " ")

    ' The call requires these two tables, but their contents are not returned; they live only for
    ' the duration of this method.
    Dim ptStructure As New RZX0.RSZ_X_TREESTRUCTURETable
    Dim ptTreeContent As New RZX0.RSZ_X_TREECONTENTTable

    If etWhereUsedInfo Is Nothing Then etWhereUsedInfo = New RZX0.RSZ_X_WHERE_USED_INFOTable

    Try
      ' The second argument is fixed at "X" and the fourth at "A" for every call from here.
      Me.pFUGR.RSZ_X_WHERE_USED_LIST_GET(iEltUid, "X", pIsQuery, "A", eSubRc, ptStructure, etWhereUsedInfo, ptTreeContent)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try

    ' Dropping the local references only releases the unused result tables and has no effect on
    ' what the caller receives.
    ptStructure = Nothing
    ptTreeContent = Nothing
  End Sub
  ''' <summary>
  ''' Single-name form: it looks up iInfoObjectName and returns its long text and the two detail
  ''' tables. An empty RSZX_INFO_OBJECTTable fills the list argument and is discarded afterwards.
  ''' </summary>
  Public Sub rszxSingleInfoObjectGet(ByVal iInfoObjectName As String, ByRef eTextLong As String, ByRef etCobPro As RZX0.RSZ_X_COBPROTable, ByRef etIObjCmp As RZX0.RSZ_X_IOBJ_CMPTable, ByRef eSubRc As Integer) Implements IRZX0.rszxSingleInfoObjectGet
    Dim tInfoObjects As New RZX0.RSZX_INFO_OBJECTTable
    If etCobPro Is Nothing Then etCobPro = New RZX0.RSZ_X_COBPROTable
    If etIObjCmp Is Nothing Then etIObjCmp = New RZX0.RSZ_X_IOBJ_CMPTable

    Try
      Me.pFUGR.RSZ_X_SINGLE_INFO_OBJECT_GET(iInfoObjectName, "A", eSubRc, eTextLong, etCobPro, etIObjCmp, tInfoObjects)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try

    tInfoObjects = Nothing
  End Sub
  ''' <summary>
  ''' List form: the names come in itInfoObjectNames. The single-name argument and the long-text
  ''' output are both given as literal empty strings, so this overload returns no long text.
  ''' </summary>
  Public Sub rszxSingleInfoObjectGet(ByVal itInfoObjectNames As RZX0.RSZX_INFO_OBJECTTable, ByRef etCobPro As RZX0.RSZ_X_COBPROTable, ByRef etIObjCmp As RZX0.RSZ_X_IOBJ_CMPTable, ByRef eSubRc As Integer) Implements IRZX0.rszxSingleInfoObjectGet
    ' itInfoObjectNames is ByVal, so its empty replacement stays local and the caller's variable
    ' is unchanged.
    If itInfoObjectNames Is Nothing Then itInfoObjectNames = New RZX0.RSZX_INFO_OBJECTTable
    If etCobPro Is Nothing Then etCobPro = New RZX0.RSZ_X_COBPROTable
    If etIObjCmp Is Nothing Then etIObjCmp = New RZX0.RSZ_X_IOBJ_CMPTable

    Try
      Me.pFUGR.RSZ_X_SINGLE_INFO_OBJECT_GET("", "A", eSubRc, "", etCobPro, etIObjCmp, itInfoObjectNames)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Coordinate lookup driven by itParams. itParams is ByVal, so its Nothing replacement is local,
  ''' whereas the three ByRef outputs are replaced for the caller as well.
  ''' </summary>
  Public Sub rszxGeoCoordsGet(ByVal itParams As RZX0.RSZX_IPAR_GEO_COORD_GETTable, ByRef etParams As RZX0.RSZX_EPAR_GEO_COORD_GETTable, ByRef etGeoCoord As RZX0.RSZX_GEO_COORDTable, ByRef eSubrc As Integer) Implements IRZX0.rszxGeoCoordsGet
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_GEO_COORD_GETTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_GEO_COORD_GETTable
    If etGeoCoord Is Nothing Then etGeoCoord = New RZX0.RSZX_GEO_COORDTable
    Try
      Me.pFUGR.RSZ_X_GEO_COORDS_GET(eSubrc, etGeoCoord, etParams, itParams)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Same shape as rszxGeoCoordsGet: one ByVal input table and three ByRef output tables, plus the
  ''' return code, which the generated method takes first.
  ''' </summary>
  Public Sub rszxInfo4SelectorGet(ByVal itParams As RZX0.RSZX_IPAR_I4SEL_GETTable, ByRef etParams As RZX0.RSZX_EPAR_I4SEL_GETTable, ByRef etAttributes As RZX0.RSZX_ATTRIBUTETable, ByRef etHierarchies As RZX0.RSZX_HIERARCHYTable, ByRef eSubrc As Integer) Implements IRZX0.rszxInfo4SelectorGet
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_I4SEL_GETTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_I4SEL_GETTable
    If etAttributes Is Nothing Then etAttributes = New RZX0.RSZX_ATTRIBUTETable
    If etHierarchies Is Nothing Then etHierarchies = New RZX0.RSZX_HIERARCHYTable
    Try
      Me.pFUGR.RSZ_X_INFO4SELECTOR_GET(eSubrc, etAttributes, etHierarchies, etParams, itParams)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Checks a query supplied as a Hashtable of typed tables. It reads thirteen keys, all of which
  ''' rszxComponentGet also fills. iExecutable becomes "X" or " ".
  ''' </summary>
  Public Sub rszxQueryCheck(ByVal iCompUID As String, ByVal iExecutable As Boolean, ByVal iTables As System.Collections.Hashtable, ByRef eSubRc As Integer) Implements IRZX0.rszxQueryCheck
    Dim pExecutable As String = IIf(iExecutable, "X", " ")
    ' A missing key yields Nothing from the Hashtable indexer, and that Nothing is passed on
    ' because this method substitutes no empty tables. A value of a different table type fails the
    ' implicit cast before the call is made.
    Dim pCalc As RZX0.RSZ_X_CALCTable = iTables(IRZX0.QueryTableName.RszCalc)
    Dim pCell As RZX0.RSZ_X_CELTable = iTables(IRZX0.QueryTableName.RszCell)
    Dim pCompDir As RZX0.RSZ_X_COMPDIRTable = iTables(IRZX0.QueryTableName.RszCompDir)
    Dim pCompIc As RZX0.RSZ_X_COMPICTable = iTables(IRZX0.QueryTableName.RszCompIc)
    Dim pEltAttr As RZX0.RSZ_X_ELTATTRTable = iTables(IRZX0.QueryTableName.RszEltAttr)
    Dim pEltDir As RZX0.RSZ_X_ELTDIRTable = iTables(IRZX0.QueryTableName.RszEltDir)
    Dim pEltPrio As RZX0.RSZ_X_ELTPRIOTable = iTables(IRZX0.QueryTableName.RszEltPrio)
    Dim pEltProp As RZX0.RSZ_X_ELTPROPTable = iTables(IRZX0.QueryTableName.RszEltProp)
    Dim pEltXRef As RZX0.RSZ_X_ELTXREFTable = iTables(IRZX0.QueryTableName.RszEltXRef)
    Dim pRange As RZX0.RSZ_X_RANGETable = iTables(IRZX0.QueryTableName.RszRange)
    Dim pSelect As RZX0.RSZ_X_SELECTTable = iTables(IRZX0.QueryTableName.RszSelect)
    Dim pVar As RZX0.RSZ_X_VARTable = iTables(IRZX0.QueryTableName.RszVar)
    Dim pEltPrio2 As RZX0.RSZ_X_ELTPRIO_2Table = iTables(IRZX0.QueryTableName.RszEltPrio_2)
    Try
      ' pEltPrio2 goes between pEltPrio and pEltProp, matching the generated signature rather than
      ' the lookup order above.
      Me.pFUGR.RSZ_X_QUERY_CHECK(iCompUID, pExecutable, "A", eSubRc, pCalc, pCell, pCompDir, pCompIc, pEltAttr, pEltDir, pEltPrio, pEltPrio2, pEltProp, pEltXRef, pRange, pSelect, pVar)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Loads a query identified by iCompId, iCompUid and iGenUniId into eight ByRef tables and
  ''' returns its uid in eCompUid. iCheckMode defaults to False, which is sent as " ".
  ''' </summary>
  Public Sub rszxQueryGet(ByVal iCompId As String, ByVal iCompUid As String, ByVal iGenUniId As String, ByRef eCompUid As String, ByRef eSubRc As Integer, ByRef etDim As RZX0.RRX_X_DIMTable, ByRef etMem As RZX0.RRX_X_MEMTable, ByRef etAtr As RZX0.RRX_ATRTable, ByRef etCel As RZX0.RRX_CELTable, ByRef etCon As RZX0.RRX_CONTable, ByRef etFac As RZX0.RRX_X_FACTable, ByRef etMap As RZX0.RSZX_MAPTable, ByRef etProperties As RZX0.RRX_PROPERTIESTable, Optional ByVal iCheckMode As Boolean = False) Implements IRZX0.rszxQueryGet
    ' ToString turns the IIf result into a String explicitly; True becomes "X".
    Dim pCheckFlag As String = IIf(iCheckMode, "X", " ").ToString
    If etDim Is Nothing Then etDim = New RZX0.RRX_X_DIMTable
    If etMem Is Nothing Then etMem = New RZX0.RRX_X_MEMTable
    If etAtr Is Nothing Then etAtr = New RZX0.RRX_ATRTable
    If etCel Is Nothing Then etCel = New RZX0.RRX_CELTable
    If etCon Is Nothing Then etCon = New RZX0.RRX_CONTable
    If etFac Is Nothing Then etFac = New RZX0.RRX_X_FACTable
    If etMap Is Nothing Then etMap = New RZX0.RSZX_MAPTable
    If etProperties Is Nothing Then etProperties = New RZX0.RRX_PROPERTIESTable

    Try
      ' pCheckFlag leads the argument list. The tables follow in alphabetical order of their
      ' generated names (Atr, Cel, Con, Dim, Fac, Map, Mem, Properties), not in the order of this
      ' method's parameters.
      Me.pFUGR.RSZ_X_QUERY_GET(pCheckFlag, iCompId, iCompUid, iGenUniId, "A", " ", eCompUid, eSubRc, etAtr, etCel, etCon, etDim, etFac, etMap, etMem, etProperties)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Sends the component tables held in iTables, keyed like rszxQueryCheck plus RszUidServer. The
  ''' generated unique id comes back in eGenUniId and a message flag in eForceMessageRead.
  ''' </summary>
  Public Sub rszxComponentSetNew(ByVal iCompUid As String, ByVal iCopyMode As String, ByVal iLanguage As String, ByVal iRole As String, ByVal iNode As String, ByVal iTables As System.Collections.Hashtable, ByRef eForceMessageRead As Boolean, ByRef eGenUniId As String, ByRef eSubrc As Integer) Implements IRZX0.rszxComponentSetNew
    Dim pForceMessageRead As String
    Dim pCalc As RZX0.RSZ_X_CALCTable = iTables(IRZX0.QueryTableName.RszCalc)
    Dim pCell As RZX0.RSZ_X_CELTable = iTables(IRZX0.QueryTableName.RszCell)
    Dim pCompDir As RZX0.RSZ_X_COMPDIRTable = iTables(IRZX0.QueryTableName.RszCompDir)
    Dim pCompIc As RZX0.RSZ_X_COMPICTable = iTables(IRZX0.QueryTableName.RszCompIc)
    Dim pEltAttr As RZX0.RSZ_X_ELTATTRTable = iTables(IRZX0.QueryTableName.RszEltAttr)
    Dim pEltDir As RZX0.RSZ_X_ELTDIRTable = iTables(IRZX0.QueryTableName.RszEltDir)
    Dim pEltPrio As RZX0.RSZ_X_ELTPRIOTable = iTables(IRZX0.QueryTableName.RszEltPrio)
    Dim pEltProp As RZX0.RSZ_X_ELTPROPTable = iTables(IRZX0.QueryTableName.RszEltProp)
    ' The text table is not taken from iTables. A fresh empty RSZELTTXTTable is always sent, and
    ' it is discarded after the call.
    Dim pEltTxt As RZX0.RSZELTTXTTable
    Dim pEltXRef As RZX0.RSZ_X_ELTXREFTable = iTables(IRZX0.QueryTableName.RszEltXRef)
    Dim pRange As RZX0.RSZ_X_RANGETable = iTables(IRZX0.QueryTableName.RszRange)
    Dim pSelect As RZX0.RSZ_X_SELECTTable = iTables(IRZX0.QueryTableName.RszSelect)
    Dim pVar As RZX0.RSZ_X_VARTable = iTables(IRZX0.QueryTableName.RszVar)
    Dim pUid As RZX0.RSZ_X_UID_SERVERTable = iTables(IRZX0.QueryTableName.RszUidServer)
    Dim pEltPrio2 As RZX0.RSZ_X_ELTPRIO_2Table = iTables(IRZX0.QueryTableName.RszEltPrio_2)

    pEltTxt = New RZX0.RSZELTTXTTable

    Try
      ' Fixed arguments: " " after iLanguage, "A" after iNode, and "700" before iRole. They are
      ' the same on every call from here.
      Me.pFUGR.RSZ_X_COMPONENT_SET_NEW(iCompUid, iCopyMode, iLanguage, " ", iNode, "A", "700", iRole, pForceMessageRead, eGenUniId, eSubrc, pCalc, pCell, pCompDir, pCompIc, pEltAttr, pEltDir, pEltPrio, pEltPrio2, pEltProp, pEltTxt, pEltXRef, pRange, pSelect, pUid, pVar)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try

    ' Unlike the other flag conversions, this one compares without Trim, so only an exact "X"
    ' gives True; "X " gives False.
    eForceMessageRead = (pForceMessageRead = "X")

    pEltTxt = Nothing
  End Sub
  ''' <summary>
  ''' Reads a component into sixteen fresh tables and hands them to the caller in eTables, keyed the
  ''' same way that rszxComponentSetNew and rszxQueryCheck read their iTables. iQDVersion defaults
  ''' to an empty string.
  ''' </summary>
  Public Sub rszxComponentGet(ByVal iCompId As String, ByVal iCompUid As String, ByVal iGenUniId As String, ByVal iWithTemplates As Boolean, ByVal iTemplateType As String, ByVal iByInfoCube As String, ByVal iVariableInfoObject As String, ByVal iVariableTypes As String, ByRef eCompUid As String, ByRef eBackupExists As Boolean, ByRef eTables As System.Collections.Hashtable, ByRef eSubrc As Integer, Optional ByVal iQDVersion As String = "") Implements IRZX0.rszxComponentGet
    Dim pWithTemplates As String

    ' Every table is created empty here, so the call always receives instances and no entry in
    ' eTables is Nothing.
    Dim pCalc As New RZX0.RSZ_X_CALCTable
    Dim pCell As New RZX0.RSZ_X_CELTable
    Dim pCompDir As New RZX0.RSZ_X_COMPDIRTable
    Dim pCompIc As New RZX0.RSZ_X_COMPICTable
    Dim pEltAttr As New RZX0.RSZ_X_ELTATTRTable
    Dim pEltDir As New RZX0.RSZ_X_ELTDIRTable
    Dim pEltTxtUI As New RZX0.RSZ_X_ELTTXT_UITable
    Dim pEltPrio As New RZX0.RSZ_X_ELTPRIOTable
    Dim pEltProp As New RZX0.RSZ_X_ELTPROPTable
    Dim pEltXRef As New RZX0.RSZ_X_ELTXREFTable
    Dim pRange As New RZX0.RSZ_X_RANGETable
    Dim pSelect As New RZX0.RSZ_X_SELECTTable
    Dim pVar As New RZX0.RSZ_X_VARTable
    Dim pUid As New RZX0.RSZ_X_UID_SERVERTable
    Dim pHierInfo As New RZX0.RSZ_X_HIER_INFOTable
    Dim pBckupExists As String
    Dim pEltPrio2 As New RZX0.RSZ_X_ELTPRIO_2Table
    Dim pEltTxt As New RZX0.RSZELTTXTTable

    ' eTables is always replaced with a new Hashtable; any map the caller passed in is dropped,
    ' not merged.
    eTables = New System.Collections.Hashtable

    ' The map is built before the call and holds the same instances that are then passed in. Each
    ' key is added only once, because Hashtable.Add throws on a duplicate key.
    eTables.Add(IRZX0.QueryTableName.RszCalc, pCalc)
    eTables.Add(IRZX0.QueryTableName.RszCell, pCell)
    eTables.Add(IRZX0.QueryTableName.RszCompDir, pCompDir)
    eTables.Add(IRZX0.QueryTableName.RszCompIc, pCompIc)
    eTables.Add(IRZX0.QueryTableName.RszEltAttr, pEltAttr)
    eTables.Add(IRZX0.QueryTableName.RszEltDir, pEltDir)
    ' Under the RszEltTxt key the caller receives pEltTxtUI, the RSZ_X_ELTTXT_UITable. pEltTxt is
    ' sent to the call but never put in the map.
    eTables.Add(IRZX0.QueryTableName.RszEltTxt, pEltTxtUI)
    eTables.Add(IRZX0.QueryTableName.RszEltPrio, pEltPrio)
    eTables.Add(IRZX0.QueryTableName.RszEltProp, pEltProp)
    eTables.Add(IRZX0.QueryTableName.RszEltXRef, pEltXRef)
    eTables.Add(IRZX0.QueryTableName.RszRange, pRange)
    eTables.Add(IRZX0.QueryTableName.RszSelect, pSelect)
    eTables.Add(IRZX0.QueryTableName.RszVar, pVar)
    eTables.Add(IRZX0.QueryTableName.RszUidServer, pUid)
    eTables.Add(IRZX0.QueryTableName.RszHierInfo, pHierInfo)
    eTables.Add(IRZX0.QueryTableName.RszEltPrio_2, pEltPrio2)

    pWithTemplates = IIf(iWithTemplates, "X", " ")

    Try
      ' The fourth argument is fixed at "X", the sixth is Nothing, the seventh is "A", and " "
      ' sits between iTemplateType and iVariableInfoObject. Everything else comes from parameters,
      ' in the generated method's order.
      Me.pFUGR.RSZ_X_COMPONENT_GET(iByInfoCube, iCompId, iCompUid, "X", iGenUniId, Nothing, "A", iQDVersion, iTemplateType, " ", iVariableInfoObject, iVariableTypes, pWithTemplates, pBckupExists, eCompUid, eSubrc, pCalc, pCell, pCompDir, pCompIc, pEltAttr, pEltDir, pEltPrio, pEltPrio2, pEltProp, pEltTxt, pEltTxtUI, pEltXRef, pRange, pSelect, pUid, pVar, pHierInfo)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try

    ' Trimmed like most other flags, so a padded "X" still sets eBackupExists.
    eBackupExists = (pBckupExists.Trim = "X")
    pEltTxt = Nothing
  End Sub
  ''' <summary>
  ''' Pass-through with the object type and name swapped in order. Only eURL comes back, and there
  ''' is no return code.
  ''' </summary>
  Public Sub rszxDocuUrlGet(ByVal iTLogo As String, ByVal iObjnm As String, ByRef eURL As String) Implements IRZX0.rszxDocuUrlGet
    Try
      Me.pFUGR.RSZ_X_DOCU_URL_GET(iObjnm, iTLogo, eURL)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Three ByVal inputs and three ByRef outputs; only the outputs' Nothing replacements reach the
  ''' caller.
  ''' </summary>
  Public Sub rszxValuesGet(ByVal itParams As RZX0.RSZX_IPAR_VAL_GETTable, ByVal itAttriNm As RZX0.RSZX_ATTRINMTable, ByVal itSelOpt As RZX0.RSZX_SELOPTTable, ByRef etParams As RZX0.RSZX_EPAR_VAL_GETTable, ByRef etAtrValues As RZX0.RSZX_VALUESTable, ByRef etValues As RZX0.RSZX_CHAVLKEYTEXTTable, ByRef eSubrc As Integer) Implements IRZX0.rszxValuesGet
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_VAL_GETTable
    If itAttriNm Is Nothing Then itAttriNm = New RZX0.RSZX_ATTRINMTable
    If itSelOpt Is Nothing Then itSelOpt = New RZX0.RSZX_SELOPTTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_VAL_GETTable
    If etAtrValues Is Nothing Then etAtrValues = New RZX0.RSZX_VALUESTable
    If etValues Is Nothing Then etValues = New RZX0.RSZX_CHAVLKEYTEXTTable
    Try
      ' The return code comes first, then the outputs, then the inputs, with each group in
      ' alphabetical order of its generated name.
      Me.pFUGR.RSZ_X_VALUES_GET(eSubrc, etAtrValues, etParams, etValues, itAttriNm, itParams, itSelOpt)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Only the id is sent, and only eSubrc comes back; interpreting the code is left to the caller.
  ''' </summary>
  Public Sub rszxComponentNameCheck(ByVal iCompId As String, ByRef eSubrc As Integer) Implements IRZX0.rszxComponentNameCheck
    Try
      Me.pFUGR.RSZ_X_COMPONENT_NAME_CHECK(iCompId, eSubrc)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Five output tables share the type RSZX_VARIABLESTable, so the argument order of the generated
  ''' call matters: a swap would still compile but would put rows into the wrong output.
  ''' </summary>
  Public Sub rszxVariablesGet(ByVal itParams As RZX0.RSZX_IPAR_VAR_GETTable, ByRef etParams As RZX0.RSZX_EPAR_VAR_GETTable, ByRef etDateVars As RZX0.RSZX_VARIABLESTable, ByRef etHierVars As RZX0.RSZX_VARIABLESTable, ByRef etHNodeVars As RZX0.RSZX_VARIABLESTable, ByRef etValueVars As RZX0.RSZX_VARIABLESTable, ByRef etVersVars As RZX0.RSZX_VARIABLESTable, ByRef eSubrc As Integer) Implements IRZX0.rszxVariablesGet
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_VAR_GETTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_VAR_GETTable
    If etDateVars Is Nothing Then etDateVars = New RZX0.RSZX_VARIABLESTable
    If etHierVars Is Nothing Then etHierVars = New RZX0.RSZX_VARIABLESTable
    If etHNodeVars Is Nothing Then etHNodeVars = New RZX0.RSZX_VARIABLESTable
    If etValueVars Is Nothing Then etValueVars = New RZX0.RSZX_VARIABLESTable
    If etVersVars Is Nothing Then etVersVars = New RZX0.RSZX_VARIABLESTable
    Try
      ' The outputs are sent as date, hierarchy, hierarchy-node, etParams, value, then version.
      ' This matches the generated signature, not this method's parameter list.
      Me.pFUGR.RSZ_X_VARIABLES_GET(eSubrc, etDateVars, etHierVars, etHNodeVars, etParams, etValueVars, etVersVars, itParams)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' etAlerts and etTreeContent are both RSZ_X_TREECONTENTTable, so the same ordering caution as in
  ''' rszxVariablesGet applies. All seven tables are ByRef and replaced for the caller when Nothing.
  ''' </summary>
  Public Sub rszxOpenFind(ByVal itParams As RZX0.RSZX_IPAR_OPEN_FINDTable, ByRef etParams As RZX0.RSZX_EPAR_OPEN_FINDTable, ByRef etAlerts As RZX0.RSZ_X_TREECONTENTTable, ByRef etRRI As RZX0.RSZX_RRI_TREECONTENTTable, ByRef etNodesTree As RZX0.RSBB_NODES_TREETable, ByRef etTreeContent As RZX0.RSZ_X_TREECONTENTTable, ByRef etTreeStructure As RZX0.RSZ_X_TREESTRUCTURETable, ByRef eSubrc As Integer) Implements IRZX0.rszxOpenFind
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_OPEN_FINDTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_OPEN_FINDTable
    If etAlerts Is Nothing Then etAlerts = New RZX0.RSZ_X_TREECONTENTTable
    If etRRI Is Nothing Then etRRI = New RZX0.RSZX_RRI_TREECONTENTTable
    If etNodesTree Is Nothing Then etNodesTree = New RZX0.RSBB_NODES_TREETable
    If etTreeContent Is Nothing Then etTreeContent = New RZX0.RSZ_X_TREECONTENTTable
    If etTreeStructure Is Nothing Then etTreeStructure = New RZX0.RSZ_X_TREESTRUCTURETable

    Try
      Me.pFUGR.RSZ_X_OPEN_FIND(eSubrc, etAlerts, etNodesTree, etParams, etRRI, etTreeContent, etTreeStructure, itParams)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' The message class, number and four message variables go in unchanged; the HTML lines come back
  ''' in etHtml.
  ''' </summary>
  Public Sub rszxMessageHelpGet(ByVal iMsgClass As String, ByVal iMsgNumber As String, ByVal iMsgVar1 As String, ByVal iMsgVar2 As String, ByVal iMsgVar3 As String, ByVal iMsgVar4 As String, ByRef etHtml As RZX0.HTMLLINETable, ByRef eSubrc As Integer) Implements IRZX0.rszxMessageHelpGet
    If etHtml Is Nothing Then etHtml = New RZX0.HTMLLINETable
    Try
      Me.pFUGR.RSZ_X_MESSAGE_HELP_GET(iMsgClass, iMsgNumber, iMsgVar1, iMsgVar2, iMsgVar3, iMsgVar4, eSubrc, etHtml)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Smallest table wrapper: one input table, one output table and the return code.
  ''' </summary>
  Public Sub rszxHiernodePropGet(ByVal itParams As RZX0.RSZX_IPAR_HIER_PROP_GETTable, ByRef etParams As RZX0.RSZX_EPAR_HIER_PROP_GETTable, ByRef eSubrc As Integer) Implements IRZX0.rszxHiernodePropGet
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_HIER_PROP_GETTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_HIER_PROP_GETTable
    Try
      Me.pFUGR.RSZ_X_HIERNODE_PROP_GET(eSubrc, etParams, itParams)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub

  ''' <summary>
  ''' The fixed " " follows iInfoCube. Attribute rows for iChaBasNm come back in etAttributes.
  ''' </summary>
  Public Sub rszxAttributesGet(ByVal iChaBasNm As String, ByVal iInfoCube As String, ByRef etAttributes As RZX0.RSZ_X_ATTRIBUTESTable, ByRef eSubrc As Integer) Implements IRZX0.rszxAttributesGet
    If etAttributes Is Nothing Then etAttributes = New RZX0.RSZ_X_ATTRIBUTESTable
    Try
      Me.pFUGR.RSZ_X_ATTRIBUTES_GET(iChaBasNm, iInfoCube, " ", eSubrc, etAttributes)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' A literal empty string is the first argument, ahead of eSubrc.
  ''' </summary>
  Public Sub rszxInfoCubesGet(ByVal itParams As RZX0.RSZX_IPAR_IC_LIST_GETTable, ByRef etParams As RZX0.RSZX_EPAR_IC_LIST_GETTable, ByRef etInfoCubeF4 As RZX0.RSZ_X_TREECONTENTTable, ByRef etTreeStructure As RZX0.RSZ_X_TREESTRUCTURETable, ByRef eSubrc As Integer) Implements IRZX0.rszxInfoCubesGet
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_IC_LIST_GETTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_IC_LIST_GETTable
    If etInfoCubeF4 Is Nothing Then etInfoCubeF4 = New RZX0.RSZ_X_TREECONTENTTable
    If etTreeStructure Is Nothing Then etTreeStructure = New RZX0.RSZ_X_TREESTRUCTURETable

    Try
      Me.pFUGR.RSZ_X_INFOCUBES_GET("", eSubrc, etInfoCubeF4, etParams, etTreeStructure, itParams)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub

  ''' <summary>
  ''' iDeleteVariables becomes "X" or " ". iEnqMode is forwarded after it, followed by the fixed " "
  ''' and "A".
  ''' </summary>
  Public Sub rszxComponentDelete(ByVal iCompUid As String, ByVal iEnqMode As String, ByVal iDeleteVariables As Boolean, ByRef eSubrc As Integer) Implements IRZX0.rszxComponentDelete
    Dim pDeleteVariables As String = IIf(iDeleteVariables, "X", " ")
    Try
      Me.pFUGR.RSZ_X_COMPONENT_DELETE(iCompUid, pDeleteVariables, iEnqMode, " ", "A", eSubrc)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Differs from rszxMultiMemberTextGet740 only in the dependency table type: RSRDEPTable here,
  ''' RSR_X_DEPTable there, each bound to its own generated method.
  ''' </summary>
  Public Sub rszxMultiMemberTextGet(ByVal itParams As RZX0.RSZX_IPAR_MMTEXT_GETTable, ByRef etParams As RZX0.RSZX_EPAR_MMTEXT_GETTable, ByRef ctMembers As RZX0.RSZX_MEMBERTable, ByRef ctDep As RZX0.RSRDEPTable, ByRef eSubrc As Integer) Implements IRZX0.rszxMultiMemberTextGet
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_MMTEXT_GETTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_MMTEXT_GETTable
    If ctMembers Is Nothing Then ctMembers = New RZX0.RSZX_MEMBERTable
    If ctDep Is Nothing Then ctDep = New RZX0.RSRDEPTable

    Try
      ' ctDep and ctMembers are passed as the caller gave them, so any rows already in them reach
      ' the call.
      Me.pFUGR.RSZ_X_MULTI_MEMBER_TEXT_GET(eSubrc, ctDep, ctMembers, etParams, itParams)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Same as rszxMultiMemberTextGet, but it uses RSR_X_DEPTable and calls the 740 generated method.
  ''' </summary>
  Public Sub rszxMultiMemberTextGet740(ByVal itParams As RZX0.RSZX_IPAR_MMTEXT_GETTable, ByRef etParams As RZX0.RSZX_EPAR_MMTEXT_GETTable, ByRef ctMembers As RZX0.RSZX_MEMBERTable, ByRef ctDep As RZX0.RSR_X_DEPTable, ByRef eSubrc As Integer) Implements IRZX0.rszxMultiMemberTextGet740
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_MMTEXT_GETTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_MMTEXT_GETTable
    If ctMembers Is Nothing Then ctMembers = New RZX0.RSZX_MEMBERTable
    If ctDep Is Nothing Then ctDep = New RZX0.RSR_X_DEPTable

    Try
      Me.pFUGR.RSZ_X_MULTI_MEMBER_TEXT_GET740(eSubrc, ctDep, ctMembers, etParams, itParams)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' iCheckExistance is sent first and the other inputs follow in the generated method's order.
  ''' eMemberExt, eMemberInt, eTxtLg and eTxtSh are written directly by the call.
  ''' </summary>
  Public Sub rszxMemberTextGet(ByVal iObjNm As String, ByVal iMemberExt As String, ByVal iMemberInt As String, ByRef eMemberExt As String, ByRef eMemberInt As String, ByVal iCheckExistance As String, ByVal iLangu As String, ByVal iSelTp As String, ByRef eTxtLg As String, ByRef eTxtSh As String, ByVal itParams As RZX0.RSZX_IPAR_MEMBER_TEXT_GETTable, ByRef etParams As RZX0.RSZX_EPAR_MEMBER_TEXT_GETTable, ByRef ctDep As RZX0.RSRDEPTable, ByRef eSubrc As Integer) Implements IRZX0.rszxMemberTextGet
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_MEMBER_TEXT_GETTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_MEMBER_TEXT_GETTable
    If ctDep Is Nothing Then ctDep = New RZX0.RSRDEPTable
    Try
      Me.pFUGR.RSZ_X_MEMBER_TEXT_GET(iCheckExistance, iObjNm, iLangu, iMemberExt, iSelTp, eMemberExt, eMemberInt, eSubrc, eTxtLg, eTxtSh, ctDep, etParams, itParams)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Counterpart of rszxMemberTextGet, bound to RSZ_X_MEMBER_TEXT_GET_740 and using RSR_X_DEPTable
  ''' for ctDep; the argument order is the same.
  ''' </summary>
  Public Sub rszxMemberTextGet740(ByVal iObjNm As String, ByVal iMemberExt As String, ByVal iMemberInt As String, ByRef eMemberExt As String, ByRef eMemberInt As String, ByVal iCheckExistance As String, ByVal iLangu As String, ByVal iSelTp As String, ByRef eTxtLg As String, ByRef eTxtSh As String, ByVal itParams As RZX0.RSZX_IPAR_MEMBER_TEXT_GETTable, ByRef etParams As RZX0.RSZX_EPAR_MEMBER_TEXT_GETTable, ByRef ctDep As RZX0.RSR_X_DEPTable, ByRef eSubrc As Integer) Implements IRZX0.rszxMemberTextGet740
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_MEMBER_TEXT_GETTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_MEMBER_TEXT_GETTable
    If ctDep Is Nothing Then ctDep = New RZX0.RSR_X_DEPTable
    Try
      Me.pFUGR.RSZ_X_MEMBER_TEXT_GET_740(iCheckExistance, iObjNm, iLangu, iMemberExt, iSelTp, eMemberExt, eMemberInt, eSubrc, eTxtLg, eTxtSh, ctDep, etParams, itParams)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub

  ''' <summary>
  ''' All five input tables are ByVal, so their Nothing replacements stay local. itAlerts and
  ''' itTreeContent share a type, so their positions in the call must not be swapped.
  ''' </summary>
  Public Sub rszxOpenDelete(ByVal itParams As RZX0.RSZX_IPAR_OPEN_DELETETable, ByVal itAlerts As RZX0.RSZ_X_TREECONTENTTable, ByVal itNodesTree As RZX0.RSBB_NODES_TREETable, ByVal itRRI As RZX0.RSZX_RRI_TREECONTENTTable, ByVal itTreeContent As RZX0.RSZ_X_TREECONTENTTable, ByRef etParams As RZX0.RSZX_EPAR_OPEN_DELETETable, ByRef eSubrc As Integer) Implements IRZX0.rszxOpenDelete
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_OPEN_DELETETable
    If itAlerts Is Nothing Then itAlerts = New RZX0.RSZ_X_TREECONTENTTable
    If itNodesTree Is Nothing Then itNodesTree = New RZX0.RSBB_NODES_TREETable
    If itRRI Is Nothing Then itRRI = New RZX0.RSZX_RRI_TREECONTENTTable
    If itTreeContent Is Nothing Then itTreeContent = New RZX0.RSZ_X_TREECONTENTTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_OPEN_DELETETable
    Try
      Me.pFUGR.RSZ_X_OPEN_DELETE(eSubrc, etParams, itAlerts, itNodesTree, itParams, itRRI, itTreeContent)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Takes the same five inputs as rszxOpenDelete and adds a property-text output table alongside
  ''' etParams.
  ''' </summary>
  Public Sub rszxOpenPropTxtGet(ByVal itParams As RZX0.RSZX_IPAR_OPEN_PROP_GETTable, ByVal itAlerts As RZX0.RSZ_X_TREECONTENTTable, ByVal itNodesTree As RZX0.RSBB_NODES_TREETable, ByVal itRRI As RZX0.RSZX_RRI_TREECONTENTTable, ByVal itTreeContent As RZX0.RSZ_X_TREECONTENTTable, ByRef etParams As RZX0.RSZX_EPAR_OPEN_PROP_GETTable, ByRef etPropTxt As RZX0.RSZX_PROP_TEXTSTable, ByRef eSubrc As Integer) Implements IRZX0.rszxOpenPropTxtGet
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_OPEN_PROP_GETTable
    If itAlerts Is Nothing Then itAlerts = New RZX0.RSZ_X_TREECONTENTTable
    If itNodesTree Is Nothing Then itNodesTree = New RZX0.RSBB_NODES_TREETable
    If itRRI Is Nothing Then itRRI = New RZX0.RSZX_RRI_TREECONTENTTable
    If itTreeContent Is Nothing Then itTreeContent = New RZX0.RSZ_X_TREECONTENTTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_OPEN_PROP_GETTable
    If etPropTxt Is Nothing Then etPropTxt = New RZX0.RSZX_PROP_TEXTSTable
    Try
      Me.pFUGR.RSZ_X_OPEN_PROP_TXT_GET(eSubrc, etParams, etPropTxt, itAlerts, itNodesTree, itParams, itRRI, itTreeContent)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub

  ''' <summary>
  ''' iLastNCalls is a string and is passed through without parsing; the messages come back in
  ''' etMesg.
  ''' </summary>
  Public Sub rszxMessagesGet(ByVal iLastNCalls As String, ByRef etMesg As RZX0.RRX_MESGTable, ByRef eSubrc As Integer) Implements IRZX0.rszxMessagesGet
    If etMesg Is Nothing Then etMesg = New RZX0.RRX_MESGTable
    Try
      Me.pFUGR.RSZ_X_MESSAGES_GET(iLastNCalls, eSubrc, etMesg)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Ten string outputs are written directly by the call. eShowFolders and eShowHistory stay
  ''' strings here, unlike the flags converted elsewhere. itParams is ByVal, so its replacement is
  ''' local.
  ''' </summary>
  Public Sub rszxControlTextsGet(ByVal iLangu As String, ByVal iTextGroup As String, ByVal itParams As RZX0.RSZ_X_CTG_IPARAMSTable, ByRef eFrontendMajorVersion As String, ByRef eFrontendMinorVersion As String, ByRef eFrontendRevision As String, ByRef eMaxFrontendMajorVersion As String, ByRef eMaxFrontendMinorVersion As String, ByRef eMaxFrontendRevision As String, ByRef eServerVersion As String, ByRef eShowFolders As String, ByRef eShowHistory As String, ByRef eUrlPrefix As String, ByRef etParams As RZX0.RSZ_X_CTG_EPARAMSTable, ByRef etControlText As RZX0.RSZ_X_CONTROL_TEXTTable, ByRef etOperator As RZX0.RSZ_X_TREECONTENTTable, ByRef etTreeStructure As RZX0.RSZ_X_TREESTRUCTURETable, ByRef eSubrc As Integer) Implements IRZX0.rszxControlTextsGet
    If itParams Is Nothing Then itParams = New RZX0.RSZ_X_CTG_IPARAMSTable
    If etParams Is Nothing Then etParams = New RZX0.RSZ_X_CTG_EPARAMSTable
    If etControlText Is Nothing Then etControlText = New RZX0.RSZ_X_CONTROL_TEXTTable
    If etOperator Is Nothing Then etOperator = New RZX0.RSZ_X_TREECONTENTTable
    If etTreeStructure Is Nothing Then etTreeStructure = New RZX0.RSZ_X_TREESTRUCTURETable
    Try
      ' eSubrc sits between eShowHistory and eUrlPrefix in the generated signature.
      Me.pFUGR.RSZ_X_CONTROL_TEXTS_GET(iLangu, iTextGroup, eFrontendMajorVersion, eFrontendMinorVersion, eFrontendRevision, eMaxFrontendMajorVersion, eMaxFrontendMinorVersion, eMaxFrontendRevision, eServerVersion, eShowFolders, eShowHistory, eSubrc, eUrlPrefix, etControlText, etOperator, etParams, etTreeStructure, itParams)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Three Boolean options become "X" or " " flags; for example, iCheckName = True sends "X". The
  ''' not-found result is converted back to eComponentNotFound after the call.
  ''' </summary>
  Public Sub rszxComponentExist(ByVal iCompId As String, ByVal iCompUid As String, ByVal iCheckName As Boolean, ByVal iReturnDeftp As Boolean, ByVal iReturnTxtLg As Boolean, ByRef eCompId As String, ByRef eCompUid As String, ByRef eComponentNotFound As Boolean, ByRef eDefTp As String, ByRef eInfoCube As String, ByRef eTxtLg As String, ByRef eSubrc As Integer) Implements IRZX0.rszxComponentExist
    Dim pCheckName As String = IIf(iCheckName, "X", " ")
    Dim pRetDefTp As String = IIf(iReturnDeftp, "X", " ")
    Dim pRetTxtLg As String = IIf(iReturnTxtLg, "X", " ")
    Dim pNotFound As String

    Try
      ' A literal "" and the fixed "A" follow iCompUid. The remaining outputs are written directly
      ' by the call.
      Me.pFUGR.RSZ_X_COMPONENT_EXIST(pCheckName, iCompId, iCompUid, "", "A", pRetDefTp, pRetTxtLg, eCompId, pNotFound, eCompUid, eDefTp, eInfoCube, eSubrc, eTxtLg)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
    ' Trimmed before comparing, so a padded "X" still reports the component as not found.
    eComponentNotFound = (pNotFound.Trim = "X")
  End Sub
  ''' <summary>
  ''' Download wrapper with one ByVal input table and two ByRef output tables.
  ''' </summary>
  Public Sub rszxShapefilesDownload(ByVal itParams As RZX0.RSZX_IPAR_SHAPE_DOWNLOADTable, ByRef etParams As RZX0.RSZX_EPAR_SHAPE_DOWNLOADTable, ByRef etShapefileList As RZX0.RSZX_SHAPEFILE_LISTTable, ByRef eSubrc As Integer) Implements IRZX0.rszxShapefilesDownload
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_SHAPE_DOWNLOADTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_SHAPE_DOWNLOADTable
    If etShapefileList Is Nothing Then etShapefileList = New RZX0.RSZX_SHAPEFILE_LISTTable
    Try
      Me.pFUGR.RSZ_X_SHAPEFILES_DOWNLOAD(eSubrc, etParams, etShapefileList, itParams)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' iLimit is the only Integer input and is forwarded as is. iGiveAll and iDateTo stay strings and
  ''' are passed unchanged. The dependency table here is RSRDEPTable.
  ''' </summary>
  Public Sub rszxMembersGet(ByVal iMemberExt As String, ByVal iIObjNm As String, ByVal iIObjTp As String, ByVal iInfoCube As String, ByVal iDateTo As String, ByVal iGiveAll As String, ByVal iLimit As Integer, ByRef eMoreMembersExist As Boolean, ByRef etMemberList As RZX0.RSZ_X_MEMBER_LISTTable, ByRef ctDep As RZX0.RSRDEPTable, ByRef eSubrc As Integer) Implements IRZX0.rszxMembersGet
    If etMemberList Is Nothing Then etMemberList = New RZX0.RSZ_X_MEMBER_LISTTable
    If ctDep Is Nothing Then ctDep = New RZX0.RSRDEPTable
    Dim pMoreMembers As String
    Try
      Me.pFUGR.RSZ_X_MEMBERS_GET(iDateTo, iGiveAll, iInfoCube, iIObjNm, iIObjTp, iLimit, iMemberExt, "A", pMoreMembers, eSubrc, ctDep, etMemberList)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
    ' For example, pMoreMembers = "X" sets eMoreMembersExist to True, and " " sets it to False.
    eMoreMembersExist = (pMoreMembers.Trim = "X")
  End Sub
  ''' <summary>
  ''' Same as rszxMembersGet, but it uses RSR_X_DEPTable and calls RSZ_X_MEMBERS_GET_740.
  ''' </summary>
  Public Sub rszxMembersGet740(ByVal iMemberExt As String, ByVal iIObjNm As String, ByVal iIObjTp As String, ByVal iInfoCube As String, ByVal iDateTo As String, ByVal iGiveAll As String, ByVal iLimit As Integer, ByRef eMoreMembersExist As Boolean, ByRef etMemberList As RZX0.RSZ_X_MEMBER_LISTTable, ByRef ctDep As RZX0.RSR_X_DEPTable, ByRef eSubrc As Integer) Implements IRZX0.rszxMembersGet740
    If etMemberList Is Nothing Then etMemberList = New RZX0.RSZ_X_MEMBER_LISTTable
    If ctDep Is Nothing Then ctDep = New RZX0.RSR_X_DEPTable
    Dim pMoreMembers As String
    Try
      Me.pFUGR.RSZ_X_MEMBERS_GET_740(iDateTo, iGiveAll, iInfoCube, iIObjNm, iIObjTp, iLimit, iMemberExt, "A", pMoreMembers, eSubrc, ctDep, etMemberList)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
    eMoreMembersExist = (pMoreMembers.Trim = "X")
  End Sub
  ''' <summary>
  ''' Hierarchy-level wrapper with one input table, the value rows and the return code.
  ''' </summary>
  Public Sub rszxHierlevelGet(ByVal itParams As RZX0.RSZX_IPAR_HLVL_GETTable, ByRef etParams As RZX0.RSZX_EPAR_HLVL_GETTable, ByRef etHValues As RZX0.RSZX_HVALUESTable, ByRef eSubrc As Integer) Implements IRZX0.rszxHierlevelGet
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_HLVL_GETTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_HLVL_GETTable
    If etHValues Is Nothing Then etHValues = New RZX0.RSZX_HVALUESTable
    Try
      Me.pFUGR.RSZ_X_HIERLEVEL_GET(eSubrc, etHValues, etParams, itParams)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' The ct tables are ByRef and sent with whatever the caller put in them. Only etTreeStructure
  ''' and etParams are pure outputs.
  ''' </summary>
  Public Sub rszxOpenTreeGet(ByVal itParams As RZX0.RSZX_IPAR_OPEN_TREE_GETTable, ByRef etParams As RZX0.RSZX_EPAR_OPEN_TREE_GETTable, ByRef ctAlerts As RZX0.RSZ_X_TREECONTENTTable, ByRef ctNodesTree As RZX0.RSBB_NODES_TREETable, ByRef ctRRI As RZX0.RSZX_RRI_TREECONTENTTable, ByRef ctTreeContent As RZX0.RSZ_X_TREECONTENTTable, ByRef etTreeStructure As RZX0.RSZ_X_TREESTRUCTURETable, ByRef eSubrc As Integer) Implements IRZX0.rszxOpenTreeGet
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_OPEN_TREE_GETTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_OPEN_TREE_GETTable
    If ctAlerts Is Nothing Then ctAlerts = New RZX0.RSZ_X_TREECONTENTTable
    If ctNodesTree Is Nothing Then ctNodesTree = New RZX0.RSBB_NODES_TREETable
    If ctRRI Is Nothing Then ctRRI = New RZX0.RSZX_RRI_TREECONTENTTable
    If ctTreeContent Is Nothing Then ctTreeContent = New RZX0.RSZ_X_TREECONTENTTable
    If etTreeStructure Is Nothing Then etTreeStructure = New RZX0.RSZ_X_TREESTRUCTURETable

    Try
      Me.pFUGR.RSZ_X_OPEN_TREE_GET(eSubrc, ctAlerts, ctNodesTree, ctRRI, ctTreeContent, etParams, etTreeStructure, itParams)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Input and output parameter tables only; the new uid arrives inside etParams.
  ''' </summary>
  Public Sub rszxNewUidGet(ByVal itParams As RZX0.RSZX_IPAR_UID_GETTable, ByRef etParams As RZX0.RSZX_EPAR_UID_GETTable, ByRef eSubrc As Integer) Implements IRZX0.rszxNewUidGet
    If itParams Is Nothing Then itParams = New RZX0.RSZX_IPAR_UID_GETTable
    If etParams Is Nothing Then etParams = New RZX0.RSZX_EPAR_UID_GETTable
    Try
      Me.pFUGR.RSZ_X_NEW_UID_GET(eSubrc, etParams, itParams)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Takes no inputs and returns the operator rows and the return code.
  ''' </summary>
  Public Sub rszxQueryDesignerInit(ByRef etOperator As RZX0.RSZ_X_OPERATORTable, ByRef eSubrc As Integer) Implements IRZX0.rszxQueryDesignerInit
    If etOperator Is Nothing Then etOperator = New RZX0.RSZ_X_OPERATORTable
    Try
      Me.pFUGR.RSZ_X_QUERY_DESIGNER_INIT(eSubrc, etOperator)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
  ''' <summary>
  ''' The caller's iTimeStamp goes in after the fixed "A". eTimeStamp and the reload flag come back,
  ''' and a trimmed "X" sets eForceReload.
  ''' </summary>
  Public Sub rszxComponentTimestampChk(ByVal iCompId As String, ByVal iCompUid As String, ByVal iGenUniId As String, ByVal iTimeStamp As String, ByRef eTimeStamp As String, ByRef eForceReload As Boolean, ByRef eSubrc As Integer) Implements IRZX0.rszxComponentTimestampChk
    Dim pForceReload As String
    Try
      Me.pFUGR.RSZ_X_COMPONENT_TIMESTAMP_CHK(iCompId, iCompUid, iGenUniId, "A", iTimeStamp, pForceReload, eSubrc, eTimeStamp)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
    eForceReload = (pForceReload.Trim = "X")
  End Sub
  ''' <summary>
  ''' The six system values are written directly by the call. etCVers is the only table, and this
  ''' call has no return code parameter.
  ''' </summary>
  Public Sub rszx_scsiGetSystemInfo(ByRef eInstNO As String, ByRef eDbSys As String, ByRef eOpSys As String, ByRef eSapRl As String, ByRef eSysId As String, ByRef eUName As String, ByRef etCVers As RZX0.CVERSTable) Implements IRZX0.rszx_scsiGetSystemInfo
    If etCVers Is Nothing Then etCVers = New RZX0.CVERSTable
    Try
      Me.pFUGR.SCSI_GET_SYSTEM_INFO(eInstNO, eDbSys, eOpSys, eSapRl, eSysId, eUName, etCVers)
    Catch ex As Exception
      BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
  End Sub
#End Region
End Class
