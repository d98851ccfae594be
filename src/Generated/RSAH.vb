Imports SAP.Middleware.Connector

Namespace RSAH

    ''' <summary>Proxy of function group RSAH (application host: launching the frontend and the GUI).</summary>
    Public Class BExGeneratedRSAH
        Inherits BExGeneratedFunctionGroup

        ''' <summary>
        ''' Sends the four scalar imports and the variable table, runs the remote function, then
        ''' passes I_T_VAR to GetTable as well, so the table is both input and output. Because the
        ''' argument is ByRef, GetTable works on the caller's own variable after the call.
        ''' </summary>
        Public Sub RSAH_LAUNCH_EXCEL(ByVal I_GENUNIID As String, ByVal I_NEW_SESSION As String, ByVal I_OBJVERS As String, ByVal I_WORKBOOKID As String, ByRef I_T_VAR As RRX_VARTable)
            Dim lFunction As RfcFunction = CreateFunction("RSAH_LAUNCH_EXCEL")
            SetValue(lFunction, "I_GENUNIID", I_GENUNIID)
            SetValue(lFunction, "I_NEW_SESSION", I_NEW_SESSION)
            SetValue(lFunction, "I_OBJVERS", I_OBJVERS)
            SetValue(lFunction, "I_WORKBOOKID", I_WORKBOOKID)
            SetTable(lFunction, "I_T_VAR", I_T_VAR)
            Invoke(lFunction)
            GetTable(lFunction, "I_T_VAR", I_T_VAR)
        End Sub

        ''' <summary>
        ''' Takes no imports. It only invokes the remote function and then copies the two export
        ''' strings into the ByRef arguments. Those assignments run only after Invoke returns, so if
        ''' Invoke throws, the caller's variables keep the values they had.
        ''' </summary>
        Public Sub RSAH_GET_ROUTING_INFO(ByRef E_DECORATE_GWHOST As String, ByRef E_DECORATE_GWSERVICE As String)
            Dim lFunction As RfcFunction = CreateFunction("RSAH_GET_ROUTING_INFO")
            Invoke(lFunction)
            E_DECORATE_GWHOST = lFunction.GetString("E_DECORATE_GWHOST")
            E_DECORATE_GWSERVICE = lFunction.GetString("E_DECORATE_GWSERVICE")
        End Sub

        ''' <summary>
        ''' E_T_GENUNIID goes to SetTable before the call, so any rows already in it are sent, and
        ''' it is passed to GetTable afterwards. E_SUBRC is read with GetInt only once Invoke has
        ''' returned.
        ''' </summary>
        Public Sub RSAH_DISPLAY_REPORT_F4(ByVal I_TITLE As String, ByRef E_SUBRC As Integer, ByRef E_T_GENUNIID As W3HTMLTable)
            Dim lFunction As RfcFunction = CreateFunction("RSAH_DISPLAY_REPORT_F4")
            SetValue(lFunction, "I_TITLE", I_TITLE)
            SetTable(lFunction, "E_T_GENUNIID", E_T_GENUNIID)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_GENUNIID", E_T_GENUNIID)
        End Sub

        ''' <summary>
        ''' Client, language and user are sent as plain strings and nothing is read back, so no
        ''' remote result reaches the caller through this method.
        ''' </summary>
        Public Sub RSAH_BIW_SERVER(ByVal CLIENT As String, ByVal LANGU As String, ByVal USER As String)
            Dim lFunction As RfcFunction = CreateFunction("RSAH_BIW_SERVER")
            SetValue(lFunction, "CLIENT", CLIENT)
            SetValue(lFunction, "LANGU", LANGU)
            SetValue(lFunction, "USER", USER)
            Invoke(lFunction)
        End Sub

        Public Sub RSAH_ENSURE_GUI_VISIBLE(ByVal SWITCH As String)
            Dim lFunction As RfcFunction = CreateFunction("RSAH_ENSURE_GUI_VISIBLE")
            SetValue(lFunction, "SWITCH", SWITCH)
            Invoke(lFunction)
        End Sub

        ''' <summary>
        ''' The SLAVE and MASTER variants differ only in the remote function name. Both send
        ''' TRANSACTION unchanged and read nothing back.
        ''' </summary>
        Public Sub RSAH_LAUNCH_TRANSACTION_SLAVE(ByVal TRANSACTION As String)
            Dim lFunction As RfcFunction = CreateFunction("RSAH_LAUNCH_TRANSACTION_SLAVE")
            SetValue(lFunction, "TRANSACTION", TRANSACTION)
            Invoke(lFunction)
        End Sub

        Public Sub RSAH_LAUNCH_TRANSACTION_MASTER(ByVal TRANSACTION As String)
            Dim lFunction As RfcFunction = CreateFunction("RSAH_LAUNCH_TRANSACTION_MASTER")
            SetValue(lFunction, "TRANSACTION", TRANSACTION)
            Invoke(lFunction)
        End Sub

        ''' <summary>
        ''' All four imports, including IS_WEBDISPATCHER, are strings passed through untouched, so
        ''' the flag format is the caller's to supply.
        ''' </summary>
        Public Sub RSAH_BIW_CALL_SERVER(ByVal GWHOST As String, ByVal GWSERV As String, ByVal IS_WEBDISPATCHER As String, ByVal PROGID As String)
            Dim lFunction As RfcFunction = CreateFunction("RSAH_BIW_CALL_SERVER")
            SetValue(lFunction, "GWHOST", GWHOST)
            SetValue(lFunction, "GWSERV", GWSERV)
            SetValue(lFunction, "IS_WEBDISPATCHER", IS_WEBDISPATCHER)
            SetValue(lFunction, "PROGID", PROGID)
            Invoke(lFunction)
        End Sub

    End Class

    ''' <summary>
    ''' Row type of I_T_VAR. Every property starts as an empty string, so a row added without
    ''' setting a field carries "" rather than Nothing.
    ''' </summary>
    Public Class RRX_VAR
        Public Property VNAM As String = ""
        Public Property IOBJNM As String = ""
        Public Property SIGN As String = ""
        Public Property OPT As String = ""
        Public Property LOW As String = ""
        Public Property HIGH As String = ""
    End Class

    Public Class RRX_VARTable
        Inherits BExTable(Of RRX_VAR)
    End Class

    Public Class W3HTML
        Public Property LINE As String = ""
    End Class

    Public Class W3HTMLTable
        Inherits BExTable(Of W3HTML)
    End Class

End Namespace
