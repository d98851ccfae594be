Imports System.Xml
Imports System.Xml.Linq
Imports Bics = com.sap.bi.et.Communication.RSBOLAP_BICS
Imports Consumer = com.sap.bi.et.Communication.RSBOLAP_BICS_CONSUMER
Imports Mime = com.sap.bi.et.Communication.RS_MIME_BROWSER
Imports Objs = com.sap.bi.et.Communication.RSOBJS_RFC_INTERFACE
Imports Report = com.sap.bi.et.Communication.RS_BEX_REPORT
Imports Xunit

''' <summary>RSOBJS_RFC_INTERFACE, RS_BEX_REPORT_RFC, RS_MIME_BROWSER, RSBOLAP_BICS and RSBOLAP_BICS_CONSUMER.</summary>
Public Class RepositoryTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test selects the
    ''' Repository data set and logs on here, and Dispose logs off afterwards. The assertion stops a
    ''' test at once if logon fails, before any RFC wrapper is touched.
    ''' </summary>
    Public Sub New()
        TestBackend.UseData("Repository")
        Assert.True(TestBackend.LogOn())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CommunicationFactory.LogOff()
    End Sub

    ''' <summary>
    ''' Counts the item rows of one table parameter in the request most recently sent for the named
    ''' function. The tests use it to check how many rows a wrapper put on the wire, not how many
    ''' came back.
    ''' </summary>
    Private Shared Function Rows(ByVal iFunction As String, ByVal iTable As String) As Integer
        Return TestBackend.Received(iFunction).Element(iTable).Elements("item").Count()
    End Function

    <Fact>
    Public Sub ObjectRepository_InitNodesCheckDeleteAlter()
        Dim lRfc As IRSOBJS_RFC_INTERFACE = CommunicationFactory.RSOBJS_RFC_INTERFACE
        Dim lSubRc As Integer
        Dim lMessages As Objs.BICS_PROV_T_MESSAGE = Nothing
        Dim lInitValues As Objs.RSOBJS_S_INIT_VALUES_RFC = Nothing
        Dim lDispValues As Objs.RSOBJS_T_DISP_VALUES_RFC = Nothing
        Dim lSearchAttributes As Objs.RSOBJS_T_SEARCH_ATTR = Nothing
        ' The final True argument reaches the backend as the ABAP flag "X" in I_USE_B4HANA_CLIENT,
        ' as the third assertion below confirms.
        lRfc.RSOBJS_INIT(New Objs.RSOBJS_S_INIT_PARAMS_RFC With {.OBJTYPE = "ELEM"}, lInitValues, lDispValues, lSearchAttributes, lMessages, lSubRc, True)
        ' Each call in this test gets a different return code (1 through 6). A code left over from
        ' an earlier call would therefore fail the matching assertion.
        Assert.Equal({1, 2, 3, 1}, {lSubRc, lDispValues.Count, lSearchAttributes.Count, lMessages.Count})
        Assert.Equal("X", TestBackend.Received("RSOBJS_INIT").Element("I_USE_B4HANA_CLIENT").Value)
        Assert.Equal("ELEM", TestBackend.Received("RSOBJS_INIT").Element("I_S_PARAMS").Element("OBJTYPE").Value)
        Assert.Equal({"X", "Query views", "OWNER", "Repository ready"}, {lInitValues.ROOT, lDispValues(1).TEXT, lSearchAttributes(0).NAME, lMessages(0).MESSAGE})

        Dim lNodes As Objs.RSOBJS_T_NODES_RFC = Nothing
        Dim lProperties As Objs.RSOBJS_T_NODE_PROPERTIES = Nothing
        ' Cleared so the count asserted after the next call reflects that call's reply.
        lMessages = Nothing
        ' Dropping the first of the three returned attributes leaves two. The one now at index 0
        ' is INFOCUBE, so the request must carry 2 rows, with INFOCUBE and CUBE1 in its first
        ' item.
        lSearchAttributes.RemoveAt(0)
        lSearchAttributes(0).VALUE = "CUBE1"
        lRfc.RSOBJS_GET_NODES(New Objs.RSOBJS_S_INPUT_PARAMS With {.NODEID = "ROOT"}, New Objs.RSOBJS_S_SEARCH_PARAMS With {.TEXT = "Sales*"}, lSearchAttributes, lNodes, lProperties, lMessages, lSubRc)
        Assert.Equal({2, 3, 1, 2}, {lSubRc, lNodes.Count, lProperties.Count, lMessages.Count})
        Assert.Equal(2, Rows("RSOBJS_GET_NODES", "I_T_SEARCH_ATTRIBUTES"))
        Dim lSent As XElement = TestBackend.Received("RSOBJS_GET_NODES")
        Dim lAttribute As XElement = lSent.Element("I_T_SEARCH_ATTRIBUTES").Element("item")
        Assert.Equal({"ROOT", "Sales*", "INFOCUBE", "CUBE1"}, {lSent.Element("I_S_PARAMS").Element("NODEID").Value, lSent.Element("I_S_SEARCH_PARAMS").Element("TEXT").Value, lAttribute.Element("NAME").Value, lAttribute.Element("VALUE").Value})
        Assert.Equal({"Q_SALES", "ROOT", "DEMO", "W"}, {lNodes(0).OBJNM, lNodes(0).PARENTID, lProperties(0).VALUE, lMessages(1).MSGTY})

        ' Both parameter structures are Nothing, and the search attributes act as a changing
        ' table. Two rows go out, as the Rows check below shows, and four come back, replacing the
        ' list in place.
        lRfc.RSOBJS_GET_NODES_X(Nothing, Nothing, lSearchAttributes, lNodes, lProperties, lMessages, lSubRc)
        Assert.Equal({3, 1, 2, 3, 4}, {lSubRc, lNodes.Count, lProperties.Count, lMessages.Count, lSearchAttributes.Count})
        Assert.Equal({"Q_SALES_X", "CHANGED", "TEXT"}, {lNodes(0).OBJNM, lProperties(1).NAME, lSearchAttributes(3).NAME})
        Assert.Equal(2, Rows("RSOBJS_GET_NODES_X", "I_T_SEARCH_ATTRIBUTES"))

        Dim lCheckResult As Objs.RSOBJS_S_CHECK_RESULT_RFC = Nothing
        Dim lWhereUsed As Objs.RSOBJS_T_WHERE_USED_LIST = Nothing
        ' The check result and where-used list are filled from the reply. The same variables are
        ' then reused as outputs of the delete and alter calls.
        lRfc.RSOBJS_CHECK(New Objs.RSOBJS_S_CHECK_RFC With {.OBJNM = "Q_SALES"}, lCheckResult, lWhereUsed, lMessages, lSubRc)
        Assert.Equal({4, 2, 1}, {lSubRc, lWhereUsed.Count, lMessages.Count})
        Assert.Equal("Q_SALES", TestBackend.Received("RSOBJS_CHECK").Element("I_S_PARAMS").Element("OBJNM").Value)
        Assert.Equal({"USED", "V_SALES"}, {lCheckResult.RESULT, lWhereUsed(0).OBJNM})
        ' SIMULATE = "X" is passed through unchanged in I_S_DELETE_OPTIONS. The reply still
        ' reports DELETED, so the test checks only how the flag is marshalled.
        lRfc.RSOBJS_DELETE(New Objs.RSOBJS_S_DELETE_RFC With {.OBJNM = "Q_SALES"}, New Objs.RSOBJS_S_DELETE_OPTIONS With {.SIMULATE = "X"}, lCheckResult, lWhereUsed, lMessages, lSubRc)
        Assert.Equal({5, 1, 3}, {lSubRc, lWhereUsed.Count, lMessages.Count})
        lSent = TestBackend.Received("RSOBJS_DELETE")
        Assert.Equal({"Q_SALES", "X"}, {lSent.Element("I_S_PARAMS").Element("OBJNM").Value, lSent.Element("I_S_DELETE_OPTIONS").Element("SIMULATE").Value})
        Assert.Equal("DELETED", lCheckResult.RESULT)
        Dim lNewNode As Objs.RSOBJS_S_NODES_RFC = Nothing
        ' The delete options are passed as Nothing. The request must still contain an
        ' I_S_DELETE_OPTIONS element, so a Nothing structure is sent as an element rather than
        ' left out.
        lRfc.RSOBJS_ALTER_NODE_REFS(New Objs.RSOBJS_S_ALTER_NODE_REFS_RFC With {.NEW_OBJNM = "Q_SALES2"}, Nothing, lCheckResult, lNewNode, lWhereUsed, lMessages, lSubRc)
        Assert.Equal({6, 3, 2}, {lSubRc, lWhereUsed.Count, lMessages.Count})
        Assert.NotNull(TestBackend.Received("RSOBJS_ALTER_NODE_REFS").Element("I_S_DELETE_OPTIONS"))
        Assert.Equal("Q_SALES2", TestBackend.Received("RSOBJS_ALTER_NODE_REFS").Element("I_S_PARAMS").Element("NEW_OBJNM").Value)
        ' The where-used list grows to three entries here, so index 2 exists only in this reply.
        Assert.Equal({"N9", "ALTERED", "R_SALES"}, {lNewNode.NODEID, lCheckResult.RESULT, lWhereUsed(2).OBJNM})
    End Sub

    <Fact>
    Public Sub Report_LoadSaveAndQueryView()
        Dim lRfc As IRS_BEX_REPORT_RFC = CommunicationFactory.RS_BEX_REPORT_RFC
        Dim lDesign As String = Nothing, lRuntime As String = Nothing, lVersion As String = Nothing, lMaxType As String = Nothing
        Dim lHeader As Report.RSER_X_HEADER = Nothing
        Dim lText As Report.RSER_X_TEXT = Nothing
        Dim lTexts As Report.RSER_X_ERPTTEXTSTable = Nothing
        Dim lXRef As Report.RSER_X_ERPTXREFTable = Nothing
        Dim lParamsOut As Report.RSER_EPAR_OBJGET = Nothing
        Dim lMessages As Report.BICS_PROV_T_MESSAGE = Nothing
        ' Starting at -1 proves the wrapper writes the reply's return code (0) into the ByRef
        ' argument rather than leaving it untouched.
        Dim lSubRc As Integer = -1
        lRfc.RS_BEX_REPORT_LOAD_RFC(New Report.RSER_IPAR_OBJGET With {.OBJID = "R_SALES"}, lDesign, lRuntime, lHeader, lText, lVersion, lTexts, lXRef, lSubRc, lParamsOut, lMessages, lMaxType)
        Assert.Equal({"<design/>", "<runtime/>", "3", "W"}, {lDesign, lRuntime, lVersion, lMaxType})
        Assert.Equal({0, 2, 3, 1}, {lSubRc, lTexts.Count, lXRef.Count, lMessages.Count})
        Assert.Equal("R_SALES", TestBackend.Received("RS_BEX_REPORT_LOAD_RFC").Element("I_S_PARAMS").Element("OBJID").Value)
        Assert.Equal({"DEMO", "Sales report", "Footer", "Q_SALES", "A", "Old version"}, {lHeader.OWNER, lText.TXTLG, lTexts(1).TEXT, lXRef(0).COMPID, lParamsOut.OBJVERS, lMessages(0).MESSAGE})

        lMessages = Nothing
        ' The header, text, text table and cross-reference table read by the load call are sent
        ' back unchanged. The checks below find the owner, long text and row counts (2 texts, 3
        ' xrefs) in the request, while the new object id and version come from the literal
        ' arguments.
        lRfc.RS_BEX_REPORT_SAVE_RFC("<design2/>", "<runtime2/>", lHeader, lText, lTexts, New Report.RSER_IPAR_OBJSET With {.OBJID = "R_SALES2"}, "4", lSubRc, lMaxType, lMessages, lXRef)
        Assert.Equal({4, 2}, {lSubRc, lMessages.Count})
        Assert.Equal("Report locked", lMessages(1).MESSAGE)
        ' The save reply contains an error message, so the highest message type comes back as E.
        Assert.Equal("E", lMaxType)
        Dim lReceived As XElement = TestBackend.Received("RS_BEX_REPORT_SAVE_RFC")
        Assert.Equal({"<design2/>", "<runtime2/>", "4"}, {lReceived.Element("I_REPORT_DESIGN_XML").Value, lReceived.Element("I_REPORT_RUNTIME_XML").Value, lReceived.Element("I_REPORT_VERSION").Value})
        Assert.Equal({2, 3}, {Rows("RS_BEX_REPORT_SAVE_RFC", "I_T_ERPT_TEXTS"), Rows("RS_BEX_REPORT_SAVE_RFC", "I_T_XREF")})
        Assert.Equal({"R_SALES2", "DEMO", "Sales report", "T1", "DP_1"}, {lReceived.Element("I_S_PARAMS").Element("OBJID").Value, lReceived.Element("I_REPORT_HEADER").Element("OWNER").Value, lReceived.Element("I_TEXT").Element("TXTLG").Value, lReceived.Element("I_T_ERPT_TEXTS").Element("item").Element("TEXTID").Value, lReceived.Element("I_T_XREF").Element("item").Element("DATA_PROVIDER").Value})

        Dim lDefinition As Byte() = Nothing
        Dim lHasInput As String = Nothing, lRequiresInput As String = Nothing
        Dim lProperties As New Report.RSER_X_QUERY_NAMETable
        lProperties.Add(New Report.RSER_X_QUERY_NAME With {.NAME = "QUERY", .VALUE = "Q0"})
        lMessages = Nothing
        ' The definition arrives as bytes that must parse as XML. The assertion on the root
        ' element checks that it is a QUERYVIEW document.
        lRfc.RS_BEX_REPORT_BICS_XML_GET("", lDefinition, lMaxType, lHasInput, lRequiresInput, lMessages, lProperties)
        ' The input flags come back as ABAP strings: "X" for set and an empty string for not set.
        Assert.Equal({"I", "X", ""}, {lMaxType, lHasInput, lRequiresInput})
        Assert.Equal("QUERYVIEW", XDocument.Load(New IO.MemoryStream(lDefinition)).Root.Name.LocalName)
        Assert.Single(lMessages)
        Assert.Equal("View read", lMessages(0).MESSAGE)

        lMessages = Nothing
        ' The convenience wrapper turns its first two arguments into one service property, with
        ' name VIEW and value Q1. It sends True as "X" in I_APPLY_SAMPLE_VARIABLES and returns the
        ' definition as an XmlDocument.
        Dim lView As XmlDocument = lRfc.GET_Serialized_Queryview("Q1", "VIEW", lMaxType, lMessages, True)
        Assert.Equal("Q1", lView.DocumentElement.GetAttribute("name"))
        Assert.Equal("I", lMaxType)
        Assert.Single(lMessages)
        lReceived = TestBackend.Received("RS_BEX_REPORT_BICS_XML_GET")
        Assert.Equal("X", lReceived.Element("I_APPLY_SAMPLE_VARIABLES").Value)
        ' Single() fails if the wrapper added anything beyond the one property built from its
        ' arguments.
        Dim lSent As XElement = lReceived.Element("I_T_SERVICE_DESC_PROPERTIES").Elements("item").Single()
        Assert.Equal({"VIEW", "Q1"}, {lSent.Element("NAME").Value, lSent.Element("VALUE").Value})

        ' Each instance calls the system of its own connection.
        Dim lOwn As New RS_BEX_REPORT_RFCrfc With {.SAPConnection = CommunicationFactory.SAPConnection}
        ' Logging on again with client 002 replaces the factory's current connection. Only objects
        ' created after this line pick up the new connection.
        Assert.True(CommunicationFactory.LogOnFromVBA(False, TestBackend.User, TestBackend.Password, "BWT", "localhost", 0, "002", "EN", "", ""))
        Dim lOther As New RS_BEX_REPORT_RFCrfc With {.SAPConnection = CommunicationFactory.SAPConnection}
        ' The canned reply echoes a value of the calling connection as the message type. The
        ' result therefore shows which connection carried the call.
        TestBackend.Reply("RS_BEX_REPORT_BICS_XML_GET", "<REPLY><E_MAX_MSG_TYPE>$CLIENT</E_MAX_MSG_TYPE></REPLY>")
        lOwn.GET_Serialized_Queryview("Q1", "VIEW", lMaxType, Nothing, True)
        ' Because lOwn keeps the connection it was created with, the echoed value is 001 rather
        ' than the 002 of the newer logon.
        Assert.Equal("001", lMaxType)
    End Sub

    <Fact>
    Public Sub MimeBrowser_FoldersFilesAndContents()
        Dim lRfc As IRS_MIME_BROWSER_RFC = CommunicationFactory.RS_MIME_BROWSER
        Dim lFiles As Mime.RSER_X_MIME_URLTable = Nothing
        Dim lFolders As Mime.RSER_X_MIME_URLTable = Nothing
        Dim lMaxType As String = Nothing
        Dim lMessages As Mime.BICS_PROV_T_MESSAGE = Nothing
        ' True becomes the flag "X" in I_CHECK_AUTHORITY, and the folder path is sent as given.
        lRfc.RS_BEX_MIME_GET_FOLDERS_FILES(True, "/SAP/BW/Customer", lFiles, lFolders, lMaxType, lMessages)
        Assert.Equal({2, 3, 1}, {lFiles.Count, lFolders.Count, lMessages.Count})
        Assert.Equal("S", lMaxType)
        Dim lReceived As XElement = TestBackend.Received("RS_BEX_MIME_GET_FOLDERS_FILES")
        Assert.Equal({"X", "/SAP/BW/Customer"}, {lReceived.Element("I_CHECK_AUTHORITY").Value, lReceived.Element("I_FOLDER_NAME").Value})
        Assert.Equal({"/SAP/BW/Customer/logo.gif", "image/gif", "c"}, {lFiles(0).URL, lFiles(0).MIMETYPE, lFolders(2).NAME})

        Dim lData As Mime.RSER_X_MIME_DATATable = Nothing
        lMessages = Nothing
        ' The file list is a changing table. Both URLs are sent, but the reply returns only the
        ' one that was found. The missing file is reported as a message, which raises the highest
        ' message type to W.
        lRfc.RS_BEX_GET_MIMES(lFiles, lData, lMaxType, lMessages)
        Assert.Equal(2, Rows("RS_BEX_GET_MIMES", "C_T_MIMES"))
        Assert.Equal("/SAP/BW/Customer/style.css", TestBackend.Received("RS_BEX_GET_MIMES").Element("C_T_MIMES").Elements("item").ElementAt(1).Element("URL").Value)
        Assert.Equal({1, 3, 2}, {lFiles.Count, lData.Count, lMessages.Count})
        ' The content comes back as three lines for the one found file. Only the first line of the
        ' first file is checked.
        Assert.Equal({"/SAP/BW/Customer/logo.gif", "R0lGODlh", "style.css not found"}, {lData(0).URL, lData(0).LINE, lMessages(1).MESSAGE})
        Assert.Equal("W", lMaxType)
    End Sub

    <Fact>
    Public Sub Bics_OlapStatisticsAndViewDefinition()
        ' The statistics tables are created empty by the caller and filled in place from the
        ' reply.
        Dim lMessages As New Bics.BICS_PROV_MESSAGETable
        Dim lDataManager As New Bics.RSDDSTATDMTable
        Dim lOlap As New Bics.RSSTA_S_STATOLAPTable
        CommunicationFactory.RSBOLAP_BICS.RSBOLAP_BICS_GET_OLAP_STATISTI(lMessages, lDataManager, lOlap)
        Assert.Equal({1, 2, 3}, {lMessages.Count, lDataManager.Count, lOlap.Count})
        Assert.Equal({"I", "CUBE2", "3100"}, {lMessages(0).MSGTY, lDataManager(1).INFOCUBE, lOlap(0).EVENTID})

        Dim lRfc As IRSBOLAP_BICS_CONSUMER = CommunicationFactory.RSBOLAP_BICS_CONSUMER
        Dim lDefinition As Byte() = Nothing
        Dim lMaxType As String = Nothing, lHasInput As String = Nothing, lRequiresInput As String = Nothing
        Dim lConsumerMessages As Consumer.BICS_PROV_MESSAGETable = Nothing
        Dim lProperties As New Consumer.RSBOLAP_S_NAME_VALUETable
        lProperties.Add(New Consumer.RSBOLAP_S_NAME_VALUE With {.NAME = "QUERY", .VALUE = "Q0"})
        Dim lStatistics As New Consumer.RSSTA_S_EVENTINPUTTable
        lStatistics.Add(New Consumer.RSSTA_S_EVENTINPUT With {.EVENTID = "3100", .HANDLE = "1"})
        ' "X" is passed straight through as I_APPLY_SAMPLE_VARIABLES. The statistics table goes
        ' out as I_T_STATISTIC_INFO with its one row.
        lRfc.BICS_CONS_GET_VIEW_DEFINITION("X", lDefinition, lMaxType, lHasInput, lRequiresInput, lConsumerMessages, lProperties, lStatistics)
        Assert.Equal({"S", "", "X"}, {lMaxType, lHasInput, lRequiresInput})
        Assert.Equal("QUERYVIEW", XDocument.Load(New IO.MemoryStream(lDefinition)).Root.Name.LocalName)
        Assert.Equal(2, lConsumerMessages.Count)
        Assert.Equal("Variables needed", lConsumerMessages(1).MESSAGE)
        Assert.Equal("X", TestBackend.Received("BICS_CONS_GET_VIEW_DEFINITION").Element("I_APPLY_SAMPLE_VARIABLES").Value)
        Assert.Equal("3100", TestBackend.Received("BICS_CONS_GET_VIEW_DEFINITION").Element("I_T_STATISTIC_INFO").Element("item").Element("EVENTID").Value)

        ' The starting values are the opposite of the expected results. This proves the wrapper
        ' overwrites both Boolean outputs from the reply's flags.
        Dim lHas As Boolean = True, lRequires As Boolean = False
        lConsumerMessages = Nothing
        ' False is sent as an empty I_APPLY_SAMPLE_VARIABLES. The second argument becomes the
        ' property name and the first the property value.
        Dim lView As XmlDocument = lRfc.BICS_GET_Serialized_Queryview("Q1", "QUERY", lMaxType, lConsumerMessages, False, lHas, lRequires)
        Assert.Equal("Q1", lView.DocumentElement.GetAttribute("name"))
        Assert.False(lHas)
        Assert.True(lRequires)
        Assert.Equal(2, lConsumerMessages.Count)
        Dim lReceived As XElement = TestBackend.Received("BICS_CONS_GET_VIEW_DEFINITION")
        Assert.Equal("", lReceived.Element("I_APPLY_SAMPLE_VARIABLES").Value)
        Dim lSent As XElement = lReceived.Element("I_T_SERVICE_DESC_PROPERTIES").Elements("item").Single()
        Assert.Equal({"QUERY", "Q1"}, {lSent.Element("NAME").Value, lSent.Element("VALUE").Value})
    End Sub

    <Fact>
    Public Sub EmptyDefinitionsAndBackEndErrors()
        ' An empty definition gives no document.
        TestBackend.Reply("RS_BEX_REPORT_BICS_XML_GET", "<REPLY><E_MAX_MSG_TYPE>E</E_MAX_MSG_TYPE></REPLY>")
        TestBackend.Reply("BICS_CONS_GET_VIEW_DEFINITION", "<REPLY><E_MAX_MSG_TYPE>E</E_MAX_MSG_TYPE></REPLY>")
        ' The reply carries no definition, so both wrappers return Nothing instead of a document.
        Assert.Null(CommunicationFactory.RS_BEX_REPORT_RFC.GET_Serialized_Queryview("Q1", "QUERY", "", Nothing, False))
        Assert.Null(CommunicationFactory.RSBOLAP_BICS_CONSUMER.BICS_GET_Serialized_Queryview("Q1", "QUERY", "", Nothing))
        ' An ABAP exception ends in the runtime exception.
        TestBackend.Reply("RS_BEX_REPORT_LOAD_RFC", "<REPLY exception=""NOT_FOUND""/>")
        ' The NOT_FOUND reply surfaces as BExRfcRuntimeException. This happens even though every
        ' argument is a literal or Nothing, so no output reaches the caller.
        Assert.Throws(Of BExRfcRuntimeException)(Sub() CommunicationFactory.RS_BEX_REPORT_RFC.RS_BEX_REPORT_LOAD_RFC(Nothing, "", "", Nothing, Nothing, "", Nothing, Nothing, 0, Nothing, Nothing, ""))
    End Sub

End Class
