Imports System.Collections.Concurrent
Imports System.IO
Imports System.Net
Imports Microsoft.Win32
Imports SAP.Middleware.Connector
Imports Xunit

''' <summary>
''' Checks CommunicationFactory's logon entry points, log-off, the interface objects each
''' communication method hands out, the background loads of Prepare and DoInit, and ticket renewal,
''' with replies from TestBackend data sets. Dispose logs off after each test, because the factory's
''' connection and communication method are shared state. The helpers at the end support these
''' checks. Kinds names the class each interface getter gives under the current method, and
''' ForgetFrontendCheck and DeleteTexts remove registry and cache entries that would change a later
''' run. CallTypeRecorder records ticket renewals, and LineListener records trace output.
''' </summary>
Public Class LogonTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs after every test, so no connection carries over into the next one.
        CommunicationFactory.LogOff()
    End Sub

    <Fact>
    Public Sub LogOnFromVBA_ConnectsAndReadsSystemInformation()
        TestBackend.UseData()
        Assert.True(TestBackend.LogOn())
        Assert.True(CommunicationFactory.Connected)
        Dim lConnection As BExSAPConnection = CommunicationFactory.SAPConnection
        Assert.Equal("BWT", lConnection.BWSystem)
        Assert.Equal("001", lConnection.BWClient)
        Assert.Equal(TestBackend.User, lConnection.BWUser)
        Assert.Equal("EN", lConnection.BWLanguage)
        ' The HTTP prefix is built from the host in the reply, with port 8000.
        Assert.Equal("http://localhost:8000", lConnection.HttpPrefix)
    End Sub

    ''' <summary>SNC logon with explicit parameters runs every step of a logon.</summary>
    <Fact>
    Public Sub LogOnWithParameters_BySnc_RunsEveryLogonStep()
        TestBackend.UseData("Logon")
        DeleteTexts("FR")
        ' a system of its own, so its frontend check is due whoever else runs
        Dim lSystem As String = "L" & Guid.NewGuid().ToString("N").Substring(0, 2).ToUpperInvariant()
        Dim lEvents As New List(Of BExCommunicationEventArgs)
        ' The handler is kept in a variable so the same delegate can be removed in Finally.
        Dim lHandler As CommunicationFactory.MainConnectionChangedEventHandler = Sub(a) lEvents.Add(a)
        AddHandler CommunicationFactory.MainConnectionChanged, lHandler
        Try
            Dim lConnection As BExSAPConnection = CommunicationFactory.LogOnWithParameters(IntPtr.Zero, False, TestBackend.User, lSystem, "localhost", 0, "001", "FR",
                                                                                           "p:CN=" & lSystem, "9", iKeepStatInfo:=True, iTicket:="T1", iRouter:="/H")
            Assert.NotNull(lConnection)
            Assert.Same(lConnection, CommunicationFactory.SAPConnection)
            Assert.True(CommunicationFactory.Connected)
            Assert.True(CommunicationFactory.KeepStatisticInfo)
            Assert.Same(lConnection, Assert.Single(lEvents).Connection)
            Dim lParameters As RfcConfigParameters = lConnection.GetNCoDestination().Parameters
            ' An SNC logon sets SNC_MODE 1, SNC_SSO 0 and USE_SAPGUI 0 under the destination name
            ' BEx.
            Assert.Equal({"BEx", "1", "0", "0"}, {lParameters("NAME"), lParameters("SNC_MODE"), lParameters("SNC_SSO"), lParameters("USE_SAPGUI")})
            Assert.False(lParameters.ContainsKey("PASSWD"))
            ' No password is passed with SNC, and the bare router "/H" does not become a SAPROUTER
            ' parameter.
            Assert.False(lParameters.ContainsKey("SAPROUTER"))

            ' system information from the reply, the command sent with the statistics flag
            Assert.Equal({lSystem, "001", TestBackend.User, "FR", "75000"}, {lConnection.BWSystem, lConnection.BWClient, lConnection.BWUser, lConnection.BWLanguage, lConnection.ServerVersion})
            Assert.Equal("750", lConnection.CustomPropertyGet("SYSTEM_RELEASE"))
            ' iKeepStatInfo True is sent as KEEP_STATISTIC X in the command input.
            Assert.Contains("<KEEP_STATISTIC>X</KEEP_STATISTIC>", TestBackend.Received("RSR_NET_INTERFACE.GET_SYSTEM_INFORMATION").Element("I_INPUT").Value)

            ' text pool filled from the back end
            Assert.NotNull(TestBackend.Received("RSR_NET_INTERFACE.GET_TEXTS"))
            ' The French text reaches the pool from the back end because DeleteTexts removed the
            ' cached files at the start.
            Assert.Equal("Log On", BExTextPool.BWText("LOGON", "?"))

            ' frontend check: its rows reach the back end and the check date is stored
            Dim lToday As String = DateTime.Now.ToString("yyyyMMdd")
            ' The frontend check runs for this new system id and sends its rows in
            ' RSFEC_DATA_WRITE.
            Dim lWrite As XElement = TestBackend.Received("RSFEC_DATA_WRITE")
            Assert.NotNull(lWrite)
            Dim lRows As List(Of XElement) = lWrite.Element("I_T_DATA").Elements("item").ToList()
            ' Each row carries today's date and this machine's host name. Files come first, e.g.
            ' excel.exe marked not registered and BExAddin.dll marked not found, and an OS row
            ' comes last.
            Assert.True(lRows.Count > 2)
            Assert.All(lRows, Sub(r) Assert.Equal({lToday, Dns.GetHostName()}, {r.Element("CHECKDATE").Value, r.Element("HOSTNAME").Value}))
            Assert.Equal({"FI", "excel.exe", "FILE NOT REGISTERED"}, {lRows(0).Element("TYPE").Value, lRows(0).Element("FILENAME").Value, lRows(0).Element("FILEVERSION").Value})
            Assert.Equal({"FI", "BExAddin.dll", "FILE NOT FOUND"}, {lRows(2).Element("TYPE").Value, lRows(2).Element("FILENAME").Value, lRows(2).Element("FILEVERSION").Value})
            Assert.Equal("OS", lRows.Last().Element("TYPE").Value)
            ' The check date is stored per system under the current user, in the CheckDate700
            ' value.
            Using lKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\SAP\BEx\Frontend\" & lSystem)
                Assert.Equal(lToday, CStr(lKey.GetValue("CheckDate700")))
            End Using
        Finally
            RemoveHandler CommunicationFactory.MainConnectionChanged, lHandler
            ForgetFrontendCheck(lSystem)
        End Try
    End Sub

    ''' <summary>The other parameter logons, and how wrong or missing logon data ends.</summary>
    <Fact>
    Public Sub LogOnEntryPoints_EndAsTheCodeSays()
        TestBackend.UseData("Logon")
        ' wrong password and unknown host: the connector's errors reach the caller
        Assert.Throws(Of RfcLogonException)(Function() TestBackend.LogOn("wrong"))
        Assert.Throws(Of RfcCommunicationException)(Function() CommunicationFactory.LogOnFromVBA(False, TestBackend.User, TestBackend.Password, "BWT", "nohost.invalid", 0, "001", "EN", "", ""))
        ' missing logon data: no dialog for these entry points, just no connection
        Assert.False(TestBackend.LogOn(""))
        Assert.False(CommunicationFactory.LogOn4CrystalReports(False, TestBackend.User, "BWT", "localhost", 0, "001", "EN", "", "", "1100", "T1", ""))
        ' An empty parameter set and Nothing both give Nothing.
        Assert.Null(CommunicationFactory.LogOn(New BExRfcConfigParameters()))
        Assert.Null(CommunicationFactory.LogOn(CType(Nothing, RfcConfigParameters)))
        Assert.False(CommunicationFactory.Connected)
        Assert.Null(CommunicationFactory.SAPConnection)

        ' LogOn4CrystalReports by SNC reports its connection, with its own destination settings
        ' (and takes the empty router "/H/" as no router)
        Assert.True(CommunicationFactory.LogOn4CrystalReports(False, TestBackend.User, "BWT", "localhost", 0, "001", "EN", "p:CN=BWT", "9", "1100", "", "/H/"))
        Assert.True(CommunicationFactory.Connected)
        Dim lDestination As RfcDestination = CommunicationFactory.SAPConnection.GetNCoDestination()
        ' This entry point names its destination BEx4CR and uses the code page passed to it, here
        ' 1100.
        Assert.Equal({"BEx4CR", "1100"}, {lDestination.Parameters("NAME"), lDestination.Codepage})
        Assert.False(lDestination.Parameters.ContainsKey("SAPROUTER"))
        Assert.Equal("BWT", CommunicationFactory.SAPConnection.BWSystem)

        ' system information failing after the destination: Nothing, the back end blamed, no connection left
        TestBackend.Reply("RSR_NET_INTERFACE.GET_SYSTEM_INFORMATION", "<REPLY exception=""SYSTEM_FAILURE""/>")
        Dim lBackEndError As Boolean
        ' User, password and host are enough to get through the logon to the failing system
        ' information step.
        Dim lParameters As New BExRfcConfigParameters From {{"USER", TestBackend.User}, {"PASSWD", TestBackend.Password}, {"ASHOST", "localhost"}}
        Assert.Null(CommunicationFactory.LogOn(lParameters, False, False, lBackEndError))
        Assert.True(lBackEndError)
        Assert.False(CommunicationFactory.Connected)
        Assert.Null(CommunicationFactory.SAPConnection)
    End Sub

    ''' <summary>Log off ends the context, unregisters the session provider and tells the subscribers.</summary>
    <Fact>
    Public Sub LogOff_EndsTheSessionAndRaisesMainConnectionChanged()
        ' Log-off is observed through the event, the factory's state, the connection's destination
        ' and the session manager.
        TestBackend.UseData("Logon")
        Dim lParameters As New BExRfcConfigParameters From {{"USER", TestBackend.User}, {"PASSWD", TestBackend.Password}, {"ASHOST", "localhost"},
                                                            {"SYSID", "BWT"}, {"CLIENT", "001"}, {"LANG", "EN"}}
        Dim lConnection As BExSAPConnection = CommunicationFactory.LogOn(lParameters)
        Assert.NotNull(lConnection)
        ' LogOn writes USE_SAPGUI 1 into the caller's own parameter object.
        Assert.Equal("1", lParameters("USE_SAPGUI"))
        ' The destination is kept before log-off so it can be tried afterwards.
        Dim lDestination As RfcDestination = lConnection.GetNCoDestination()

        Dim lEvents As New List(Of BExCommunicationEventArgs)
        Dim lHandler As CommunicationFactory.MainConnectionChangedEventHandler = Sub(a) lEvents.Add(a)
        ' Subscribed after the logon, so only the event raised by LogOff is counted.
        AddHandler CommunicationFactory.MainConnectionChanged, lHandler
        Try
            CommunicationFactory.LogOff()
        Finally
            RemoveHandler CommunicationFactory.MainConnectionChanged, lHandler
        End Try

        ' The single event carries Nothing as the new main connection.
        Assert.Null(Assert.Single(lEvents).Connection)
        Assert.False(CommunicationFactory.Connected)
        Assert.Null(CommunicationFactory.SAPConnection)
        Assert.Null(lConnection.GetNCoDestination())
        ' no session provider is left to own a new context
        Assert.Throws(Of RfcInvalidStateException)(Sub() RfcSessionManager.BeginContext(lDestination))
    End Sub

    ''' <summary>Each communication method gives the interfaces the code names for it, bound to the connection.</summary>
    <Fact>
    Public Sub CommunicationMethods_GiveTheirInterfaces()
        TestBackend.UseData("Logon")
        Assert.True(TestBackend.LogOn())
        Dim lConnection As BExSAPConnection = CommunicationFactory.SAPConnection
        ' NCo3 is the method after a normal logon.
        Assert.Equal(CommunicationFactory.BExCommunicationMethod.NCo3, CommunicationFactory.CommunicationMethod)
        Try
            ' Under NCo3 all twelve getters give classes whose names end in rfc.
            Assert.Equal("RZX0rfc RZX2rfc RSWADrfc RRXWSrfc RSAHrfc RSR_XLS_RFCrfc RSOBJS_RFC_INTERFACErfc RS_BEX_REPORT_RFCrfc RS_MIME_BROWSER_RFCrfc RSFECrfc RSBOLAP_BICS_CONSUMERrfc RSBOLAP_BICSrfc",
                         Kinds(12))
            ' Each of the twelve interfaces is bound to the connection from the logon.
            Assert.All(New Object() {CommunicationFactory.RZX0.SAPConnection, CommunicationFactory.RZX2.SAPConnection, CommunicationFactory.RSWAD.SAPConnection,
                                     CommunicationFactory.RRXWS.SAPConnection, CommunicationFactory.RSAH.SAPConnection, CommunicationFactory.RSR_XLS_RFC.SAPConnection,
                                     CommunicationFactory.RSOBJS_RFC_INTERFACE.SAPConnection, CommunicationFactory.RS_BEX_REPORT_RFC.SAPConnection,
                                     CommunicationFactory.RS_MIME_BROWSER.SAPConnection, CommunicationFactory.RSFEC.SAPConnection,
                                     CommunicationFactory.RSBOLAP_BICS_CONSUMER.SAPConnection, CommunicationFactory.RSBOLAP_BICS.SAPConnection},
                       Sub(c) Assert.Same(lConnection, c))

            Const cNotSupported As String = "NotSupported"
            ' Under File, only RZX0 gives a class; the other nine of the first ten throw
            ' ExceptionMethodNotSupported, which Kinds reports as NotSupported.
            CommunicationFactory.SetCommunicationMethod(CommunicationFactory.BExCommunicationMethod.File)
            Assert.Equal("RZX0file" & String.Concat(Enumerable.Repeat(" " & cNotSupported, 9)), Kinds(10))
            ' Setting the property directly is checked as a second way to switch method.
            CommunicationFactory.CommunicationMethod = CommunicationFactory.BExCommunicationMethod.GUI
            Assert.Equal("RZX0gui" & String.Concat(Enumerable.Repeat(" " & cNotSupported, 9)), Kinds(10))
            CommunicationFactory.SetCommunicationMethod(CommunicationFactory.BExCommunicationMethod.SOAP)
            ' Under SOAP each of the first ten getters throws.
            Assert.Equal(String.Join(" ", Enumerable.Repeat(cNotSupported, 10)), Kinds(10))
            CommunicationFactory.SetCommunicationMethod(CommunicationFactory.BExCommunicationMethod.Standalone)
            ' Under Standalone, RZX0, RZX2 and RRXWS give classes and RSWAD gives Nothing.
            Assert.Equal("RZX0standalone RZX2standalone Nothing RRXWSstandalone" & String.Concat(Enumerable.Repeat(" " & cNotSupported, 6)), Kinds(10))
            ' InitPrepare on the Standalone RZX0 must complete without throwing.
            CommunicationFactory.RZX0.InitPrepare()
        Finally
            ' Restored in Finally, because the method is shared and later tests expect NCo3.
            CommunicationFactory.SetCommunicationMethod(CommunicationFactory.BExCommunicationMethod.NCo3)
        End Try
    End Sub

    ''' <summary>Prepare, PrepareWAD and PrepareTW load their groups to the end; DoInit runs.</summary>
    <Fact>
    Public Sub PrepareAndDoInit_Run()
        TestBackend.UseData("Logon")
        Assert.True(TestBackend.LogOn())
        Dim lListener As New LineListener
        Trace.Listeners.Add(lListener)
        Try
            ' Enum.GetValues returns an untyped Array; the cast passes every group to Prepare.
            CommunicationFactory.Prepare(CType([Enum].GetValues(GetType(CommunicationFactory.EnumFuncGroup)), CommunicationFactory.EnumFuncGroup()))
            CommunicationFactory.PrepareWAD()
            CommunicationFactory.PrepareTW()
            CommunicationFactory.DoInit()
            ' The loads finish in the background, so the test polls every 50 ms for up to 20 s
            ' until three load-done trace lines arrive, one expected from each Prepare call.
            Dim lUntil As DateTime = DateTime.Now.AddSeconds(20)
            While lListener.Lines.Where(Function(l) l.Contains("$ Prepare Load Done")).Count() < 3 AndAlso DateTime.Now < lUntil
                Threading.Thread.Sleep(50)
            End While
            ' Counted again after the loop, so a timeout fails here with the actual count.
            Assert.Equal(3, lListener.Lines.Where(Function(l) l.Contains("$ Prepare Load Done")).Count())
        Finally
            ' Trace.Listeners is shared by the whole process, so the listener is removed even on
            ' failure.
            Trace.Listeners.Remove(lListener)
        End Try
    End Sub

    ''' <summary>A refused ticket is replaced by the stored one while a function runs, and the call goes through.</summary>
    <Fact>
    Public Sub Tickets_RefusedTicketIsReplacedByTheStoredOne()
        TestBackend.UseData("Logon")
        ' CallTypeRecorder serves as the parameter set, so each ticket renewal during a call is
        ' recorded with its call type.
        Dim lParameters As New CallTypeRecorder From {{"USER", TestBackend.User}, {"MYSAPSSO2", "TICKET-1"}, {"ASHOST", "localhost"},
                                                     {"SYSID", "BWT"}, {"CLIENT", "001"}, {"LANG", "EN"}}
        Dim lConnection As BExSAPConnection = CommunicationFactory.LogOn(lParameters, False)
        Assert.NotNull(lConnection)
        ' Tickets are stored for call types 1 and 2; the logon ticket TICKET-1 matches neither.
        lConnection.SetTicket("TICKET-0", 1)
        lConnection.SetTicket("TICKET-2", 2)
        ' no function runs: call type 0, no ticket
        Assert.Equal(0, CommunicationFactory.GetCallType())
        Assert.Null(CommunicationFactory.GetTicket())

        ' The users reply has the back end accept TICKET-2, so the TICKET-1 from the logon is
        ' refused during the next call.
        TestBackend.Reply("users", "<USERS><USER name=""DEMO"" password="""" ticket=""TICKET-2""/></USERS>")
        Dim lMessages As RZX0.RRX_MESGTable = Nothing
        ' Starts at -1, so a call that never sets the return code fails the check.
        Dim lSubRc As Integer = -1
        CommunicationFactory.RZX0.rszxMessagesGet("1", lMessages, lSubRc)

        Assert.Equal(0, lSubRc)
        Assert.Equal("Stand-in back end ready", lMessages(0).TEXT)
        Assert.Equal("1", TestBackend.Received("RSZ_X_MESSAGES_GET").Element("I_LAST_N_CALLS").Value)
        ' Exactly one renewal, made while a type-2 call ran, replaced the parameter's ticket with
        ' TICKET-2.
        Assert.Equal(New Integer() {2}, lParameters.CallTypes.ToArray())
        Assert.Equal("TICKET-2", lParameters("MYSAPSSO2"))
    End Sub

#Region "Helpers"

    ''' <summary>
    ''' The order matches the class names expected in CommunicationMethods_GiveTheirInterfaces. Each
    ''' getter runs when Kinds calls it, so it reflects the communication method in force at that
    ''' moment.
    ''' </summary>
    Private Shared ReadOnly Getters() As Func(Of Object) = {
        Function() CommunicationFactory.RZX0, Function() CommunicationFactory.RZX2, Function() CommunicationFactory.RSWAD,
        Function() CommunicationFactory.RRXWS, Function() CommunicationFactory.RSAH, Function() CommunicationFactory.RSR_XLS_RFC,
        Function() CommunicationFactory.RSOBJS_RFC_INTERFACE, Function() CommunicationFactory.RS_BEX_REPORT_RFC,
        Function() CommunicationFactory.RS_MIME_BROWSER, Function() CommunicationFactory.RSFEC,
        Function() CommunicationFactory.RSBOLAP_BICS_CONSUMER, Function() CommunicationFactory.RSBOLAP_BICS}

    ''' <summary>The class each of the first iCount getters gives, "Nothing", or "NotSupported".</summary>
    Private Shared Function Kinds(ByVal iCount As Integer) As String
        ' Each getter's ExceptionMethodNotSupported is caught on its own, so one unsupported
        ' interface does not hide the rest. Other exceptions fail the test.
        Return String.Join(" ", Getters.Take(iCount).Select(
            Function(g)
                Try
                    Dim lInterface As Object = g()
                    Return If(lInterface Is Nothing, "Nothing", lInterface.GetType().Name)
                Catch ex As ExceptionMethodNotSupported
                    Return "NotSupported"
                End Try
            End Function))
    End Function

    ''' <summary>Removes the check date the frontend check stored for the system.</summary>
    Private Shared Sub ForgetFrontendCheck(ByVal iSystem As String)
        ' Both hives are tried; LocalMachine may not be writable for this user.
        For Each lHive As RegistryKey In {Registry.CurrentUser, Registry.LocalMachine}
            Try
                ' The False argument means a missing key raises no error.
                lHive.DeleteSubKeyTree("Software\SAP\BEx\Frontend\" & iSystem, False)
            Catch ex As Exception
                ' a hive this user may not write holds no check date either
            End Try
        Next
    End Sub

    ''' <summary>Removes the text pool's cache files of the language, so the texts come from the back end.</summary>
    Private Shared Sub DeleteTexts(ByVal iLanguage As String)
        ' The cache files live under the temp path in bw\COMMON\texts and start with BExTexts_ and
        ' the language code.
        Dim lTexts As String = Path.Combine(Path.GetTempPath(), "bw", "COMMON", "texts")
        If Directory.Exists(lTexts) Then
            For Each lFile As String In Directory.GetFiles(lTexts, "BExTexts_" & iLanguage & "*")
                File.Delete(lFile)
            Next
        End If
    End Sub

    ''' <summary>Records the call type each time the connector asks for a new ticket.</summary>
    Private Class CallTypeRecorder
        Inherits BExRfcConfigParameters

        ''' <summary>
        ''' Call types in the order renewals happened.
        ''' </summary>
        Public ReadOnly CallTypes As New List(Of Integer)

        ''' <summary>
        ''' The call type is recorded before the base class renews the ticket, so it shows which
        ''' kind of call caused the renewal.
        ''' </summary>
        Public Overrides Sub UpdateSSO2Ticket()
            CallTypes.Add(CommunicationFactory.GetCallType())
            MyBase.UpdateSSO2Ticket()
        End Sub
    End Class

    ''' <summary>
    ''' Collects trace output from any thread; a ConcurrentQueue is used because the background
    ''' loads write while the test thread reads.
    ''' </summary>
    Private Class LineListener
        Inherits TraceListener

        Public ReadOnly Lines As New ConcurrentQueue(Of String)

        ''' <summary>
        ''' Each Write call becomes its own entry, so the wait counts entries that contain the
        ''' marker text.
        ''' </summary>
        Public Overrides Sub Write(ByVal iMessage As String)
            Lines.Enqueue(iMessage)
        End Sub

        Public Overrides Sub WriteLine(ByVal iMessage As String)
            Lines.Enqueue(iMessage)
        End Sub
    End Class

#End Region

End Class
