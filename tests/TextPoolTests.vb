Imports System.IO
Imports System.Xml.Linq
Imports Xunit

''' <summary>
''' The text pool after logon. Its cache files live in the temporary folder and are written by a
''' background thread 3 s after a change, into the file of the language current at that moment;
''' so each test uses languages of its own and waits for the writes it starts.
''' </summary>
Public Class TextPoolTests
    Implements IDisposable

    Private Const cTexts As String = "RSR_NET_INTERFACE.GET_TEXTS"

    Public Sub Dispose() Implements IDisposable.Dispose
        CommunicationFactory.LogOff()
    End Sub

    Private Shared Function LogOn(ByVal iLanguage As String) As Boolean
        Return CommunicationFactory.LogOnFromVBA(False, TestBackend.User, TestBackend.Password, "BWT", "localhost", 0, "001", iLanguage, "", "")
    End Function

    Private Shared Function CacheFile(ByVal iLanguage As String, Optional ByVal iSuffix As String = ".xml") As String
        Return Path.Combine(Path.GetTempPath(), "bw\COMMON\texts", "BExTexts_" & iLanguage) & iSuffix
    End Function

    ''' <summary>Waits (at most 20 s) until the cache file of the language holds the text and version 75000.</summary>
    Private Shared Function CacheFileHolds(ByVal iLanguage As String, ByVal iText As String) As Boolean
        For lTry As Integer = 1 To 100
            Try
                If File.ReadAllText(CacheFile(iLanguage, "_Version.txt")).Trim() = "75000" AndAlso
                   File.ReadAllText(CacheFile(iLanguage)).Contains(iText) Then Return True
            Catch ex As IOException
            End Try
            Threading.Thread.Sleep(200)
        Next
        Return False
    End Function

    ''' <summary>Logs on with no cache file, so the texts come from the back end, and waits for the file.</summary>
    Private Shared Sub LogOnFresh(ByVal iLanguage As String)
        TestBackend.UseData("TextPool")
        File.Delete(CacheFile(iLanguage))
        File.Delete(CacheFile(iLanguage, "_Version.txt"))
        Assert.True(LogOn(iLanguage))
        Assert.True(CacheFileHolds(iLanguage, "<Key>TABU^_^LOGON</Key>"))
    End Sub

    ''' <summary>The command text the back end received in the last GET_TEXTS.</summary>
    Private Shared Function SentTextsCommand() As XElement
        Return XElement.Parse(TestBackend.Received(cTexts).Element("I_INPUT").Value)
    End Function

    Private Shared Function TextsReply(ByVal iKey As String, ByVal iText As String) As String
        Return "<REPLY><E_OUTPUT><![CDATA[<MEMBERS><TextEntries><TextEntry><Key>" & iKey & "</Key><Text>" & iText &
               "</Text><DocuExist/></TextEntry></TextEntries></MEMBERS>]]></E_OUTPUT></REPLY>"
    End Function

    <Fact>
    Public Sub Logon_FillsTextPoolFromBackendAndWritesCacheFile()
        LogOnFresh("NL")
        Dim lCommand As XElement = SentTextsCommand()
        Assert.Equal("SERVICES", lCommand.Element("APPLICATION").Value)
        Assert.Equal("GET_TEXTS", lCommand.Element("CMD").Value)
        Assert.Equal("", lCommand.Element("KEY").Value)
        Assert.True(BExTextPool.IsCacheFileAvailable)
        Assert.Equal("Log On", BExTextPool.BWText("LOGON", "Default"))
        Dim lDocu As Boolean
        Assert.Equal("File a.txt not found in C:", BExTextPool.BWMessage("R9", 26, "Default", lDocu, "a.txt", "C:"))
        Assert.True(lDocu)
    End Sub

    <Fact>
    Public Sub TextAccessors_ReplaceParametersPerTextClass()
        LogOnFresh("NL")
        Dim lDocu As Boolean
        Assert.Equal("No access to BEx", BExTextPool.BWTextReport(BExTextPool.EnumTextpools.RSR_BEXANALYZER_TEXT, "Z01", "Default", "BEx"))
        Assert.Equal("No access to BEx", BExTextPool.BWTextReport("RSR_BEXANALYZER_TEXT", "Z01", "Default", "BEx"))
        Assert.Equal("Value 5 exceeds 3", BExTextPool.BWMessage(BExTextPool.EnumMessageClasses.R9, "100", "Default", lDocu, "5", "3"))
        Assert.False(lDocu)
        Assert.Equal("File & not found in &", BExTextPool.BWMessageRaw("R9", "026", "Default", lDocu))
        Assert.True(lDocu)
        Assert.Equal("Check X.", BExTextPool.BWTextLong(BExTextPool.EnumMessageType.ASCII, "R9", 26, "Default", "X"))
        Assert.Equal("<p>Check X.</p>", BExTextPool.BWMessageLongText("R9", "026", "Default", "X"))
        Assert.Equal(New Integer() {0, 26, 100}, BExTextPool.getMessageIndexList("R9").Cast(Of Integer)())
        Assert.Equal("Copy a to b", BExTextPool.ReplaceParametersAsInMessages("Copy & to &", "a", "b"))
        Assert.Equal("Copy b to a", BExTextPool.ReplaceParametersAsInMessages("Copy &2 to &1", "a", "b"))
    End Sub

    <Fact>
    Public Sub MissingTexts_FetchedOnceForTheirObject_ElseDefault()
        LogOnFresh("NL")
        Dim lDocu As Boolean
        TestBackend.Reply(cTexts, TextsReply("MESG/ZZ/001", "Fetched &amp;1"))
        Assert.Equal("Fetched x", BExTextPool.BWMessage("ZZ", "001", "Default", lDocu, "x"))
        Assert.Equal("MESG/ZZ", SentTextsCommand().Element("KEY").Value)
        ' The class has been asked for: a later miss in it is not asked again.
        TestBackend.Reply(cTexts, TextsReply("MESG/ZZ/002", "Late"))
        Assert.Equal("Default y", BExTextPool.BWMessage("ZZ", "002", "Default &1", lDocu, "y"))
        Assert.Equal("MESG/ZZ", SentTextsCommand().Element("KEY").Value)
        ' Documents are asked for by their full key.
        Assert.Equal("No long text", BExTextPool.BWMessageLongText("R9", 999, "No long text"))
        Assert.Equal("HTML/R9/999", SentTextsCommand().Element("KEY").Value)
        Assert.Equal("Default", BExTextPool.BWText("NOPE", "Default"))
        Assert.Equal("TABU/_", SentTextsCommand().Element("KEY").Value)
        Assert.Null(BExTextPool.getMessageIndexList("QQ"))
        Assert.True(CacheFileHolds("NL", "<Key>MESG^ZZ^001</Key>"))
    End Sub

    <Fact>
    Public Sub CacheFile_ReadOnLaterStart_RebuiltWhenOutdated()
        LogOnFresh("DA")
        CommunicationFactory.LogOff()
        LogOnFresh("SV")
        CommunicationFactory.LogOff()
        ' Back to DA, whose file is as new as the server: the texts come from the file.
        TestBackend.UseData("TextPool")
        TestBackend.Reply(cTexts, TextsReply("TABU/_/LOGON", "Log On (new)"))
        Assert.True(LogOn("DA"))
        Assert.Equal("Log On", BExTextPool.BWText("LOGON", "Default"))
        Assert.Null(TestBackend.Received(cTexts))
        CommunicationFactory.LogOff()
        ' An older version in the file: rebuilt from the back end.
        File.WriteAllText(CacheFile("DA", "_Version.txt"), "74000")
        Assert.True(LogOn("DA"))
        Assert.Equal("Log On (new)", BExTextPool.BWText("LOGON", "Default"))
        Assert.Equal("", SentTextsCommand().Element("KEY").Value)
        Assert.True(CacheFileHolds("DA", "Log On (new)"))
        ' A 3.x server hands its texts over at logon: they, not the outdated file, are read.
        CommunicationFactory.LogOff()
        File.WriteAllText(CacheFile("DA", "_Version.txt"), "20")
        Dim lTexts30 As New RZX0.RSZ_X_CONTROL_TEXTTable From {New RZX0.RSZ_X_CONTROL_TEXT With {.TARGETID = "LOGON", .CAPTION = "Log On 3.x"}}
        Assert.True(BExTextPool.CheckAfterLogin("30B", "DA", lTexts30))
        Assert.Equal("Log On 3.x", BExTextPool.BWText("LOGON", "Default"))
    End Sub

End Class
