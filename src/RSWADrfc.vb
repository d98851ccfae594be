' Wraps the remote functions of one generated RFC function group behind the IRSWAD interface, so
' every caller reaches them through a single shared connection. A caller sets SAPConnection first;
' it stores the connection and copies its NCo destination onto the shared generated group, and
' every wrapper then forwards its arguments to that group by position. Most remote functions come
' in three flavours: a plain call that allocates only the tables the caller left as Nothing, a
' CreateET call that always hands back fresh export tables, and a CreateTables helper that only
' allocates tables. Every forwarded call routes any exception to BExRfcErrorHandling.
Option Strict On
Option Explicit On

Imports SAP.Middleware
Imports SAP.Middleware.Connector

''' <summary>
''' Every member works on the two Shared fields below rather than on per-instance state, so all
''' instances of this class see the same connection and the same generated function group.
''' </summary>
Public Class RSWADrfc
    Implements IRSWAD

    ''' <summary>
    ''' Shared across all instances: assigning SAPConnection on any instance replaces the connection
    ''' for every other instance as well.
    ''' </summary>
    Private Shared mConnection As BExSAPConnection
    ''' <summary>
    ''' The single generated function-group object that performs the remote calls; its
    ''' NCoDestination is kept in step with mConnection by the SAPConnection setter.
    ''' </summary>
    Private Shared mFUGR As New RSWAD.BExGeneratedRSWAD ' build up the RFC function group to call.

    ''' <summary>
    ''' Single access point that every wrapper uses to reach the shared generated group, so all
    ''' calls go through the destination last set on it.
    ''' </summary>
    Private Function pFUGR() As RSWAD.BExGeneratedRSWAD
        Return mFUGR
    End Function

    ''' <summary>
    ''' Setting this property is the step that must come before any wrapper call, because it is the
    ''' only code here that gives the generated group a destination.
    ''' </summary>
    Public Property SAPConnection() As BExSAPConnection Implements IRSWAD.SAPConnection
        Get
            Return mConnection
        End Get
        Set(ByVal value As BExSAPConnection)
            ' The connection is stored before the destination is copied, so the getter and the
            ' generated group agree once the setter returns.
            mConnection = value
            ' Nothing clears the destination on the generated group as well, so later calls do not
            ' keep using a connection that was dropped; otherwise the connection's own
            ' NCoDestination is taken over.
            If (value Is Nothing) Then
                mFUGR.NCoDestination = Nothing
            Else
                mFUGR.NCoDestination = mConnection.NCoDestination
            End If
        End Set
    End Property

    ''' <summary>
    ''' Interface entry point that simply runs the shared Prepare routine, letting callers that hold
    ''' only an IRSWAD reference trigger it.
    ''' </summary>
    Public Sub InitPrepare() Implements IRSWAD.InitPrepare
        Prepare()
    End Sub

    ''' <summary>
    ''' Builds a message table and clears it; the table is local to this routine and is not stored
    ''' in any field.
    ''' </summary>
    Public Shared Sub Prepare()
        Dim rfc_msg As New RSWAD.BICS_PROV_T_MESSAGE
        rfc_msg.Clear()
    End Sub

    ''' <summary>
    ''' Forwards to the remote function with the same name; only the message table is allocated, and
    ''' only when the caller passed Nothing, so a table the caller already holds is handed through
    ''' as is.
    ''' </summary>
    Public Sub RSWAD_URL_GET(ByRef I_ACTION As String, _
		ByRef I_OBJTYPE As String, _
		ByRef I_TECHNAME As String, _
		ByRef I_ADDITIONAL_QUERY_STRING As String, _
		ByRef I_SERVICE_35 As String, _
		ByRef I_SUFFIX_35 As String, _
		ByRef E_URL As String, _
		ByRef E_SUBRC As Integer, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSWAD_URL_GET

        ' Because the parameter is ByRef, a table allocated here also ends up in the caller's
        ' variable, so after the call the caller always holds a non-Nothing message table.
        If E_T_MESSAGE Is Nothing Then E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

        Try
            ' Arguments are passed by position in the generated method's order, not the order of
            ' this wrapper's signature (I_ADDITIONAL_QUERY_STRING comes second here, fourth
            ' above), so any change to either signature must keep this mapping matched by name.
            Me.pFUGR().RSWAD_URL_GET(I_ACTION, _
				I_ADDITIONAL_QUERY_STRING, _
				I_OBJTYPE, _
				I_SERVICE_35, _
				I_SUFFIX_35, _
				I_TECHNAME, _
				E_MAX_MESSAGE_TYPE, _
				E_SUBRC, _
				E_URL, _
				E_T_MESSAGE)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same remote call as RSWAD_URL_GET, except that the message table is always replaced by a new
    ''' one before the call, whatever the caller passed in.
    ''' </summary>
    Public Sub RSWAD_URL_GET_CreateET(ByRef I_ACTION As String, _
		ByRef I_OBJTYPE As String, _
		ByRef I_TECHNAME As String, _
		ByRef I_ADDITIONAL_QUERY_STRING As String, _
		ByRef I_SERVICE_35 As String, _
		ByRef I_SUFFIX_35 As String, _
		ByRef E_URL As String, _
		ByRef E_SUBRC As Integer, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSWAD_URL_GET_CreateET

        ' Unconditional assignment: a message table the caller passed in is dropped from the
        ' caller's variable and a fresh, empty one takes its place.
        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

        Try
            ' Same positional mapping as the plain variant; only the preparation of E_T_MESSAGE
            ' differs.
            Me.pFUGR().RSWAD_URL_GET(I_ACTION, _
				I_ADDITIONAL_QUERY_STRING, _
				I_OBJTYPE, _
				I_SERVICE_35, _
				I_SUFFIX_35, _
				I_TECHNAME, _
				E_MAX_MESSAGE_TYPE, _
				E_SUBRC, _
				E_URL, _
				E_T_MESSAGE)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only allocates the message table for this function and makes no remote call, giving the
    ''' caller an empty table to hold before calling.
    ''' </summary>
    Public Sub RSWAD_URL_GET_CreateTables(ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSWAD_URL_GET_CreateTables

        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

    End Sub

    ''' <summary>
    ''' Forwards to the remote text-reading function; both changing text tables and the message
    ''' table are created only where the caller passed Nothing, so rows the caller placed in the
    ''' text tables reach the remote side.
    ''' </summary>
    Public Sub RSBEX_TEXTS_GET(ByRef E_AUTH_BEX_NO_CHANGE As String, _
		ByRef E_AUTH_BEX_NO_DELETE As String, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_STRING As String, _
		ByRef E_SUBRC As Integer, _
		ByRef C_T_R3TEXT As com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTTable, _
		ByRef C_T_R3TEXTRESOURCE As com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTRESOURCETable, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSBEX_TEXTS_GET

        ' The C_ tables travel in both directions, so an existing table is kept with its rows
        ' rather than replaced.
        If C_T_R3TEXT Is Nothing Then C_T_R3TEXT = New com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTTable()
        If C_T_R3TEXTRESOURCE Is Nothing Then C_T_R3TEXTRESOURCE = New com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTRESOURCETable()
        If E_T_MESSAGE Is Nothing Then E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

        Try
            ' Here the generated method takes the arguments in the same order as this wrapper's
            ' signature.
            Me.pFUGR().RSBEX_TEXTS_GET(E_AUTH_BEX_NO_CHANGE, _
				E_AUTH_BEX_NO_DELETE, _
				E_MAX_MESSAGE_TYPE, _
				E_STRING, _
				E_SUBRC, _
				C_T_R3TEXT, _
				C_T_R3TEXTRESOURCE, _
				E_T_MESSAGE)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Differs from RSBEX_TEXTS_GET only in that the message table is always fresh, while the two
    ''' changing text tables keep whatever the caller supplied.
    ''' </summary>
    Public Sub RSBEX_TEXTS_GET_CreateET(ByRef E_AUTH_BEX_NO_CHANGE As String, _
		ByRef E_AUTH_BEX_NO_DELETE As String, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_STRING As String, _
		ByRef E_SUBRC As Integer, _
		ByRef C_T_R3TEXT As com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTTable, _
		ByRef C_T_R3TEXTRESOURCE As com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTRESOURCETable, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSBEX_TEXTS_GET_CreateET

        ' Changing tables are still allocated only on Nothing, so input rows placed by the caller
        ' survive into the remote call.
        If C_T_R3TEXT Is Nothing Then C_T_R3TEXT = New com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTTable()
        If C_T_R3TEXTRESOURCE Is Nothing Then C_T_R3TEXTRESOURCE = New com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTRESOURCETable()

        ' The message table alone is always replaced, since it is purely an export and carries
        ' nothing in.
        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

        Try
            Me.pFUGR().RSBEX_TEXTS_GET(E_AUTH_BEX_NO_CHANGE, _
				E_AUTH_BEX_NO_DELETE, _
				E_MAX_MESSAGE_TYPE, _
				E_STRING, _
				E_SUBRC, _
				C_T_R3TEXT, _
				C_T_R3TEXTRESOURCE, _
				E_T_MESSAGE)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces all three tables unconditionally and makes no remote call; rows a caller wants to
    ''' send must be added after this runs, because any earlier rows are lost from the caller's
    ''' variables.
    ''' </summary>
    Public Sub RSBEX_TEXTS_GET_CreateTables(ByRef C_T_R3TEXT As com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTTable, _
		ByRef C_T_R3TEXTRESOURCE As com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTRESOURCETable, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSBEX_TEXTS_GET_CreateTables

        C_T_R3TEXT = New com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTTable()
        C_T_R3TEXTRESOURCE = New com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTRESOURCETable()
        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

    End Sub

    ''' <summary>
    ''' Forwards to the remote text-writing function; I_STRING goes in, and the two text tables act
    ''' as changing tables whose caller-supplied rows are kept.
    ''' </summary>
    Public Sub RSBEX_TEXTS_SET(ByRef I_STRING As String, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_STRING As String, _
		ByRef E_SUBRC As Integer, _
		ByRef C_T_R3TEXT As com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTTable, _
		ByRef C_T_R3TEXTRESOURCE As com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTRESOURCETable, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSBEX_TEXTS_SET

        ' Allocation only on Nothing keeps caller-filled text tables intact, so the rows to be
        ' written are not wiped before the call.
        If C_T_R3TEXT Is Nothing Then C_T_R3TEXT = New com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTTable()
        If C_T_R3TEXTRESOURCE Is Nothing Then C_T_R3TEXTRESOURCE = New com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTRESOURCETable()
        If E_T_MESSAGE Is Nothing Then E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

        Try
            ' The generated signature here follows the same order as this wrapper, so arguments
            ' line up one to one.
            Me.pFUGR().RSBEX_TEXTS_SET(I_STRING, _
				E_MAX_MESSAGE_TYPE, _
				E_STRING, _
				E_SUBRC, _
				C_T_R3TEXT, _
				C_T_R3TEXTRESOURCE, _
				E_T_MESSAGE)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Variant of RSBEX_TEXTS_SET that always gives back a fresh message table while preserving
    ''' caller-supplied text tables.
    ''' </summary>
    Public Sub RSBEX_TEXTS_SET_CreateET(ByRef I_STRING As String, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_STRING As String, _
		ByRef E_SUBRC As Integer, _
		ByRef C_T_R3TEXT As com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTTable, _
		ByRef C_T_R3TEXTRESOURCE As com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTRESOURCETable, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSBEX_TEXTS_SET_CreateET

        ' Same rule as the other changing tables: existing ones keep their rows, and only Nothing
        ' becomes a new empty table.
        If C_T_R3TEXT Is Nothing Then C_T_R3TEXT = New com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTTable()
        If C_T_R3TEXTRESOURCE Is Nothing Then C_T_R3TEXTRESOURCE = New com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTRESOURCETable()

        ' Discards any message table the caller passed, so only messages from this call can end up
        ' in it.
        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

        Try
            Me.pFUGR().RSBEX_TEXTS_SET(I_STRING, _
				E_MAX_MESSAGE_TYPE, _
				E_STRING, _
				E_SUBRC, _
				C_T_R3TEXT, _
				C_T_R3TEXTRESOURCE, _
				E_T_MESSAGE)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Allocation-only helper for RSBEX_TEXTS_SET; calling it after filling the text tables would
    ''' throw those rows away, so it belongs before the caller fills them.
    ''' </summary>
    Public Sub RSBEX_TEXTS_SET_CreateTables(ByRef C_T_R3TEXT As com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTTable, _
		ByRef C_T_R3TEXTRESOURCE As com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTRESOURCETable, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSBEX_TEXTS_SET_CreateTables

        C_T_R3TEXT = New com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTTable()
        C_T_R3TEXTRESOURCE = New com.sap.bi.et.Communication.RSWAD.RSZW_X_TEXTRESOURCETable()
        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

    End Sub

    ''' <summary>
    ''' Forwards to the remote MIME download function; the three export tables are created only
    ''' where the caller passed Nothing.
    ''' </summary>
    Public Sub RSWAD_MIME_DOWNLOAD(ByRef I_CHECK_AUTHORITY As String, _
		ByRef I_FE_ROOT As String, _
		ByRef I_MIME_ROOT As String, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_SUBRC As Integer, _
		ByRef E_T_DATA As com.sap.bi.et.Communication.RSWAD.RSZW_T_BLOBDATA, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE, _
		ByRef E_T_MIME As com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME) Implements IRSWAD.RSWAD_MIME_DOWNLOAD

        ' Each of the three tables gets its own Nothing check, so a caller may pass some tables
        ' and leave others as Nothing.
        If E_T_DATA Is Nothing Then E_T_DATA = New com.sap.bi.et.Communication.RSWAD.RSZW_T_BLOBDATA()
        If E_T_MESSAGE Is Nothing Then E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()
        If E_T_MIME Is Nothing Then E_T_MIME = New com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME()

        Try
            ' Order here follows the generated method, which in this case matches the wrapper's
            ' own parameter order.
            Me.pFUGR().RSWAD_MIME_DOWNLOAD(I_CHECK_AUTHORITY, _
				I_FE_ROOT, _
				I_MIME_ROOT, _
				E_MAX_MESSAGE_TYPE, _
				E_SUBRC, _
				E_T_DATA, _
				E_T_MESSAGE, _
				E_T_MIME)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Download variant that replaces all three export tables before the call, so the caller always
    ''' receives newly built tables.
    ''' </summary>
    Public Sub RSWAD_MIME_DOWNLOAD_CreateET(ByRef I_CHECK_AUTHORITY As String, _
		ByRef I_FE_ROOT As String, _
		ByRef I_MIME_ROOT As String, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_SUBRC As Integer, _
		ByRef E_T_DATA As com.sap.bi.et.Communication.RSWAD.RSZW_T_BLOBDATA, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE, _
		ByRef E_T_MIME As com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME) Implements IRSWAD.RSWAD_MIME_DOWNLOAD_CreateET

        ' All three are exports, so none of them needs to keep caller content and all are replaced
        ' without a check.
        E_T_DATA = New com.sap.bi.et.Communication.RSWAD.RSZW_T_BLOBDATA()
        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()
        E_T_MIME = New com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME()

        Try
            Me.pFUGR().RSWAD_MIME_DOWNLOAD(I_CHECK_AUTHORITY, _
				I_FE_ROOT, _
				I_MIME_ROOT, _
				E_MAX_MESSAGE_TYPE, _
				E_SUBRC, _
				E_T_DATA, _
				E_T_MESSAGE, _
				E_T_MIME)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Allocation-only helper for the MIME download; it builds the same three tables the CreateET
    ''' variant builds but does not call the remote side.
    ''' </summary>
    Public Sub RSWAD_MIME_DOWNLOAD_CreateTables(ByRef E_T_DATA As com.sap.bi.et.Communication.RSWAD.RSZW_T_BLOBDATA, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE, _
		ByRef E_T_MIME As com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME) Implements IRSWAD.RSWAD_MIME_DOWNLOAD_CreateTables

        E_T_DATA = New com.sap.bi.et.Communication.RSWAD.RSZW_T_BLOBDATA()
        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()
        E_T_MIME = New com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME()

    End Sub

    ''' <summary>
    ''' Forwards to the remote value-help function; I_PARAMMETADATA and I_T_PARAMS carry input, and
    ''' the three E_T_ tables carry results.
    ''' </summary>
    Public Sub RSWAD_PF_WEBPUBGETVH(ByRef I_CONTEXTXML As String, _
		ByRef I_OBJECTXML As String, _
		ByRef I_PARAMMETADATA As com.sap.bi.et.Communication.RSWAD.RSZWMD_X_ITEMPARAM, _
		ByRef I_PARAMXPATH As String, _
		ByRef I_REQUEST As String, _
		ByRef I_TMPLID As String, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_MESSAGES As String, _
		ByRef E_RESULT As String, _
		ByRef E_SUBRC As Integer, _
		ByRef I_T_PARAMS As com.sap.bi.et.Communication.RSWAD.RSWEBPUB_T_PARAMETER, _
		ByRef E_T_CHAVT As com.sap.bi.et.Communication.RSWAD.RSWEBPUB_T_ATR_F4, _
		ByRef E_T_HTML As com.sap.bi.et.Communication.RSWAD.RRXW3THTML, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSWAD_PF_WEBPUBGETVH

        ' Input objects are created only when missing, so parameter metadata or parameter rows the
        ' caller supplied are sent unchanged.
        If I_PARAMMETADATA Is Nothing Then I_PARAMMETADATA = New com.sap.bi.et.Communication.RSWAD.RSZWMD_X_ITEMPARAM()
        If I_T_PARAMS Is Nothing Then I_T_PARAMS = New com.sap.bi.et.Communication.RSWAD.RSWEBPUB_T_PARAMETER()
        If E_T_CHAVT Is Nothing Then E_T_CHAVT = New com.sap.bi.et.Communication.RSWAD.RSWEBPUB_T_ATR_F4()
        If E_T_HTML Is Nothing Then E_T_HTML = New com.sap.bi.et.Communication.RSWAD.RRXW3THTML()
        If E_T_MESSAGE Is Nothing Then E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

        Try
            ' I_T_PARAMS is passed last, after all export tables, even though it sits among them
            ' in this wrapper's signature; the mapping to the generated method is by position.
            Me.pFUGR().RSWAD_PF_WEBPUBGETVH(I_CONTEXTXML, _
				I_OBJECTXML, _
				I_PARAMMETADATA, _
				I_PARAMXPATH, _
				I_REQUEST, _
				I_TMPLID, _
				E_MAX_MESSAGE_TYPE, _
				E_MESSAGES, _
				E_RESULT, _
				E_SUBRC, _
				E_T_CHAVT, _
				E_T_HTML, _
				E_T_MESSAGE, _
				I_T_PARAMS)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Value-help variant that keeps caller-supplied inputs but always returns fresh export tables.
    ''' </summary>
    Public Sub RSWAD_PF_WEBPUBGETVH_CreateET(ByRef I_CONTEXTXML As String, _
		ByRef I_OBJECTXML As String, _
		ByRef I_PARAMMETADATA As com.sap.bi.et.Communication.RSWAD.RSZWMD_X_ITEMPARAM, _
		ByRef I_PARAMXPATH As String, _
		ByRef I_REQUEST As String, _
		ByRef I_TMPLID As String, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_MESSAGES As String, _
		ByRef E_RESULT As String, _
		ByRef E_SUBRC As Integer, _
		ByRef I_T_PARAMS As com.sap.bi.et.Communication.RSWAD.RSWEBPUB_T_PARAMETER, _
		ByRef E_T_CHAVT As com.sap.bi.et.Communication.RSWAD.RSWEBPUB_T_ATR_F4, _
		ByRef E_T_HTML As com.sap.bi.et.Communication.RSWAD.RRXW3THTML, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSWAD_PF_WEBPUBGETVH_CreateET

        ' Input objects are still allocated only when missing, since replacing them would drop the
        ' caller's parameters.
        If I_PARAMMETADATA Is Nothing Then I_PARAMMETADATA = New com.sap.bi.et.Communication.RSWAD.RSZWMD_X_ITEMPARAM()
        If I_T_PARAMS Is Nothing Then I_T_PARAMS = New com.sap.bi.et.Communication.RSWAD.RSWEBPUB_T_PARAMETER()

        ' The three export tables are replaced regardless of what the caller passed, so results
        ' never mix with earlier contents held in those variables.
        E_T_CHAVT = New com.sap.bi.et.Communication.RSWAD.RSWEBPUB_T_ATR_F4()
        E_T_HTML = New com.sap.bi.et.Communication.RSWAD.RRXW3THTML()
        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

        Try
            Me.pFUGR().RSWAD_PF_WEBPUBGETVH(I_CONTEXTXML, _
				I_OBJECTXML, _
				I_PARAMMETADATA, _
				I_PARAMXPATH, _
				I_REQUEST, _
				I_TMPLID, _
				E_MAX_MESSAGE_TYPE, _
				E_MESSAGES, _
				E_RESULT, _
				E_SUBRC, _
				E_T_CHAVT, _
				E_T_HTML, _
				E_T_MESSAGE, _
				I_T_PARAMS)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Allocation-only helper that also resets I_T_PARAMS; parameters must be added after this
    ''' runs, or they are lost from the caller's variable.
    ''' </summary>
    Public Sub RSWAD_PF_WEBPUBGETVH_CreateTables(ByRef I_T_PARAMS As com.sap.bi.et.Communication.RSWAD.RSWEBPUB_T_PARAMETER, _
		ByRef E_T_CHAVT As com.sap.bi.et.Communication.RSWAD.RSWEBPUB_T_ATR_F4, _
		ByRef E_T_HTML As com.sap.bi.et.Communication.RSWAD.RRXW3THTML, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSWAD_PF_WEBPUBGETVH_CreateTables

        I_T_PARAMS = New com.sap.bi.et.Communication.RSWAD.RSWEBPUB_T_PARAMETER()
        E_T_CHAVT = New com.sap.bi.et.Communication.RSWAD.RSWEBPUB_T_ATR_F4()
        E_T_HTML = New com.sap.bi.et.Communication.RSWAD.RRXW3THTML()
        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

    End Sub

    ''' <summary>
    ''' Forwards to the remote static-metadata function, which has the largest argument list here:
    ''' seven scalar inputs including a byte array, nine scalar exports and nine tables.
    ''' </summary>
    Public Sub RSWAD_STATIC_METADATA_IO(ByRef I_FEDIR_ROOT As String, _
		ByRef I_LANGPREF As String, _
		ByRef I_MDDATA As Byte(), _
		ByRef I_REQUESTSTRING As String, _
		ByRef I_TIMESTAMP As String, _
		ByRef I_VERSION As String, _
		ByRef I_RELEASE As String, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_MDDATA As Byte(), _
		ByRef E_MDDATALEN As Integer, _
		ByRef E_MDSTRING As String, _
		ByRef E_MDTEXT As String, _
		ByRef E_MDXML As String, _
		ByRef E_SUBRC As Integer, _
		ByRef E_TIMESTAMP As String, _
		ByRef E_VERSION As String, _
		ByRef C_T_MDDATA As com.sap.bi.et.Communication.RSWAD.TBL4096Table, _
		ByRef E_T_FIXVAL As com.sap.bi.et.Communication.RSWAD.RRXW1_FIXVALTable, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE, _
		ByRef E_T_MIME As com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME, _
		ByRef E_T_RETURN As com.sap.bi.et.Communication.RSWAD.BAPIRET2Table, _
		ByRef E_T_SMIME_DATA As com.sap.bi.et.Communication.RSWAD.RRXW3THTML, _
		ByRef E_T_SMIME_ENTRIES As com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME, _
		ByRef E_T_XMIME_DATA As com.sap.bi.et.Communication.RSWAD.RSZW_T_BLOBDATA, _
		ByRef E_T_XMIME_ENTRIES As com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME) Implements IRSWAD.RSWAD_STATIC_METADATA_IO

        ' Each table is created only when the caller passed Nothing; C_T_MDDATA is the one
        ' changing table, so its caller rows are kept and sent.
        If C_T_MDDATA Is Nothing Then C_T_MDDATA = New com.sap.bi.et.Communication.RSWAD.TBL4096Table()
        If E_T_FIXVAL Is Nothing Then E_T_FIXVAL = New com.sap.bi.et.Communication.RSWAD.RRXW1_FIXVALTable()
        If E_T_MESSAGE Is Nothing Then E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()
        If E_T_MIME Is Nothing Then E_T_MIME = New com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME()
        If E_T_RETURN Is Nothing Then E_T_RETURN = New com.sap.bi.et.Communication.RSWAD.BAPIRET2Table()
        If E_T_SMIME_DATA Is Nothing Then E_T_SMIME_DATA = New com.sap.bi.et.Communication.RSWAD.RRXW3THTML()
        If E_T_SMIME_ENTRIES Is Nothing Then E_T_SMIME_ENTRIES = New com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME()
        If E_T_XMIME_DATA Is Nothing Then E_T_XMIME_DATA = New com.sap.bi.et.Communication.RSWAD.RSZW_T_BLOBDATA()
        If E_T_XMIME_ENTRIES Is Nothing Then E_T_XMIME_ENTRIES = New com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME()

        Try
            ' I_RELEASE is passed fourth here, right after I_MDDATA, while it is the last input in
            ' this wrapper's signature; the generated method's order must be kept when editing
            ' either list.
            Me.pFUGR().RSWAD_STATIC_METADATA_IO(I_FEDIR_ROOT, _
				I_LANGPREF, _
				I_MDDATA, _
				I_RELEASE, _
				I_REQUESTSTRING, _
				I_TIMESTAMP, _
				I_VERSION, _
				E_MAX_MESSAGE_TYPE, _
				E_MDDATA, _
				E_MDDATALEN, _
				E_MDSTRING, _
				E_MDTEXT, _
				E_MDXML, _
				E_SUBRC, _
				E_TIMESTAMP, _
				E_VERSION, _
				C_T_MDDATA, _
				E_T_FIXVAL, _
				E_T_MESSAGE, _
				E_T_MIME, _
				E_T_RETURN, _
				E_T_SMIME_DATA, _
				E_T_SMIME_ENTRIES, _
				E_T_XMIME_DATA, _
				E_T_XMIME_ENTRIES)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Static-metadata variant that keeps the changing C_T_MDDATA table but replaces all eight
    ''' export tables before the call.
    ''' </summary>
    Public Sub RSWAD_STATIC_METADATA_IO_CreateET(ByRef I_FEDIR_ROOT As String, _
		ByRef I_LANGPREF As String, _
		ByRef I_MDDATA As Byte(), _
		ByRef I_REQUESTSTRING As String, _
		ByRef I_TIMESTAMP As String, _
		ByRef I_VERSION As String, _
		ByRef I_RELEASE As String, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_MDDATA As Byte(), _
		ByRef E_MDDATALEN As Integer, _
		ByRef E_MDSTRING As String, _
		ByRef E_MDTEXT As String, _
		ByRef E_MDXML As String, _
		ByRef E_SUBRC As Integer, _
		ByRef E_TIMESTAMP As String, _
		ByRef E_VERSION As String, _
		ByRef C_T_MDDATA As com.sap.bi.et.Communication.RSWAD.TBL4096Table, _
		ByRef E_T_FIXVAL As com.sap.bi.et.Communication.RSWAD.RRXW1_FIXVALTable, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE, _
		ByRef E_T_MIME As com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME, _
		ByRef E_T_RETURN As com.sap.bi.et.Communication.RSWAD.BAPIRET2Table, _
		ByRef E_T_SMIME_DATA As com.sap.bi.et.Communication.RSWAD.RRXW3THTML, _
		ByRef E_T_SMIME_ENTRIES As com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME, _
		ByRef E_T_XMIME_DATA As com.sap.bi.et.Communication.RSWAD.RSZW_T_BLOBDATA, _
		ByRef E_T_XMIME_ENTRIES As com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME) Implements IRSWAD.RSWAD_STATIC_METADATA_IO_CreateET

        ' C_T_MDDATA can carry data in, so it is the only table here left as the caller passed it
        ' when not Nothing.
        If C_T_MDDATA Is Nothing Then C_T_MDDATA = New com.sap.bi.et.Communication.RSWAD.TBL4096Table()

        ' Eight tables follow, each replaced without a check because they only carry results out.
        E_T_FIXVAL = New com.sap.bi.et.Communication.RSWAD.RRXW1_FIXVALTable()
        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()
        E_T_MIME = New com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME()
        E_T_RETURN = New com.sap.bi.et.Communication.RSWAD.BAPIRET2Table()
        E_T_SMIME_DATA = New com.sap.bi.et.Communication.RSWAD.RRXW3THTML()
        E_T_SMIME_ENTRIES = New com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME()
        E_T_XMIME_DATA = New com.sap.bi.et.Communication.RSWAD.RSZW_T_BLOBDATA()
        E_T_XMIME_ENTRIES = New com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME()

        Try
            ' Uses the same positional mapping as the plain static-metadata call, including
            ' I_RELEASE placed after I_MDDATA.
            Me.pFUGR().RSWAD_STATIC_METADATA_IO(I_FEDIR_ROOT, _
				I_LANGPREF, _
				I_MDDATA, _
				I_RELEASE, _
				I_REQUESTSTRING, _
				I_TIMESTAMP, _
				I_VERSION, _
				E_MAX_MESSAGE_TYPE, _
				E_MDDATA, _
				E_MDDATALEN, _
				E_MDSTRING, _
				E_MDTEXT, _
				E_MDXML, _
				E_SUBRC, _
				E_TIMESTAMP, _
				E_VERSION, _
				C_T_MDDATA, _
				E_T_FIXVAL, _
				E_T_MESSAGE, _
				E_T_MIME, _
				E_T_RETURN, _
				E_T_SMIME_DATA, _
				E_T_SMIME_ENTRIES, _
				E_T_XMIME_DATA, _
				E_T_XMIME_ENTRIES)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Allocation-only helper that resets all nine tables, C_T_MDDATA included, without any remote
    ''' call.
    ''' </summary>
    Public Sub RSWAD_STATIC_METADATA_IO_CreateTables(ByRef C_T_MDDATA As com.sap.bi.et.Communication.RSWAD.TBL4096Table, _
		ByRef E_T_FIXVAL As com.sap.bi.et.Communication.RSWAD.RRXW1_FIXVALTable, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE, _
		ByRef E_T_MIME As com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME, _
		ByRef E_T_RETURN As com.sap.bi.et.Communication.RSWAD.BAPIRET2Table, _
		ByRef E_T_SMIME_DATA As com.sap.bi.et.Communication.RSWAD.RRXW3THTML, _
		ByRef E_T_SMIME_ENTRIES As com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME, _
		ByRef E_T_XMIME_DATA As com.sap.bi.et.Communication.RSWAD.RSZW_T_BLOBDATA, _
		ByRef E_T_XMIME_ENTRIES As com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME) Implements IRSWAD.RSWAD_STATIC_METADATA_IO_CreateTables

        ' Resetting C_T_MDDATA here means any rows meant for the remote side must be added after
        ' this helper runs.
        C_T_MDDATA = New com.sap.bi.et.Communication.RSWAD.TBL4096Table()
        E_T_FIXVAL = New com.sap.bi.et.Communication.RSWAD.RRXW1_FIXVALTable()
        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()
        E_T_MIME = New com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME()
        E_T_RETURN = New com.sap.bi.et.Communication.RSWAD.BAPIRET2Table()
        E_T_SMIME_DATA = New com.sap.bi.et.Communication.RSWAD.RRXW3THTML()
        E_T_SMIME_ENTRIES = New com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME()
        E_T_XMIME_DATA = New com.sap.bi.et.Communication.RSWAD.RSZW_T_BLOBDATA()
        E_T_XMIME_ENTRIES = New com.sap.bi.et.Communication.RSWAD.RSZWMD_TX_MIME()

    End Sub

    ''' <summary>
    ''' Forwards to the remote transform function; three string inputs go in, and ten numbered data
    ''' strings, a pattern, a return code and the message table come back.
    ''' </summary>
    Public Sub RSWAD_TRANSFORM_DATA_GET(ByRef I_COMPLETED As String, _
		ByRef I_TRANSFORMNAME As String, _
		ByRef I_TRANSFORMTYPE As String, _
		ByRef E_DATA0 As String, _
		ByRef E_DATA1 As String, _
		ByRef E_DATA2 As String, _
		ByRef E_DATA3 As String, _
		ByRef E_DATA4 As String, _
		ByRef E_DATA5 As String, _
		ByRef E_DATA6 As String, _
		ByRef E_DATA7 As String, _
		ByRef E_DATA8 As String, _
		ByRef E_DATA9 As String, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_PATTERN As String, _
		ByRef E_SUBRC As Integer, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSWAD_TRANSFORM_DATA_GET

        ' The message table is the only reference-type table in this call, so it is the only
        ' argument that gets a Nothing check.
        If E_T_MESSAGE Is Nothing Then E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

        Try
            ' Arguments line up in the same order as this wrapper's signature.
            Me.pFUGR().RSWAD_TRANSFORM_DATA_GET(I_COMPLETED, _
				I_TRANSFORMNAME, _
				I_TRANSFORMTYPE, _
				E_DATA0, _
				E_DATA1, _
				E_DATA2, _
				E_DATA3, _
				E_DATA4, _
				E_DATA5, _
				E_DATA6, _
				E_DATA7, _
				E_DATA8, _
				E_DATA9, _
				E_MAX_MESSAGE_TYPE, _
				E_PATTERN, _
				E_SUBRC, _
				E_T_MESSAGE)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Transform variant that always replaces the message table before the call; the scalar
    ''' arguments are handled exactly as in the plain variant.
    ''' </summary>
    Public Sub RSWAD_TRANSFORM_DATA_GET_CreateET(ByRef I_COMPLETED As String, _
		ByRef I_TRANSFORMNAME As String, _
		ByRef I_TRANSFORMTYPE As String, _
		ByRef E_DATA0 As String, _
		ByRef E_DATA1 As String, _
		ByRef E_DATA2 As String, _
		ByRef E_DATA3 As String, _
		ByRef E_DATA4 As String, _
		ByRef E_DATA5 As String, _
		ByRef E_DATA6 As String, _
		ByRef E_DATA7 As String, _
		ByRef E_DATA8 As String, _
		ByRef E_DATA9 As String, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_PATTERN As String, _
		ByRef E_SUBRC As Integer, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSWAD_TRANSFORM_DATA_GET_CreateET

        ' Any message table the caller held in this variable is dropped in favour of a new empty
        ' one.
        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

        Try
            Me.pFUGR().RSWAD_TRANSFORM_DATA_GET(I_COMPLETED, _
				I_TRANSFORMNAME, _
				I_TRANSFORMTYPE, _
				E_DATA0, _
				E_DATA1, _
				E_DATA2, _
				E_DATA3, _
				E_DATA4, _
				E_DATA5, _
				E_DATA6, _
				E_DATA7, _
				E_DATA8, _
				E_DATA9, _
				E_MAX_MESSAGE_TYPE, _
				E_PATTERN, _
				E_SUBRC, _
				E_T_MESSAGE)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Allocation-only helper for the transform call, building just the message table.
    ''' </summary>
    Public Sub RSWAD_TRANSFORM_DATA_GET_CreateTables(ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSWAD_TRANSFORM_DATA_GET_CreateTables

        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

    End Sub

    ''' <summary>
    ''' Forwards to the remote service-call function; six string inputs are sent and the results
    ''' come back as strings plus the message table.
    ''' </summary>
    Public Sub RSWAD_WEBPUB_CALL_SERVICE(ByRef I_ACTION As String, _
		ByRef I_CONTEXTDESCRIPTION As String, _
		ByRef I_CONTEXTFRAGMENT As String, _
		ByRef I_NODEFRAGMENT As String, _
		ByRef I_TEMPLATE As String, _
		ByRef I_TMPLID As String, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_MESSAGES As String, _
		ByRef E_RESULT As String, _
		ByRef E_SUBRC As Integer, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSWAD_WEBPUB_CALL_SERVICE

        ' Only the message table needs allocating; all other arguments are strings or an integer.
        If E_T_MESSAGE Is Nothing Then E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

        Try
            ' Positional order here matches the wrapper's own signature.
            Me.pFUGR().RSWAD_WEBPUB_CALL_SERVICE(I_ACTION, _
				I_CONTEXTDESCRIPTION, _
				I_CONTEXTFRAGMENT, _
				I_NODEFRAGMENT, _
				I_TEMPLATE, _
				I_TMPLID, _
				E_MAX_MESSAGE_TYPE, _
				E_MESSAGES, _
				E_RESULT, _
				E_SUBRC, _
				E_T_MESSAGE)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Service-call variant that always supplies a fresh message table before forwarding.
    ''' </summary>
    Public Sub RSWAD_WEBPUB_CALL_SERVICE_CreateET(ByRef I_ACTION As String, _
		ByRef I_CONTEXTDESCRIPTION As String, _
		ByRef I_CONTEXTFRAGMENT As String, _
		ByRef I_NODEFRAGMENT As String, _
		ByRef I_TEMPLATE As String, _
		ByRef I_TMPLID As String, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_MESSAGES As String, _
		ByRef E_RESULT As String, _
		ByRef E_SUBRC As Integer, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSWAD_WEBPUB_CALL_SERVICE_CreateET

        ' Unconditional replacement, so the caller's earlier message table is no longer held by
        ' its variable after the call.
        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

        Try
            Me.pFUGR().RSWAD_WEBPUB_CALL_SERVICE(I_ACTION, _
				I_CONTEXTDESCRIPTION, _
				I_CONTEXTFRAGMENT, _
				I_NODEFRAGMENT, _
				I_TEMPLATE, _
				I_TMPLID, _
				E_MAX_MESSAGE_TYPE, _
				E_MESSAGES, _
				E_RESULT, _
				E_SUBRC, _
				E_T_MESSAGE)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Allocation-only helper for the service call, returning a new message table without
    ''' contacting the remote side.
    ''' </summary>
    Public Sub RSWAD_WEBPUB_CALL_SERVICE_CreateTables(ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSWAD_WEBPUB_CALL_SERVICE_CreateTables

        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

    End Sub

    ''' <summary>
    ''' Forwards to the remote template-services function; five string inputs go in and a result, a
    ''' URL, a return code, a maximum message type and the message table come back.
    ''' </summary>
    Public Sub RSWAD_TEMPLATE_SERVICES(ByRef I_ACTION As String, _
		ByRef I_EXTENDED_CHECK As String, _
		ByRef I_INPUT As String, _
		ByRef I_NO_TEXT_SUBST As String, _
		ByRef I_TMPLID As String, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_RESULT As String, _
		ByRef E_SUBRC As Integer, _
		ByRef E_URL As String, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSWAD_TEMPLATE_SERVICES

        ' The message table is created only when the caller passed Nothing, so an existing table
        ' is handed to the remote call as is.
        If E_T_MESSAGE Is Nothing Then E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

        Try
            ' Arguments follow the generated method's order, which here is the same as this
            ' wrapper's.
            Me.pFUGR().RSWAD_TEMPLATE_SERVICES(I_ACTION, _
				I_EXTENDED_CHECK, _
				I_INPUT, _
				I_NO_TEXT_SUBST, _
				I_TMPLID, _
				E_MAX_MESSAGE_TYPE, _
				E_RESULT, _
				E_SUBRC, _
				E_URL, _
				E_T_MESSAGE)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Template-services variant that replaces the message table before every call.
    ''' </summary>
    Public Sub RSWAD_TEMPLATE_SERVICES_CreateET(ByRef I_ACTION As String, _
		ByRef I_EXTENDED_CHECK As String, _
		ByRef I_INPUT As String, _
		ByRef I_NO_TEXT_SUBST As String, _
		ByRef I_TMPLID As String, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef E_RESULT As String, _
		ByRef E_SUBRC As Integer, _
		ByRef E_URL As String, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSWAD_TEMPLATE_SERVICES_CreateET

        ' The new table is written back through the ByRef parameter, so the caller ends up holding
        ' it.
        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

        Try
            Me.pFUGR().RSWAD_TEMPLATE_SERVICES(I_ACTION, _
				I_EXTENDED_CHECK, _
				I_INPUT, _
				I_NO_TEXT_SUBST, _
				I_TMPLID, _
				E_MAX_MESSAGE_TYPE, _
				E_RESULT, _
				E_SUBRC, _
				E_URL, _
				E_T_MESSAGE)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Allocation-only helper for template services; it creates the message table and makes no
    ''' remote call.
    ''' </summary>
    Public Sub RSWAD_TEMPLATE_SERVICES_CreateTables(ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSWAD_TEMPLATE_SERVICES_CreateTables

        E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

    End Sub

    ''' <summary>
    ''' Forwards to the remote transport-object check; unlike the other functions, this one has only
    ''' a plain variant, with no CreateET or CreateTables counterpart.
    ''' </summary>
    Public Sub RSBEXTR_CHECK_OBJECTS(ByRef I_SIMULATE_WRITE As String, _
		ByRef E_PACKAGE_REQUIRED As String, _
		ByRef E_REQUESTS_REQUIRED As String, _
		ByRef E_SUBRC As Integer, _
		ByRef E_MAX_MESSAGE_TYPE As String, _
		ByRef C_T_TRANSPORT_OBJECTS As com.sap.bi.et.Communication.RSWAD.RSBEXTR_T_TLOGO_TRANS, _
		ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE) Implements IRSWAD.RSBEXTR_CHECK_OBJECTS

        ' C_T_TRANSPORT_OBJECTS is a changing table, so an existing one keeps the objects the
        ' caller listed for the check.
        If C_T_TRANSPORT_OBJECTS Is Nothing Then C_T_TRANSPORT_OBJECTS = New com.sap.bi.et.Communication.RSWAD.RSBEXTR_T_TLOGO_TRANS()
        If E_T_MESSAGE Is Nothing Then E_T_MESSAGE = New com.sap.bi.et.Communication.RSWAD.BICS_PROV_T_MESSAGE()

        Try
            ' E_MAX_MESSAGE_TYPE is passed right after the input, ahead of E_PACKAGE_REQUIRED,
            ' whereas it is the last scalar export in this wrapper's signature; the generated
            ' method's order must be kept.
            Me.pFUGR().RSBEXTR_CHECK_OBJECTS(I_SIMULATE_WRITE, _
				E_MAX_MESSAGE_TYPE, _
				E_PACKAGE_REQUIRED, _
				E_REQUESTS_REQUIRED, _
				E_SUBRC, _
				C_T_TRANSPORT_OBJECTS, _
				E_T_MESSAGE)

        Catch ex As Exception
            ' execute exception handling
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub

End Class
