' Stand-in for the RFC connector (SAP.Middleware.Connector): destinations, their manager, the
' partner's system attributes, tracing and stateful sessions. The partner is the stand-in back
' end (StandInBackend.vb) in this process.
Namespace SAP.Middleware.Connector

    Public Class RfcDestinationManager

        ''' <summary>
        ''' Logs on with the parameters and returns the destination; Nothing where they lack what a
        ''' logon needs (no user; no password, ticket or SNC).
        ''' </summary>
        Public Shared Function GetDestination(ByVal iParameters As RfcConfigParameters) As RfcDestination
            If iParameters.Value("USER") = "" Then Return Nothing
            If iParameters.Value("PASSWD") = "" AndAlso iParameters.Value("MYSAPSSO2") = "" AndAlso iParameters.Value("SNC_MODE") <> "1" Then Return Nothing
            Dim lDestination As New RfcDestination(iParameters)
            lDestination.Open()
            Return lDestination
        End Function

    End Class

    Public Class RfcDestination

        Private ReadOnly mParameters As RfcConfigParameters

        Friend Sub New(ByVal iParameters As RfcConfigParameters)
            mParameters = iParameters
        End Sub

        Public ReadOnly Property Parameters() As RfcConfigParameters
            Get
                Return mParameters
            End Get
        End Property

        Public ReadOnly Property AppServerHost() As String
            Get
                Return mParameters.Value("ASHOST")
            End Get
        End Property

        Public ReadOnly Property Codepage() As String
            Get
                Return If(mParameters.Value("CODEPAGE") = "", "4110", mParameters.Value("CODEPAGE"))
            End Get
        End Property

        Public ReadOnly Property SystemAttributes() As RfcSystemAttributes
            Get
                Return New RfcSystemAttributes(Me)
            End Get
        End Property

        ''' <summary>Looks the function up on the partner; RfcFunctionNotFoundException where it has none.</summary>
        Public Function CreateFunction(ByVal iName As String) As RfcFunction
            If Not StandIn.StandInBackend.FunctionExists(iName) Then Throw New RfcFunctionNotFoundException(iName)
            Return New RfcFunction(iName)
        End Function

        ''' <summary>Logs on, retrying once with a refreshed ticket where a ticket is refused.</summary>
        Friend Sub Open()
            StandIn.StandInBackend.CheckHost(AppServerHost)
            Try
                StandIn.StandInBackend.Logon(mParameters)
            Catch ex As RfcLogonException
                If mParameters.Value("PASSWD") <> "" OrElse mParameters.Value("MYSAPSSO2") = "" Then Throw
                mParameters.UpdateSSO2Ticket()
                StandIn.StandInBackend.Logon(mParameters)
            End Try
        End Sub

        Friend Sub Invoke(ByVal iFunction As RfcFunction)
            Open()
            RfcTrace.Write(Me, iFunction)
            StandIn.StandInBackend.Invoke(Me, iFunction)
        End Sub

    End Class

    Public Class RfcSystemAttributes

        Private ReadOnly mDestination As RfcDestination

        Friend Sub New(ByVal iDestination As RfcDestination)
            mDestination = iDestination
        End Sub

        Public ReadOnly Property CodePage() As String
            Get
                Return mDestination.Codepage
            End Get
        End Property

        Public ReadOnly Property PartnerCodePage() As String
            Get
                Return mDestination.Codepage
            End Get
        End Property

        Public ReadOnly Property PartnerHost() As String
            Get
                Return mDestination.AppServerHost
            End Get
        End Property

        Public ReadOnly Property SystemNumber() As String
            Get
                Return mDestination.Parameters.Value("SYSNR")
            End Get
        End Property

        Public ReadOnly Property PartnerRelease() As String
            Get
                Return StandIn.StandInBackend.Release
            End Get
        End Property

        Public ReadOnly Property KernelRelease() As String
            Get
                Return StandIn.StandInBackend.Release
            End Get
        End Property

    End Class

    ''' <summary>Traces calls into a file in TraceDirectory while a level is set, globally or by the TRACE parameter.</summary>
    Public Class RfcTrace

        Public Shared Property DefaultTraceLevel As Integer
        Public Shared Property TraceDirectory As String

        Friend Shared Sub Write(ByVal iDestination As RfcDestination, ByVal iFunction As RfcFunction)
            Dim lLevel As String = iDestination.Parameters.Value("TRACE")
            If DefaultTraceLevel = 0 AndAlso (lLevel = "" OrElse lLevel = "0" OrElse lLevel = "NOTRACE") Then Return
            Dim lFolder As String = If(String.IsNullOrEmpty(TraceDirectory), IO.Path.GetTempPath(), TraceDirectory)
            IO.Directory.CreateDirectory(lFolder)
            IO.File.AppendAllText(IO.Path.Combine(lFolder, "rfc" & Process.GetCurrentProcess().Id & ".trc"),
                                  DateTime.Now.ToString("s") & " " & iDestination.AppServerHost & " CALL " & iFunction.Name & " " & String.Join(",", iFunction.Names) & Environment.NewLine)
        End Sub

    End Class

    Public Interface ISessionProvider
        ''' <summary>The id of the session the calling code runs in.</summary>
        Function GetCurrentSession() As String
    End Interface

    ''' <summary>Stateful contexts: a destination's context belongs to the session that began it.</summary>
    Public Class RfcSessionManager

        Private Shared mProvider As ISessionProvider
        Private Shared ReadOnly mContexts As New Dictionary(Of RfcDestination, String)

        Public Shared Sub RegisterSessionProvider(ByVal iProvider As ISessionProvider)
            mProvider = iProvider
        End Sub

        Public Shared Sub UnregisterSessionProvider(ByVal iProvider As ISessionProvider)
            If mProvider Is iProvider Then mProvider = Nothing
        End Sub

        Public Shared Sub BeginContext(ByVal iDestination As RfcDestination)
            If mProvider Is Nothing Then Throw New RfcInvalidStateException("No session provider is registered.")
            mContexts(iDestination) = mProvider.GetCurrentSession()
        End Sub

        Public Shared Sub EndContext(ByVal iDestination As RfcDestination)
            mContexts.Remove(iDestination)
        End Sub

    End Class

End Namespace
