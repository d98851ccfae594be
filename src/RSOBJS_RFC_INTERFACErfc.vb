' Routes calls on IRSOBJS_RFC_INTERFACE to one shared generated proxy. The SAPConnection setter
' copies the connection's NCoDestination onto that proxy. Each call method then replaces any
' Nothing argument with an empty object, forwards the arguments in the proxy's own parameter
' order, and passes any exception to BExRfcErrorHandling. The connection and the proxy are both
' Shared, so setting the connection through one instance redirects calls made through every
' instance, and each call uses whatever destination was assigned last.
Option Explicit On
Option Strict On

Imports com.sap.bi.et.Communication.RSOBJS_RFC_INTERFACE

Friend Class RSOBJS_RFC_INTERFACErfc
    Implements IRSOBJS_RFC_INTERFACE

    ''' <summary>
    ''' Shared by all instances and read back by the getter. It is otherwise used only to supply the
    ''' proxy's destination.
    ''' </summary>
    Private Shared mConnection As BExSAPConnection
    ''' <summary>
    ''' Created once, when the class is first used, and shared by every instance, so all calls from
    ''' all instances go through this single object.
    ''' </summary>
    Private Shared mFUGR As New BExGeneratedRSOBJS_RFC_INTERFACE

    ''' <summary>
    ''' Each call method reaches the shared proxy through this accessor rather than through the
    ''' field directly.
    ''' </summary>
    Private Function pFUGR() As BExGeneratedRSOBJS_RFC_INTERFACE
        pFUGR = mFUGR
    End Function

    Public Property SAPConnection() As BExSAPConnection Implements IRSOBJS_RFC_INTERFACE.SAPConnection
        Get
            SAPConnection = mConnection
        End Get
        Set(ByVal Value As BExSAPConnection)
            mConnection = Value
            ' Assigning Nothing also clears the proxy's destination, so the proxy never keeps the
            ' destination of a connection that has been removed.
            If Value Is Nothing Then
                mFUGR.NCoDestination = Nothing
            Else
                mFUGR.NCoDestination = mConnection.NCoDestination
            End If
        End Set
    End Property

    ''' <summary>
    ''' All parameters are ByRef, so the empty objects created below replace the caller's Nothing
    ''' values. After the call returns, the caller holds the same objects the proxy filled.
    ''' </summary>
    Public Sub RSOBJS_GET_NODES(ByRef isParams As RSOBJS_S_INPUT_PARAMS, ByRef isSearchParams As RSOBJS_S_SEARCH_PARAMS, ByRef itSearchAttributes As RSOBJS_T_SEARCH_ATTR, ByRef etNodes As RSOBJS_T_NODES_RFC, ByRef etNodeProperties As RSOBJS_T_NODE_PROPERTIES, ByRef etMessages As BICS_PROV_T_MESSAGE, ByRef eSubRc As Integer) Implements IRSOBJS_RFC_INTERFACE.RSOBJS_GET_NODES
        If isParams Is Nothing Then isParams = New RSOBJS_S_INPUT_PARAMS
        If isSearchParams Is Nothing Then isSearchParams = New RSOBJS_S_SEARCH_PARAMS
        If itSearchAttributes Is Nothing Then itSearchAttributes = New RSOBJS_T_SEARCH_ATTR
        If etNodes Is Nothing Then etNodes = New RSOBJS_T_NODES_RFC
        If etNodeProperties Is Nothing Then etNodeProperties = New RSOBJS_T_NODE_PROPERTIES
        If etMessages Is Nothing Then etMessages = New BICS_PROV_T_MESSAGE
        Try
            ' Arguments go in the proxy's order, not this signature's. eSubRc comes fourth, and
            ' etNodeProperties comes before etNodes.
            pFUGR.RSOBJS_GET_NODES(isParams, isSearchParams, itSearchAttributes, eSubRc, etNodeProperties, etNodes, etMessages)
        Catch ex As Exception
            ' Every exception type is caught here, so callers see only what ThrowBExRfcException
            ' does with the original exception.
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Nothing arguments are handled the same way as in RSOBJS_GET_NODES. The proxy's
    ''' RSOBJS_GET_NODES_X takes yet another order: eSubRc third, then messages, properties, nodes,
    ''' and itSearchAttributes last.
    ''' </summary>
    Public Sub RSOBJS_GET_NODES_X(ByRef isParams As RSOBJS_S_INPUT_PARAMS, ByRef isSearchParams As RSOBJS_S_SEARCH_PARAMS, ByRef itSearchAttributes As RSOBJS_T_SEARCH_ATTR, ByRef etNodes As RSOBJS_T_NODES_RFC, ByRef etNodeProperties As RSOBJS_T_NODE_PROPERTIES, ByRef etMessages As BICS_PROV_T_MESSAGE, ByRef eSubRc As Integer) Implements IRSOBJS_RFC_INTERFACE.RSOBJS_GET_NODES_X
        If isParams Is Nothing Then isParams = New RSOBJS_S_INPUT_PARAMS
        If isSearchParams Is Nothing Then isSearchParams = New RSOBJS_S_SEARCH_PARAMS
        If itSearchAttributes Is Nothing Then itSearchAttributes = New RSOBJS_T_SEARCH_ATTR
        If etNodes Is Nothing Then etNodes = New RSOBJS_T_NODES_RFC
        If etNodeProperties Is Nothing Then etNodeProperties = New RSOBJS_T_NODE_PROPERTIES
        If etMessages Is Nothing Then etMessages = New BICS_PROV_T_MESSAGE
        Try
            pFUGR.RSOBJS_GET_NODES_X(isParams, isSearchParams, eSubRc, etMessages, etNodeProperties, etNodes, itSearchAttributes)
        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' An empty esNewNode or esCheckResult is created when the caller passes Nothing, so the caller
    ''' always gets an object back for these.
    ''' </summary>
    Public Sub RSOBJS_ALTER_NODE_REFS(ByRef isParams As RSOBJS_S_ALTER_NODE_REFS_RFC, ByRef isDeleteOptions As RSOBJS_S_DELETE_OPTIONS, ByRef esCheckResult As RSOBJS_S_CHECK_RESULT_RFC, ByRef esNewNode As RSOBJS_S_NODES_RFC, ByRef etWhereUsedList As RSOBJS_T_WHERE_USED_LIST, ByRef etMessages As BICS_PROV_T_MESSAGE, ByRef eSubRc As Integer) Implements IRSOBJS_RFC_INTERFACE.RSOBJS_ALTER_NODE_REFS
        If isParams Is Nothing Then isParams = New RSOBJS_S_ALTER_NODE_REFS_RFC
        If isDeleteOptions Is Nothing Then isDeleteOptions = New RSOBJS_S_DELETE_OPTIONS
        If esCheckResult Is Nothing Then esCheckResult = New RSOBJS_S_CHECK_RESULT_RFC
        If esNewNode Is Nothing Then esNewNode = New RSOBJS_S_NODES_RFC
        If etWhereUsedList Is Nothing Then etWhereUsedList = New RSOBJS_T_WHERE_USED_LIST
        If etMessages Is Nothing Then etMessages = New BICS_PROV_T_MESSAGE
        Try
            ' The proxy expects isDeleteOptions before isParams, which is the reverse of this
            ' method's signature.
            pFUGR.RSOBJS_ALTER_NODE_REFS(isDeleteOptions, isParams, esCheckResult, esNewNode, eSubRc, etWhereUsedList, etMessages)
        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' iB4HanaClient is optional and defaults to False, so callers that omit it send the blank
    ''' flag.
    ''' </summary>
    Public Sub RSOBJS_INIT(ByRef isParams As RSOBJS_S_INIT_PARAMS_RFC, ByRef esInitParams As RSOBJS_S_INIT_VALUES_RFC, ByRef etInitParamsTable As RSOBJS_T_DISP_VALUES_RFC, ByRef etSearchAttributes As RSOBJS_T_SEARCH_ATTR, ByRef etMessages As BICS_PROV_T_MESSAGE, ByRef eSubRc As Integer, Optional ByRef iB4HanaClient As Boolean = False) Implements IRSOBJS_RFC_INTERFACE.RSOBJS_INIT
        ' Converts the Boolean to the one-character flag the proxy takes. True gives "X" and False
        ' gives a single space. IIf returns Object, so Option Strict requires the CType.
        Dim cB4HanaClient As String = CType(IIf(iB4HanaClient, "X", " "), String)
        If isParams Is Nothing Then isParams = New RSOBJS_S_INIT_PARAMS_RFC
        If esInitParams Is Nothing Then esInitParams = New RSOBJS_S_INIT_VALUES_RFC
        If etInitParamsTable Is Nothing Then etInitParamsTable = New RSOBJS_T_DISP_VALUES_RFC
        If etSearchAttributes Is Nothing Then etSearchAttributes = New RSOBJS_T_SEARCH_ATTR
        If etMessages Is Nothing Then etMessages = New BICS_PROV_T_MESSAGE
        Try
            ' The converted flag is passed second, after isParams and before the outputs. The
            ' Boolean itself is never sent.
            pFUGR.RSOBJS_INIT(isParams, cB4HanaClient, esInitParams, eSubRc, etInitParamsTable, etSearchAttributes, etMessages)
        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    Public Sub RSOBJS_CHECK(ByRef isParams As RSOBJS_S_CHECK_RFC, ByRef esCheckResult As RSOBJS_S_CHECK_RESULT_RFC, ByRef etWhereUsedList As RSOBJS_T_WHERE_USED_LIST, ByRef etMessages As BICS_PROV_T_MESSAGE, ByRef eSubRc As Integer) Implements IRSOBJS_RFC_INTERFACE.RSOBJS_CHECK
        If isParams Is Nothing Then isParams = New RSOBJS_S_CHECK_RFC
        If esCheckResult Is Nothing Then esCheckResult = New RSOBJS_S_CHECK_RESULT_RFC
        If etWhereUsedList Is Nothing Then etWhereUsedList = New RSOBJS_T_WHERE_USED_LIST
        If etMessages Is Nothing Then etMessages = New BICS_PROV_T_MESSAGE
        Try
            ' Here the proxy order puts eSubRc between esCheckResult and etWhereUsedList.
            pFUGR.RSOBJS_CHECK(isParams, esCheckResult, eSubRc, etWhereUsedList, etMessages)
        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same delete-options structure as RSOBJS_ALTER_NODE_REFS, and the Nothing defaults
    ''' follow the same rules.
    ''' </summary>
    Public Sub RSOBJS_DELETE(ByRef isParams As RSOBJS_S_DELETE_RFC, ByRef isDeleteOptions As RSOBJS_S_DELETE_OPTIONS, ByRef esCheckResult As RSOBJS_S_CHECK_RESULT_RFC, ByRef etWhereUsedList As RSOBJS_T_WHERE_USED_LIST, ByRef etMessages As BICS_PROV_T_MESSAGE, ByRef eSubRc As Integer) Implements IRSOBJS_RFC_INTERFACE.RSOBJS_DELETE
        If isParams Is Nothing Then isParams = New RSOBJS_S_DELETE_RFC
        If isDeleteOptions Is Nothing Then isDeleteOptions = New RSOBJS_S_DELETE_OPTIONS
        If esCheckResult Is Nothing Then esCheckResult = New RSOBJS_S_CHECK_RESULT_RFC
        If etWhereUsedList Is Nothing Then etWhereUsedList = New RSOBJS_T_WHERE_USED_LIST
        If etMessages Is Nothing Then etMessages = New BICS_PROV_T_MESSAGE
        Try
            ' As in RSOBJS_ALTER_NODE_REFS, isDeleteOptions goes before isParams. eSubRc comes
            ' before etWhereUsedList.
            pFUGR.RSOBJS_DELETE(isDeleteOptions, isParams, esCheckResult, eSubRc, etWhereUsedList, etMessages)
        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

End Class
