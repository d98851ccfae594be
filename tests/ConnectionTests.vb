Imports System.IO
Imports Microsoft.Win32
Imports SAP.Middleware.Connector
Imports Xunit
Imports WinForms = System.Windows.Forms

''' <summary>
''' Checks the logon dialog, the connection information, the debug-level commands, the
''' support-package lookup, the saved user settings, the trace levels from the registry and the
''' component version check, each against replies prepared through TestBackend. CommunicationFactory
''' keeps the current connection in shared members such as SAPConnection and Connected, so Dispose
''' logs off after every test to stop one test's connection reaching the next. Dialog tests run
''' their logon through AnswerDialog, which answers the modal form from a timer and records what the
''' form first showed in mShown. Settings that are read at program start are checked in a fresh
''' AppDomain through InNewDomain, whose Shared callbacks hand strings back through the domain's
''' data slots.
''' </summary>
Public Class ConnectionTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit creates a new instance for each test and disposes it afterwards, so this log-off
        ' runs after every test even when its asserts fail.
        CommunicationFactory.LogOff()
    End Sub

#Region "Logon dialog"

    ''' <summary>
    ''' Holds the Text of each TextBox on the logon form, keyed by control name, taken before any
    ''' field is filled. It stays Nothing until a form with a PASSWD control appears, so tests
    ''' assert NotNull to prove the dialog was shown.
    ''' </summary>
    Private mShown As Dictionary(Of String, String)

    ''' <summary>
    ''' Runs a logon that shows the logon dialog and answers it from a timer on this thread (the
    ''' dialog's message loop runs here): fills the given fields and clicks OK, or clicks Cancel
    ''' when no fields are given. A watchdog closes whatever is still open after 20 s.
    ''' </summary>
    Private Function AnswerDialog(ByVal iFields As Dictionary(Of String, String), ByVal iLogOn As Func(Of BExSAPConnection)) As BExSAPConnection
        ' Reset first, so a capture left by an earlier call cannot make the NotNull check pass
        ' when no dialog appeared.
        mShown = Nothing
        ' The WinForms timer ticks on this thread only while the logon's modal dialog pumps
        ' messages here. The Threading.Timer fires once after 20000 ms on a pool thread, because a
        ' period of -1 turns off repeats, and it closes each open form through BeginInvoke on that
        ' form's own thread. A dialog that is never answered therefore cannot hang the run.
        Using lTimer As New WinForms.Timer With {.Interval = 100},
              lWatchdog As New Threading.Timer(Sub(s) WinForms.Application.OpenForms.Cast(Of WinForms.Form)().ToList().ForEach(Sub(f) f.BeginInvoke(New Action(AddressOf f.Close))), Nothing, 20000, -1)
            AddHandler lTimer.Tick,
                Sub()
                    ' The logon form is known by its control named PASSWD. Until it opens, each
                    ' 100 ms tick returns and tries again.
                    Dim lForm As WinForms.Form = WinForms.Application.OpenForms.Cast(Of WinForms.Form)().FirstOrDefault(Function(f) f.Controls.ContainsKey("PASSWD"))
                    If lForm Is Nothing Then Return
                    ' Stopped before answering, so the form is answered once; any form shown after
                    ' this is left to the watchdog.
                    lTimer.Stop()
                    ' Taken before the fields are filled, so this holds what the logon code
                    ' prefilled, e.g. USER "" for LogOn but the user name for LogOnWithParameters.
                    ' ToDictionary throws if two text boxes share a name.
                    mShown = lForm.Controls.OfType(Of WinForms.TextBox)().ToDictionary(Function(b) b.Name, Function(b) b.Text)
                    ' Nothing means cancel: the empty dictionary skips the loop, and Cancel is
                    ' clicked below.
                    For Each lField As KeyValuePair(Of String, String) In If(iFields, New Dictionary(Of String, String))
                        ' Controls(name) gives Nothing for an unknown name, so a key without a
                        ' matching control fails here with a NullReferenceException.
                        lForm.Controls(lField.Key).Text = lField.Value
                    Next
                    DirectCast(lForm.Controls(If(iFields Is Nothing, "Cancel", "OK")), WinForms.Button).PerformClick()
                End Sub
            ' Started before iLogOn because iLogOn blocks inside the dialog, and the ticks run
            ' within the dialog's message loop. The Using block disposes both timers once the
            ' logon returns.
            lTimer.Start()
            Return iLogOn()
        End Using
    End Function

    ''' <summary>
    ''' LogOn with an owner form shows an empty dialog. The filled fields connect, and the result
    ''' becomes the factory's current connection.
    ''' </summary>
    <Fact>
    Public Sub LogOnWithForm_DialogAsksForLogonDataAndConnects()
        TestBackend.UseData()
        Dim lFields As New Dictionary(Of String, String) From {
            {"ASHOST", "localhost"}, {"SYSNR", "00"}, {"CLIENT", "001"}, {"USER", TestBackend.User}, {"PASSWD", TestBackend.Password}, {"LANG", "EN"}}
        Using lOwner As New WinForms.Form
            Dim lConnection As BExSAPConnection = AnswerDialog(lFields, Function() CommunicationFactory.LogOn(lOwner))
            Assert.NotNull(mShown)
            ' USER starts empty for this entry point, unlike LogOnWithParameters below, which
            ' prefills it.
            Assert.Equal("", mShown("USER"))
            Assert.NotNull(lConnection)
            Assert.Same(lConnection, CommunicationFactory.SAPConnection)
            Assert.True(CommunicationFactory.Connected)
            Assert.Equal(TestBackend.User, lConnection.BWUser)
            Assert.Equal("001", lConnection.BWClient)
            Assert.Equal("EN", lConnection.BWLanguage)
            Assert.Equal("localhost", lConnection.BWAppServer)
        End Using
    End Sub

    ''' <summary>
    ''' Logon data passed as parameters without a password still opens the dialog, prefilled with
    ''' that data; only PASSWD is typed in.
    ''' </summary>
    <Fact>
    Public Sub LogOnWithParameters_WithoutPassword_DialogIsPrefilledAndAsksForPassword()
        TestBackend.UseData()
        Dim lConnection As BExSAPConnection = AnswerDialog(New Dictionary(Of String, String) From {{"PASSWD", TestBackend.Password}},
            Function() CommunicationFactory.LogOnWithParameters(IntPtr.Zero, False, TestBackend.User, "BWT", "localhost", 0, "001", "EN", "", ""))
        Assert.NotNull(mShown)
        Assert.Equal(TestBackend.User, mShown("USER"))
        Assert.Equal("localhost", mShown("ASHOST"))
        Assert.Equal("001", mShown("CLIENT"))
        Assert.Equal("EN", mShown("LANG"))
        ' The password field is empty because the password argument was empty, which is why the
        ' dialog is shown.
        Assert.Equal("", mShown("PASSWD"))
        Assert.NotNull(lConnection)
        Assert.True(CommunicationFactory.Connected)
        Assert.Equal("BWT", lConnection.BWSystem)
        Assert.Equal(TestBackend.User, lConnection.BWUser)
    End Sub

    ''' <summary>
    ''' Cancelling through three entry points gives Nothing each time, although the dialog did show.
    ''' A refused password, and a failing system information call, also give Nothing and leave no
    ''' connection.
    ''' </summary>
    <Fact>
    Public Sub LogOnDialog_CancelOrWrongPassword_GivesNothing()
        TestBackend.UseData()
        Assert.Null(AnswerDialog(Nothing, Function() CommunicationFactory.LogOn(True)))
        Assert.NotNull(mShown)
        Assert.Null(AnswerDialog(Nothing, Function() CommunicationFactory.LogOn(IntPtr.Zero)))
        Assert.NotNull(mShown)
        Assert.Null(AnswerDialog(Nothing, Function() CommunicationFactory.LogOnWithParameters(IntPtr.Zero, False, TestBackend.User, "BWT", "localhost", 0, "001", "EN", "", "")))
        Assert.NotNull(mShown)
        ' A refused logon in the dialog is swallowed by the dialog logon.
        Dim lWrong As New Dictionary(Of String, String) From {
            {"ASHOST", "localhost"}, {"SYSNR", "00"}, {"CLIENT", "001"}, {"USER", TestBackend.User}, {"PASSWD", "wrong"}, {"LANG", "EN"}}
        ' A refused logon ends in Nothing rather than an exception, and the factory is left
        ' without a connection.
        Assert.Null(AnswerDialog(lWrong, Function() CommunicationFactory.LogOn(IntPtr.Zero, False)))
        Assert.NotNull(mShown)
        Assert.False(CommunicationFactory.Connected)
        Assert.Null(CommunicationFactory.SAPConnection)
        ' A back end whose system information fails: the back end is blamed and no connection is left.
        TestBackend.Reply("RSR_NET_INTERFACE.GET_SYSTEM_INFORMATION", "<REPLY exception=""SYSTEM_FAILURE""/>")
        lWrong("PASSWD") = TestBackend.Password
        Dim lBackEndError As Boolean
        ' The call sets lBackEndError to show that the failure came from the back end rather than
        ' from the logon data.
        Assert.Null(AnswerDialog(lWrong, Function() CommunicationFactory.LogOn(IntPtr.Zero, False, False, lBackEndError)))
        Assert.True(lBackEndError)
        Assert.False(CommunicationFactory.Connected)
        Assert.Null(CommunicationFactory.SAPConnection)
    End Sub

#End Region

#Region "Connection information and settings"

    ''' <summary>
    ''' The "Connection" data set supplies the system information; every value asserted below is
    ''' read from its reply.
    ''' </summary>
    <Fact>
    Public Sub ConnectionInformation_ComesFromSystemInformation()
        TestBackend.UseData("Connection")
        Assert.True(TestBackend.LogOn())
        Dim lConnection As BExSAPConnection = CommunicationFactory.SAPConnection
        Assert.True(lConnection.CheckServerVersion("70016"))
        Assert.False(lConnection.CheckServerVersion("75001"))
        Assert.True(lConnection.CheckServerVersion("17", "17"))
        Assert.True(lConnection("XLWB"))
        Assert.False(lConnection.IsTlogoSupported("BITM"))
        Assert.False(lConnection.IsTlogoSupported("THEM"))
        Assert.True(lConnection.IsBExSupported("BEXANALYZER"))
        Assert.False(lConnection.IsBExSupported("BEXQDEF"))
        Assert.False(lConnection.IsBExSupported("BEXWAD"))
        Assert.Equal("CET", lConnection.SystemPropertyGet("LOCAL_TIMEZONE"))
        Assert.Equal("localhost", lConnection.SystemPropertyGet("HOST"))
        ' An unknown property gives an empty string rather than an exception.
        Assert.Equal("", lConnection.SystemPropertyGet("NO_SUCH_FIELD"))
        ' The property bag's level is taken without asking the back end (it has no SCSI_GET_SYSTEM_INFO).
        Assert.Equal(14, lConnection.ServerSupportPackage)
        Assert.Equal("BWTCLNT001/001/BWT/localhost/75000/EN/GUI=False", lConnection.TraceInfoStringShort)
        ' The long form pads each name to a fixed width and ends each line with vbCrLf. Ending the
        ' expected text with vbCrLf makes each Contains match a whole value, not just a prefix.
        Dim lLong As String = lConnection.TraceInfoStringLong
        Assert.Contains("System            = BWT" & vbCrLf, lLong)
        Assert.Contains("User              = " & TestBackend.User & vbCrLf, lLong)
        Assert.Contains("AppServer         = localhost" & vbCrLf, lLong)
        Assert.Contains("SystemNumber      = 0" & vbCrLf, lLong)
        Assert.Contains("SystemRelease     = 750" & vbCrLf, lLong)
    End Sub

    ''' <summary>
    ''' Each row gives a server version, the minimum or minimums, and the expected result. The rows
    ''' come in pairs that differ only in the server version, so each pair fixes the boundary for
    ''' one argument shape: two short minimums, two full versions, or a single minimum.
    ''' </summary>
    <Theory>
    <InlineData("70020", "17", "17", True)>
    <InlineData("70010", "17", "17", False)>
    <InlineData("70110", "17", "17", False)>
    <InlineData("70120", "17", "17", True)>
    <InlineData("70200", "70030", "70130", True)>
    <InlineData("75000", "17", "123", False)>
    <InlineData("70010", "70016", Nothing, False)>
    <InlineData("70016", "70016", Nothing, True)>
    Public Sub CheckServerVersion_HoldsEachReleaseToItsMinimum(ByVal iServer As String, ByVal iMinimum700 As String, ByVal iMinimum701 As String, ByVal iExpected As Boolean)
        ' SimulateSystem builds a connection from MEMBERS without a logon. Only SERVER_VERSION is
        ' set, so every other member keeps its default.
        Dim lConnection As BExSAPConnection = CommunicationFactory.SimulateSystem(Nothing, New BExSAPConnection.MEMBERS With {.SERVER_VERSION = iServer})
        ' A Nothing second minimum in the row selects the one-argument overload.
        If iMinimum701 Is Nothing Then
            Assert.Equal(iExpected, lConnection.CheckServerVersion(iMinimum700))
        Else
            Assert.Equal(iExpected, lConnection.CheckServerVersion(iMinimum700, iMinimum701))
        End If
        ' Without the access switch every tool is allowed.
        Assert.True(lConnection.IsBExSupported("BEXWAD"))
    End Sub

    ''' <summary>
    ''' The debug levels are read with DEBUG_LEVEL_GET and written with DEBUG_LEVEL_SET. Both
    ''' replies are registered before the logon.
    ''' </summary>
    <Fact>
    Public Sub DebugLevel_ReadAndSetThroughCommandInterface()
        TestBackend.UseData()
        TestBackend.Reply("RSR_NET_INTERFACE.DEBUG_LEVEL_GET", "<REPLY><E_SUBRC>0</E_SUBRC><E_OUTPUT><![CDATA[<OUTPUT><user_setting>2</user_setting><current_probclass>3</current_probclass></OUTPUT>]]></E_OUTPUT></REPLY>")
        TestBackend.Reply("RSR_NET_INTERFACE.DEBUG_LEVEL_SET", "<REPLY><E_SUBRC>0</E_SUBRC></REPLY>")
        Assert.True(TestBackend.LogOn())
        Dim lConnection As BExSAPConnection = CommunicationFactory.SAPConnection
        ' Until GetDebugLevelSettings runs, the user setting is useDefault.
        Assert.Equal(BExSAPConnection.BExDebugLevel.useDefault, lConnection.UserDebugSetting)
        lConnection.GetDebugLevelSettings()
        Assert.Contains("<CMD>DEBUG_LEVEL_GET</CMD>", TestBackend.Received("RSR_NET_INTERFACE.DEBUG_LEVEL_GET").Element("I_INPUT").Value)
        ' user_setting 2 from the reply comes back as customerDebug, and current_probclass 3 as
        ' sapDebug.
        Assert.Equal(BExSAPConnection.BExDebugLevel.customerDebug, lConnection.UserDebugSetting)
        Assert.Equal(BExSAPConnection.BExDebugLevel.sapDebug, lConnection.CurrentDebugSetting)
        ' Setting useDefault sends nothing, as the Null check on DEBUG_LEVEL_SET shows.
        lConnection.SetDebugLevel(BExSAPConnection.BExDebugLevel.useDefault)
        Assert.Null(TestBackend.Received("RSR_NET_INTERFACE.DEBUG_LEVEL_SET"))
        ' sapDetailDebug goes out as DEBUG_LEVEL 4. It changes only the current setting; the user
        ' setting keeps the value read from the back end.
        lConnection.SetDebugLevel(BExSAPConnection.BExDebugLevel.sapDetailDebug)
        Assert.Contains("<DEBUG_LEVEL>4</DEBUG_LEVEL>", TestBackend.Received("RSR_NET_INTERFACE.DEBUG_LEVEL_SET").Element("I_INPUT").Value)
        Assert.Equal(BExSAPConnection.BExDebugLevel.sapDetailDebug, lConnection.CurrentDebugSetting)
        Assert.Equal(BExSAPConnection.BExDebugLevel.customerDebug, lConnection.UserDebugSetting)
    End Sub

    <Fact>
    Public Sub ServerSupportPackage_AsksBackEndOnceForSapBw()
        TestBackend.UseData()
        ' a release that sends no property bag
        TestBackend.Reply("RSR_NET_INTERFACE.GET_SYSTEM_INFORMATION", "<REPLY><E_OUTPUT>&lt;MEMBERS&gt;&lt;SERVER_VERSION&gt;70000&lt;/SERVER_VERSION&gt;&lt;SYSID&gt;BWT&lt;/SYSID&gt;&lt;/MEMBERS&gt;</E_OUTPUT></REPLY>")
        Assert.True(TestBackend.LogOn())
        ' Registered after the logon, because the lookup happens on the first read of
        ' ServerSupportPackage. The SAP_BW row's EXTRELEASE 0012 gives 12; the SAP_BASIS row's
        ' 0010 is not used.
        TestBackend.Reply("SCSI_GET_SYSTEM_INFO", "<REPLY><E_T_CVERS><item><COMPONENT>SAP_BASIS</COMPONENT><EXTRELEASE>0010</EXTRELEASE></item><item><COMPONENT>SAP_BW</COMPONENT><EXTRELEASE>0012</EXTRELEASE></item></E_T_CVERS></REPLY>")
        Assert.Equal(12, CommunicationFactory.SAPConnection.ServerSupportPackage)
        ' Any second request would now get an exception, so reading 12 again shows that the value
        ' is kept after the first lookup.
        TestBackend.Reply("SCSI_GET_SYSTEM_INFO", "<REPLY exception=""NOT_ASKED_AGAIN""/>")
        Assert.Equal(12, CommunicationFactory.SAPConnection.ServerSupportPackage)
    End Sub

    ''' <summary>
    ''' The first and last Boolean arguments of LogOnFromVBA are stored as the GUI and STAT user
    ''' settings. True/False on the first logon and False/True on the second must each be read back
    ''' unchanged.
    ''' </summary>
    <Fact>
    Public Sub UserSettings_SavedAtLogonAreReadAtNextStart()
        TestBackend.UseData()
        Assert.True(CommunicationFactory.LogOnFromVBA(True, TestBackend.User, TestBackend.Password, "BWT", "localhost", 0, "001", "EN", "", "", False))
        ' Read in a fresh domain, so the values come as a next start loads them and not from this
        ' domain's state.
        Assert.Equal({"True", "False"}, InNewDomain(AddressOf ReadUserSettings, "GUI", "STAT"))
        CommunicationFactory.LogOff()
        Assert.True(CommunicationFactory.LogOnFromVBA(False, TestBackend.User, TestBackend.Password, "BWT", "localhost", 0, "001", "EN", "", "", True))
        Assert.Equal({"False", "True"}, InNewDomain(AddressOf ReadUserSettings, "GUI", "STAT"))
    End Sub

    <Fact>
    Public Sub NCo3TraceLevels_FromRegistry_AreAppliedToTheLogon()
        TestBackend.UseData()
        ' A Guid makes the folder unique for each run, so an earlier trace file cannot satisfy the
        ' check.
        Dim lTemp As String = Path.Combine(Path.GetTempPath(), "bex-tests", Guid.NewGuid().ToString("N"))
        Dim lOldTemp As String = Environment.GetEnvironmentVariable("TEMP")
        ' Environment variables belong to the process, so the new domain's logon sees this TEMP.
        ' The old value is restored, and the folder deleted, in Finally.
        Environment.SetEnvironmentVariable("TEMP", lTemp)
        Try
            Dim lResult() As String = InNewDomain(AddressOf LogOnWithTraceLevelsInRegistry, "LEVELS", "TRACE", "FILE")
            ' The three parts are NCo3TraceLevel, NCo3DefaultTraceLevel and
            ' RfcTrace.DefaultTraceLevel, in the order LogOnWithTraceLevelsInRegistry joins them.
            Assert.Equal("Level2/Level2/3", lResult(0))
            Assert.Equal("LEVEL2", lResult(1))
            Assert.Contains("CALL RSR_NET_INTERFACE", lResult(2))
        Finally
            Environment.SetEnvironmentVariable("TEMP", lOldTemp)
            If Directory.Exists(lTemp) Then Directory.Delete(lTemp, True)
        End Try
    End Sub

    ''' <summary>Runs the callback in a new application domain, as at the next start of a program; gives back what it stored.</summary>
    Private Shared Function InNewDomain(ByVal iCallBack As CrossAppDomainDelegate, ByVal ParamArray iKeys() As String) As String()
        ' The current SetupInformation is reused, so the new domain resolves the same assemblies
        ' and configuration as this one.
        Dim lDomain As AppDomain = AppDomain.CreateDomain("NextStart", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            ' Only Shared methods are passed, so no test instance has to cross the domain
            ' boundary.
            lDomain.DoCallBack(iCallBack)
            Return iKeys.Select(Function(k) CStr(lDomain.GetData(k))).ToArray()
        Finally
            ' Unloaded in Finally, so a callback that throws does not leave the domain loaded.
            AppDomain.Unload(lDomain)
        End Try
    End Function

    Private Shared Sub ReadUserSettings()
        ' Stored as strings so the values can cross back to the calling domain through GetData.
        AppDomain.CurrentDomain.SetData("GUI", CommunicationFactory.BExUserSettings.LogOnWithGUIAttached.ToString())
        AppDomain.CurrentDomain.SetData("STAT", CommunicationFactory.BExUserSettings.KeepStatInfo.ToString())
    End Sub

    ''' <summary>The registry values live only in this domain's memory until they are removed again.</summary>
    Private Shared Sub LogOnWithTraceLevelsInRegistry()
        ' CreateSubKey opens the key, or creates it when it is missing.
        Using lKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SAP\BEx")
            lKey.SetValue("NCo3TraceLevel", "2")
            lKey.SetValue("NCo3DefaultTraceLevel", "3")
            Try
                TestBackend.LogOn()
            Finally
                ' DeleteValue with False does not throw when the value is already gone. Both
                ' deletes run even if the logon throws.
                lKey.DeleteValue("NCo3TraceLevel", False)
                lKey.DeleteValue("NCo3DefaultTraceLevel", False)
            End Try
        End Using
        ' Read after the logon that applied the registry values, and before the log-off below.
        AppDomain.CurrentDomain.SetData("LEVELS", CommunicationFactory.NCo3TraceLevel.ToString() & "/" & CommunicationFactory.NCo3DefaultTraceLevel.ToString() & "/" & RfcTrace.DefaultTraceLevel)
        AppDomain.CurrentDomain.SetData("TRACE", CommunicationFactory.SAPConnection.GetNCoDestination().Parameters("TRACE"))
        ' The trace file is named rfc plus the process id. An empty string stands for a missing
        ' file, so the Contains assert fails instead of File.ReadAllText throwing.
        Dim lFile As String = Path.Combine(CommunicationFactory.BExUserSettings.BExCommunicationTempPath, "rfc" & Process.GetCurrentProcess().Id & ".trc")
        AppDomain.CurrentDomain.SetData("FILE", If(File.Exists(lFile), File.ReadAllText(lFile), ""))
        ' Logs off inside this domain, because the factory state here is separate from the calling
        ' domain's and Dispose there will not reach it.
        CommunicationFactory.LogOff()
    End Sub

#End Region

#Region "Component version"

    ''' <summary>
    ''' The build number of the test assembly is set against minimum and current builds placed into
    ''' the property bag of the system information reply.
    ''' </summary>
    <Fact>
    Public Sub CheckComponentVersion_NoUpdateSuggestedOrRequired()
        Dim lAssembly As Reflection.Assembly = GetType(ConnectionTests).Assembly
        ' FilePrivatePart, the fourth part of the file version, serves as the build number that is
        ' compared.
        Dim lBuild As Integer = FileVersionInfo.GetVersionInfo(lAssembly.Location).FilePrivatePart
        TestBackend.UseData()
        ' The base reply is read from the folder the BEX_STANDIN_CONTENT variable names, so every
        ' other part of it stays as the data set has it.
        Dim lFile As String = Path.Combine(Environment.GetEnvironmentVariable("BEX_STANDIN_CONTENT"), "RSR_NET_INTERFACE.GET_SYSTEM_INFORMATION.xml")
        Dim lEntry As Func(Of String, Integer, String) = Function(id, v) "<RSFRONTENDINIT><ID>" & id & "</ID><DATA>" & v & "</DATA></RSFRONTENDINIT>"
        ' For ANA both minimum and current equal the build; for QD the current is build+1; for WAD
        ' the minimum is build+1 and the current build+2. For example, with build 100 the entries
        ' are 100, 100, 101, 101 and 102.
        Dim lBag As String = lEntry("VER_MIN_ANA", lBuild) & lEntry("VER_ACT_ANA", lBuild) & lEntry("VER_ACT_QD", lBuild + 1) & lEntry("VER_MIN_WAD", lBuild + 1) & lEntry("VER_ACT_WAD", lBuild + 2)
        ' The entries are inserted before the closing PROPERTY_BAG tag, so the bag's existing
        ' entries stay.
        TestBackend.Reply("RSR_NET_INTERFACE.GET_SYSTEM_INFORMATION", File.ReadAllText(lFile).Replace("</PROPERTY_BAG>", lBag & "</PROPERTY_BAG>"))
        Assert.True(TestBackend.LogOn())

        Dim lClass, lNumber, lText, lName, lVersion, lAvailable As String
        Dim lDocu As Boolean
        Assert.True(CommunicationFactory.CheckComponentVersion(Application.ANA, lClass, lNumber, lText, lDocu, lName, lVersion, lAvailable, lAssembly))
        ' Only after the check above has passed: this overload shows a message box when an update is due.
        Assert.True(CommunicationFactory.CheckComponentVersion(Application.ANA, lAssembly))

        ' QD's newer current build gives False with message 002 and "You may continue", so no
        ' update is forced.
        Assert.False(CommunicationFactory.CheckComponentVersion(Application.QD, lClass, lNumber, lText, lDocu, lName, lVersion, lAvailable, lAssembly))
        Assert.Equal({"RS_FRONTEND_INIT", "002", lAssembly.GetName().Name, lBuild.ToString(), (lBuild + 1).ToString()}, {lClass, lNumber, lName, lVersion, lAvailable})
        Assert.StartsWith("Component " & lName & ": Current build " & lBuild & ", needed build " & (lBuild + 1) & " You may continue", lText)

        ' WAD's minimum above the build gives message 001, which demands an update; lAvailable
        ' reports build+1.
        Assert.False(CommunicationFactory.CheckComponentVersion(Application.WAD, lClass, lNumber, lText, lDocu, lName, lVersion, lAvailable, lAssembly))
        Assert.Equal({"001", (lBuild + 1).ToString()}, {lNumber, lAvailable})
        Assert.EndsWith("you have to update the frontend first", lText)

        ' Without a connection nothing is checked.
        CommunicationFactory.LogOff()
        ' With no connection the check returns True even for WAD, which failed above.
        Assert.True(CommunicationFactory.CheckComponentVersion(Application.WAD, lClass, lNumber, lText, lDocu, lName, lVersion, lAvailable, lAssembly))
    End Sub

#End Region

End Class
