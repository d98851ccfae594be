Imports System.IO
Imports System.Xml.Linq
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Gives each test its own data folder for the stand-in back end (a copy of stubs/backend plus
''' the test's reply files) and a folder where the back end writes what it received.
''' </summary>
Friend Module TestBackend

    Friend Const User As String = "DEMO"
    Friend Const Password As String = "demo"

    Private mContent As String
    Private mReceived As String

    ''' <summary>Starts a fresh back end: stubs/backend, then the given folders of tests/data on top.</summary>
    Friend Sub UseData(ByVal ParamArray iDataFolders() As String)
        Dim lRoot As String = Path.Combine(Path.GetTempPath(), "bex-tests", Guid.NewGuid().ToString("N"))
        mContent = Path.Combine(lRoot, "content")
        mReceived = Path.Combine(lRoot, "received")
        Directory.CreateDirectory(mContent)
        Dim lBase As String = AppDomain.CurrentDomain.BaseDirectory
        Dim lSources As New List(Of String) From {Path.Combine(lBase, "backend")}
        lSources.AddRange(iDataFolders.Select(Function(f) Path.Combine(lBase, "data", f)))
        For Each lSource As String In lSources
            For Each lFile As String In Directory.GetFiles(lSource)
                File.Copy(lFile, Path.Combine(mContent, Path.GetFileName(lFile)), True)
            Next
        Next
        Environment.SetEnvironmentVariable("BEX_STANDIN_CONTENT", mContent)
        Environment.SetEnvironmentVariable("BEX_STANDIN_RECEIVED", mReceived)
    End Sub

    ''' <summary>Writes (or replaces) a reply file of the current back end.</summary>
    Friend Sub Reply(ByVal iFunction As String, ByVal iXml As String)
        File.WriteAllText(Path.Combine(mContent, iFunction & ".xml"), iXml)
    End Sub

    ''' <summary>What the back end received in the last call of the function, or Nothing.</summary>
    Friend Function Received(ByVal iFunction As String) As XElement
        Dim lFile As String = Path.Combine(mReceived, iFunction & ".xml")
        If Not File.Exists(lFile) Then Return Nothing
        Return XElement.Load(lFile)
    End Function

    ''' <summary>Logs on with explicit parameters, as a calling program does, after UseData.</summary>
    Friend Function LogOn(Optional ByVal iPassword As String = Password) As Boolean
        Return CommunicationFactory.LogOnFromVBA(False, User, iPassword, "BWT", "localhost", 0, "001", "EN", "", "")
    End Function

    ''' <summary>A field the back end received in the last call: of a structure, or of a table's first row.</summary>
    Friend Function SentField(ByVal iFunction As String, ByVal iParameter As String, ByVal iField As String) As String
        Dim lParameter As XElement = Received(iFunction).Element(iParameter)
        Return If(lParameter.Element("item"), lParameter).Element(iField).Value
    End Function

    ''' <summary>A table of iRows blank rows.</summary>
    Friend Function Make(Of T As {BExTable, New})(ByVal iRows As Integer) As T
        Dim lTable As New T
        For i As Integer = 1 To iRows
            DirectCast(lTable, IList).Add(Activator.CreateInstance(lTable.ItemType))
        Next
        Return lTable
    End Function

    ''' <summary>Asserts the scalar parameters the back end received, given as name, value, name, value ...</summary>
    Friend Sub AssertSent(ByVal iFunction As String, ByVal ParamArray iNamesAndValues() As String)
        Dim lSent As XElement = Received(iFunction)
        For i As Integer = 0 To iNamesAndValues.Length - 1 Step 2
            Assert.Equal(iNamesAndValues(i) & "=" & iNamesAndValues(i + 1), iNamesAndValues(i) & "=" & CStr(lSent.Element(iNamesAndValues(i))))
        Next
    End Sub

End Module
