' Wraps the RSAH remote function calls behind the IRSAH interface by forwarding each one to a
' single shared generated proxy, BExGeneratedRSAH. The SAPConnection setter points that proxy at a
' system by copying the connection's NCoDestination onto it. Each wrapper catches any exception
' from the proxy and passes it to BExRfcErrorHandling.ThrowBExRfcException, so every call reports
' errors through the same handler. The _CreateET methods repeat their plain counterpart, except
' RSAH_DISPLAY_REPORT_F4_CreateET, which always starts from a new table. The _CreateTables methods
' only hand back fresh table objects, and they are empty where the call takes no tables.
Imports com.sap.bi.et.Communication.rsah
Imports com.sap.bi.et.applicationhost


Friend Class RSAHrfc
    Implements IRSAH

#Region " Connection Handling "

    ''' <summary>
    ''' Shared, so every RSAHrfc instance reads and writes the same connection, and setting
    ''' SAPConnection through one instance changes it for all of them.
    ''' </summary>
    Private Shared mConnection As BExSAPConnection
    ''' <summary>
    ''' One proxy is shared by all instances and is created once, when the class is first used; only
    ''' the SAPConnection setter changes its NCoDestination.
    ''' </summary>
    Private Shared mFUGR As New BExGeneratedRSAH
    ''' <summary>
    ''' Instance accessor over the shared proxy; every wrapper below reaches the proxy through it.
    ''' </summary>
    Private Function pFUGR() As BExGeneratedRSAH
        Return mFUGR
    End Function

    Public Property SAPConnection() As BExSAPConnection Implements IRSAH.SAPConnection
        Set(ByVal Value As BExSAPConnection)
            ' The connection is stored first and then its destination is mirrored onto the proxy;
            ' passing Nothing clears both and leaves the proxy with no destination.
            mConnection = Value

            If Value Is Nothing Then mFUGR.NCoDestination = Nothing _
              Else mFUGR.NCoDestination = mConnection.NCoDestination
        End Set

        Get
            Return mConnection
        End Get
    End Property


#End Region

    ''' <summary>
    ''' Delegates to the shared Prepare, so instance callers and shared callers run the same step.
    ''' </summary>
    Public Sub InitPrepare() Implements IRSAH.InitPrepare
        Prepare()
    End Sub

    Public Shared Sub Prepare()
        Dim tT_VAR As New RSAH.RRX_VARTable
        tT_VAR.Clear()
    End Sub
    Public Sub RSAH_LAUNCH_EXCEL(ByRef I_GENUNIID As String, ByRef I_OBJVERS As String, ByRef I_WORKBOOKID As String, ByRef I_T_VAR As RSAH.RRX_VARTable) Implements IRSAH.RSAH_LAUNCH_EXCEL
        ' A caller that passes Nothing gets a new empty table back through the ByRef parameter, so
        ' the proxy is never handed a null variable table.
        If I_T_VAR Is Nothing Then
            I_T_VAR = New RSAH.RRX_VARTable
        End If
        Try
            ' The second argument is a fixed "X" flag that callers cannot change; the other
            ' arguments are passed through by reference.
            pFUGR.RSAH_LAUNCH_EXCEL(I_GENUNIID, "X", I_OBJVERS, I_WORKBOOKID, I_T_VAR)
        Catch ex As System.Exception
            ' Every wrapper routes failures through this one handler and passes the original
            ' exception to it unchanged.
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    Public Sub RSAH_LAUNCH_EXCEL_CreateET(ByRef I_GENUNIID As String, ByRef I_OBJVERS As String, ByRef I_WORKBOOKID As String, ByRef I_T_VAR As RSAH.RRX_VARTable) Implements IRSAH.RSAH_LAUNCH_EXCEL_CreateET
        If I_T_VAR Is Nothing Then
            I_T_VAR = New RSAH.RRX_VARTable
        End If
        Try
            ' Same call as RSAH_LAUNCH_EXCEL, including the null guard and the fixed "X" flag.
            pFUGR.RSAH_LAUNCH_EXCEL(I_GENUNIID, "X", I_OBJVERS, I_WORKBOOKID, I_T_VAR)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    Public Sub RSAH_LAUNCH_EXCEL_CreateTables(ByRef I_T_VAR As RSAH.RRX_VARTable) Implements IRSAH.RSAH_LAUNCH_EXCEL_CreateTables
        ' Always replaces the caller's variable with a new empty table, discarding any table it
        ' held before.
        I_T_VAR = New RSAH.RRX_VARTable
    End Sub
    '
    ' Integrates RFCs for all available BAPIs
    '
    Public Sub RSAH_GET_ROUTING_INFO(ByRef E_DECORATE_GWHOST As String, ByRef E_DECORATE_GWSERVICE As String) Implements IRSAH.RSAH_GET_ROUTING_INFO
        Try
            ' Host and service are handed to the proxy by reference and go back to the caller
            ' unchecked, even if they are empty.
            pFUGR.RSAH_GET_ROUTING_INFO(E_DECORATE_GWHOST, E_DECORATE_GWSERVICE)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    Public Sub RSAH_GET_ROUTING_INFO_CreateET(ByRef E_DECORATE_GWHOST As String, ByRef E_DECORATE_GWSERVICE As String) Implements IRSAH.RSAH_GET_ROUTING_INFO_CreateET
        Try
            pFUGR.RSAH_GET_ROUTING_INFO(E_DECORATE_GWHOST, E_DECORATE_GWSERVICE)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The routing call has no table parameters, so there is nothing to create and the body is
    ''' empty.
    ''' </summary>
    Public Sub RSAH_GET_ROUTING_INFO_CreateTables() Implements IRSAH.RSAH_GET_ROUTING_INFO_CreateTables
    End Sub
    '
    ' Integrates RFCs for all available BAPIs
    '
    Public Sub RSAH_DISPLAY_REPORT_F4(ByRef I_TITLE As String, ByRef E_SUBRC As Integer, ByRef E_T_GENUNIID As RSAH.W3HTMLTable) Implements IRSAH.RSAH_DISPLAY_REPORT_F4
        ' Keeps a table the caller already supplied and creates one only when given Nothing;
        ' E_SUBRC is passed through without being checked.
        If E_T_GENUNIID Is Nothing Then
            E_T_GENUNIID = New RSAH.W3HTMLTable
        End If
        Try
            pFUGR.RSAH_DISPLAY_REPORT_F4(I_TITLE, E_SUBRC, E_T_GENUNIID)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    Public Sub RSAH_DISPLAY_REPORT_F4_CreateET(ByRef I_TITLE As String, ByRef E_SUBRC As Integer, ByRef E_T_GENUNIID As RSAH.W3HTMLTable) Implements IRSAH.RSAH_DISPLAY_REPORT_F4_CreateET
        ' Unlike RSAH_DISPLAY_REPORT_F4, this always starts from a new empty table. Rows in the
        ' caller's table are therefore not sent, and the caller's variable ends up pointing at the
        ' new table.
        E_T_GENUNIID = New RSAH.W3HTMLTable
        Try
            pFUGR.RSAH_DISPLAY_REPORT_F4(I_TITLE, E_SUBRC, E_T_GENUNIID)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    Public Sub RSAH_DISPLAY_REPORT_F4_CreateTables(ByRef E_T_GENUNIID As RSAH.W3HTMLTable) Implements IRSAH.RSAH_DISPLAY_REPORT_F4_CreateTables
        ' Replaces the caller's variable with an empty table, in the same way
        ' RSAH_LAUNCH_EXCEL_CreateTables does for the variable table.
        E_T_GENUNIID = New RSAH.W3HTMLTable
    End Sub
    '
    ' Integrates RFCs for all available BAPIs
    '
    Public Sub RSAH_BIW_SERVER(ByRef CLIENT As String, ByRef LANGU As String, ByRef USER As String) Implements IRSAH.RSAH_BIW_SERVER
        Try
            ' Client, language and user are passed by reference to the proxy with no checks or
            ' defaults applied.
            pFUGR.RSAH_BIW_SERVER(CLIENT, LANGU, USER)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    Public Sub RSAH_BIW_SERVER_CreateET(ByRef CLIENT As String, ByRef LANGU As String, ByRef USER As String) Implements IRSAH.RSAH_BIW_SERVER_CreateET
        Try
            pFUGR.RSAH_BIW_SERVER(CLIENT, LANGU, USER)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This call takes no table parameters, so the body is empty.
    ''' </summary>
    Public Sub RSAH_BIW_SERVER_CreateTables() Implements IRSAH.RSAH_BIW_SERVER_CreateTables
    End Sub
    '
    ' Integrates RFCs for all available BAPIs
    '
    Public Sub RSAH_ENSURE_GUI_VISIBLE(ByRef SWITCH As String) Implements IRSAH.RSAH_ENSURE_GUI_VISIBLE
        Try
            ' The SWITCH value goes to the proxy as given; nothing is checked or mapped here.
            pFUGR.RSAH_ENSURE_GUI_VISIBLE(SWITCH)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    Public Sub RSAH_ENSURE_GUI_VISIBLE_CreateET(ByRef SWITCH As String) Implements IRSAH.RSAH_ENSURE_GUI_VISIBLE_CreateET
        Try
            pFUGR.RSAH_ENSURE_GUI_VISIBLE(SWITCH)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    Public Sub RSAH_ENSURE_GUI_VISIBLE_CreateTables() Implements IRSAH.RSAH_ENSURE_GUI_VISIBLE_CreateTables
    End Sub
    '
    ' Integrates RFCs for all available BAPIs
    '
    Public Sub RSAH_LAUNCH_TRANSACTION_SLAVE(ByRef TRANSACTION As String) Implements IRSAH.RSAH_LAUNCH_TRANSACTION_SLAVE
        Try
            ' Passes the transaction code unchanged; it differs from
            ' RSAH_LAUNCH_TRANSACTION_MASTER only in which proxy method it calls.
            pFUGR.RSAH_LAUNCH_TRANSACTION_SLAVE(TRANSACTION)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    Public Sub RSAH_LAUNCH_TRANSACTION_SLAVE_CreateET(ByRef TRANSACTION As String) Implements IRSAH.RSAH_LAUNCH_TRANSACTION_SLAVE_CreateET
        Try
            pFUGR.RSAH_LAUNCH_TRANSACTION_SLAVE(TRANSACTION)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    Public Sub RSAH_LAUNCH_TRANSACTION_SLAVE_CreateTables() Implements IRSAH.RSAH_LAUNCH_TRANSACTION_SLAVE_CreateTables
    End Sub
    '
    ' Integrates RFCs for all available BAPIs
    '
    Public Sub RSAH_LAUNCH_TRANSACTION_MASTER(ByRef TRANSACTION As String) Implements IRSAH.RSAH_LAUNCH_TRANSACTION_MASTER
        Try
            pFUGR.RSAH_LAUNCH_TRANSACTION_MASTER(TRANSACTION)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    Public Sub RSAH_LAUNCH_TRANSACTION_MASTER_CreateET(ByRef TRANSACTION As String) Implements IRSAH.RSAH_LAUNCH_TRANSACTION_MASTER_CreateET
        Try
            pFUGR.RSAH_LAUNCH_TRANSACTION_MASTER(TRANSACTION)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    Public Sub RSAH_LAUNCH_TRANSACTION_MASTER_CreateTables() Implements IRSAH.RSAH_LAUNCH_TRANSACTION_MASTER_CreateTables
    End Sub
    '
    ' Integrates RFCs for all available BAPIs
    '
    Public Sub RSAH_BIW_CALL_SERVER(ByRef GWHOST As String, ByRef GWSERV As String, ByRef PROGID As String) Implements IRSAH.RSAH_BIW_CALL_SERVER
        ' The third argument is a fixed "X" flag, while gateway host, service and program ID all
        ' come from the caller.
        Try
            'please turn on webdispatcher if enabled
            pFUGR.RSAH_BIW_CALL_SERVER(GWHOST, GWSERV, "X", PROGID)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    Public Sub RSAH_BIW_CALL_SERVER_CreateET(ByRef GWHOST As String, ByRef GWSERV As String, ByRef PROGID As String) Implements IRSAH.RSAH_BIW_CALL_SERVER_CreateET
        Try
            'please turn on webdispatcher if enabled
            pFUGR.RSAH_BIW_CALL_SERVER(GWHOST, GWSERV, "X", PROGID)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

    Public Sub RSAH_BIW_CALL_SERVER_CreateTables() Implements IRSAH.RSAH_BIW_CALL_SERVER_CreateTables
    End Sub

End Class 'RSAHrfc
