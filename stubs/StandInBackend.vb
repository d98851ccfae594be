' Stand-in back end: a plain replacement of the reporting server behind the RFC connector, in
' this process. Its data folder is backend/ next to this assembly, or the folder named by the
' environment variable BEX_STANDIN_CONTENT:
'   users.xml               <USERS><USER name="" password="" ticket=""/></USERS>: who may log on
'   <FUNCTION>.xml          the reply of a function module (RSR_NET_INTERFACE.<CMD>.xml for the
'                           command interface): root <REPLY>, one child per parameter - text for a
'                           scalar, child elements for a structure, <item> elements for table rows,
'                           base64 for bytes; <REPLY exception="NAME"/> raises that ABAP exception.
'                           $SYSID, $CLIENT, $USER, $LANG and $ASHOST stand for the logon's values.
' A function without reply file does not exist. When BEX_STANDIN_RECEIVED names a folder, each
' call's received parameters are written there as <FUNCTION>.xml in the same format.
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports SAP.Middleware.Connector

Namespace StandIn

    Friend Module StandInBackend

        Friend Const Release As String = "750"
        Private Const cCommandInterface As String = "RSR_NET_INTERFACE"
        Private Const cFunctionExists As String = "FUNCTION_EXISTS"

        Private ReadOnly Property ContentFolder() As String
            Get
                Dim lFolder As String = Environment.GetEnvironmentVariable("BEX_STANDIN_CONTENT")
                If String.IsNullOrEmpty(lFolder) Then lFolder = Path.Combine(Path.GetDirectoryName(GetType(StandInBackend).Assembly.Location), "backend")
                Return lFolder
            End Get
        End Property

        ''' <summary>Only this machine is reachable.</summary>
        Friend Sub CheckHost(ByVal iHost As String)
            Dim lHost As String = iHost.Trim().ToLowerInvariant()
            ' Any host other than this machine's names or a loopback address fails with
            ' RfcCommunicationException, whereas a real back end is reached over the network.
            If lHost = "localhost" OrElse lHost = Dns.GetHostName().ToLowerInvariant() OrElse lHost = Environment.MachineName.ToLowerInvariant() Then Return
            Dim lAddress As IPAddress = Nothing
            If IPAddress.TryParse(lHost, lAddress) AndAlso IPAddress.IsLoopback(lAddress) Then Return
            Throw New RfcCommunicationException("partner '" & iHost & "' not reached")
        End Sub

        Friend Sub Logon(ByVal iParameters As RfcConfigParameters)
            Dim lUser As String = iParameters.Value("USER").ToUpperInvariant()
            For Each lEntry As XElement In XDocument.Load(Path.Combine(ContentFolder, "users.xml")).Root.Elements("USER")
                If CStr(lEntry.Attribute("name")).ToUpperInvariant() <> lUser Then Continue For
                If iParameters.Value("PASSWD") <> "" Then
                    If CStr(lEntry.Attribute("password")) = iParameters.Value("PASSWD") Then Return
                ElseIf iParameters.Value("MYSAPSSO2") <> "" Then
                    If CStr(lEntry.Attribute("ticket")) = iParameters.Value("MYSAPSSO2") Then Return
                ElseIf iParameters.Value("SNC_MODE") = "1" Then
                    Return
                End If
            Next
            Throw New RfcLogonException("Name or password is incorrect (repeat logon)")
        End Sub

        Friend Function FunctionExists(ByVal iName As String) As Boolean
            If iName = cFunctionExists Then Return True
            If iName = cCommandInterface Then Return Directory.GetFiles(ContentFolder, cCommandInterface & ".*.xml").Length > 0
            Return File.Exists(Path.Combine(ContentFolder, iName & ".xml"))
        End Function

        Friend Sub Invoke(ByVal iDestination As RfcDestination, ByVal iFunction As RfcFunction)
            Dim lName As String = iFunction.Name
            If lName = cCommandInterface Then lName &= "." & Command(iFunction)
            WriteReceived(lName, iFunction)

            ' FUNCTION_EXISTS is answered from the reply files, not from a function library: a
            ' name counts as existing only where its reply file is present, and otherwise
            ' FUNCTION_NOT_EXIST is raised.
            If iFunction.Name = cFunctionExists Then
                If Not FunctionExists(iFunction.GetString("FUNCNAME").Trim()) Then Throw New RfcAbapClassicException("FUNCTION_NOT_EXIST")
                Return
            End If

            Dim lFile As String = Path.Combine(ContentFolder, lName & ".xml")
            If Not File.Exists(lFile) Then Throw New RfcFunctionNotFoundException(lName)
            Dim lText As String = File.ReadAllText(lFile)
            For Each lKey As String In {"SYSID", "CLIENT", "USER", "LANG", "ASHOST"}
                lText = lText.Replace("$" & lKey, iDestination.Parameters.Value(lKey))
            Next
            Dim lReply As XElement = XElement.Parse(lText)
            If lReply.Attribute("exception") IsNot Nothing Then Throw New RfcAbapClassicException(CStr(lReply.Attribute("exception")))
            For Each lParameter As XElement In lReply.Elements()
                iFunction.SetValue(lParameter.Name.LocalName, FromXml(lParameter))
            Next
        End Sub

        ''' <summary>The command (CMD) of a command-interface call, from its text or its byte rows.</summary>
        Private Function Command(ByVal iFunction As RfcFunction) As String
            Dim lText As New Text.StringBuilder
            CollectText(iFunction, lText)
            Dim lMatch As Match = Regex.Match(lText.ToString(), "<CMD>\s*([^<\s]*)\s*</CMD>", RegexOptions.IgnoreCase)
            Return If(lMatch.Success, lMatch.Groups(1).Value, "")
        End Function

        Private Sub CollectText(ByVal iStructure As RfcStructure, ByVal iText As Text.StringBuilder)
            For Each lName As String In iStructure.Names
                Dim lValue As Object = iStructure.GetValue(lName)
                If TypeOf lValue Is RfcTable Then
                    For Each lRow As RfcStructure In DirectCast(lValue, RfcTable)
                        CollectText(lRow, iText)
                    Next
                ElseIf TypeOf lValue Is RfcStructure Then
                    CollectText(DirectCast(lValue, RfcStructure), iText)
                ElseIf TypeOf lValue Is Byte() Then
                    iText.Append(Text.Encoding.UTF8.GetString(DirectCast(lValue, Byte())).TrimEnd(Chr(0)))
                Else
                    iText.Append(lValue)
                End If
            Next
        End Sub

        Private Sub WriteReceived(ByVal iName As String, ByVal iFunction As RfcFunction)
            Dim lFolder As String = Environment.GetEnvironmentVariable("BEX_STANDIN_RECEIVED")
            If String.IsNullOrEmpty(lFolder) Then Return
            Directory.CreateDirectory(lFolder)
            ToXml("REPLY", iFunction).Save(Path.Combine(lFolder, iName & ".xml"))
        End Sub

        Private Function ToXml(ByVal iName As String, ByVal iValue As Object) As XElement
            Dim lElement As New XElement(iName)
            If TypeOf iValue Is RfcTable Then
                For Each lRow As RfcStructure In DirectCast(iValue, RfcTable)
                    lElement.Add(ToXml("item", lRow))
                Next
            ElseIf TypeOf iValue Is RfcStructure Then
                Dim lStructure As RfcStructure = DirectCast(iValue, RfcStructure)
                For Each lName As String In lStructure.Names
                    lElement.Add(ToXml(lName, lStructure.GetValue(lName)))
                Next
            ElseIf TypeOf iValue Is Byte() Then
                lElement.Value = Convert.ToBase64String(DirectCast(iValue, Byte()))
            ElseIf iValue IsNot Nothing Then
                lElement.Value = iValue.ToString()
            End If
            Return lElement
        End Function

        Private Function FromXml(ByVal iElement As XElement) As Object
            If Not iElement.HasElements Then Return iElement.Value
            If Not iElement.Elements().All(Function(e) e.Name.LocalName = "item") Then Return ToStructure(iElement)
            Dim lTable As New RfcTable
            For Each lItem As XElement In iElement.Elements()
                lTable.Add(ToStructure(lItem))
            Next
            Return lTable
        End Function

        Private Function ToStructure(ByVal iElement As XElement) As RfcStructure
            Dim lStructure As New RfcStructure
            For Each lField As XElement In iElement.Elements()
                lStructure.SetValue(lField.Name.LocalName, FromXml(lField))
            Next
            Return lStructure
        End Function

    End Module

End Namespace
