Imports System.Xml.Linq
Imports com.sap.bi.et.common.BExObjects
Imports SAP.Middleware.Connector
Imports Xunit

''' <summary>Back-end URLs and how connector errors of a wrapper call reach the caller.</summary>
Public Class UrlTests
    Implements IDisposable

    ''' <summary>
    ''' One name serves both as the reply file written by TestBackend.Reply and as the record read
    ''' back by TestBackend.Received.
    ''' </summary>
    Private Const cUrlGet As String = "RSWAD_URL_GET"

    Public Sub Dispose() Implements IDisposable.Dispose
        CommunicationFactory.LogOff()
    End Sub

    ''' <summary>The parameters RSWAD_URL_GET received last, in the order I_ACTION, I_OBJTYPE, I_TECHNAME, I_ADDITIONAL_QUERY_STRING, I_SERVICE_35, I_SUFFIX_35.</summary>
    Private Shared Function SentUrlRequest() As String
        ' Received returns Nothing when no call was recorded, and Element would then fail. Every
        ' caller therefore makes a URL call first.
        Dim lReceived As XElement = TestBackend.Received(cUrlGet)
        ' Joining the six values with "|" lets one string comparison check them all. An empty
        ' parameter shows as nothing between two bars, for example
        ' "CONSTRUCT_START_URL|ELEM|ZQ1|var=1||".
        Return String.Join("|", {"I_ACTION", "I_OBJTYPE", "I_TECHNAME", "I_ADDITIONAL_QUERY_STRING", "I_SERVICE_35", "I_SUFFIX_35"}.Select(Function(n) lReceived.Element(n).Value))
    End Function

    <Fact>
    Public Sub ConstructUrls_AskRswadUrlGetPerAction()
        TestBackend.UseData("Urls")
        Assert.True(TestBackend.LogOn())
        ' The reply carries subrc 4, maximum type W and one message, so that every ByRef output of
        ' ConstructStartURL can be checked.
        TestBackend.Reply(cUrlGet, "<REPLY><E_URL>http://bw/start?q=1</E_URL><E_SUBRC>4</E_SUBRC><E_MAX_MESSAGE_TYPE>W</E_MAX_MESSAGE_TYPE><E_T_MESSAGE><item><MSGTY>W</MSGTY><MESSAGE>Variables ignored</MESSAGE></item></E_T_MESSAGE></REPLY>")
        Dim lSubrc As Integer
        Dim lMaxType As String = ""
        Dim lMessages As RSWAD.BICS_PROV_T_MESSAGE = Nothing
        Dim lException As Exception = Nothing
        ' The query string "&var=1" is sent as "var=1" with its leading ampersand removed, and
        ' BExObjectType.Query goes out as ELEM.
        Assert.Equal("http://bw/start?q=1", BExURLServices.ConstructStartURL(BExObjectType.Query, "ZQ1", "&var=1", lSubrc, lMaxType, lMessages, lException))
        Assert.Equal("CONSTRUCT_START_URL|ELEM|ZQ1|var=1||", SentUrlRequest())
        Assert.Equal(4, lSubrc)
        Assert.Equal("W", lMaxType)
        Assert.Equal("Variables ignored", lMessages(0).MESSAGE)
        Assert.Null(lException)
        Assert.Equal("http://bw/start?q=1", BExURLServices.ConstructBroadCastStartURL(BExObjectType.Workbook, "WB1", "&b=2"))
        ' The broadcast call keeps "&b=2" unchanged, maps Workbook to XLWB and sets I_SERVICE_35
        ' to BROADCASTER_START.
        Assert.Equal("CONSTRUCT_BROADCAST_START_URL|XLWB|WB1|&b=2|BROADCASTER_START|", SentUrlRequest())
        Assert.Equal("http://bw/start?q=1", BExURLServices.ConstructExportObjectintoPortalContentDirectoryURL(BExObjectType.WebTemplate, "T1", "&c=3"))
        ' The portal export call strips the ampersand as the start URL call does, maps WebTemplate
        ' to BTMP and uses the same BROADCASTER_START service.
        Assert.Equal("CONSTRUCT_PORTAL_EXPORT_URL|BTMP|T1|c=3|BROADCASTER_START|", SentUrlRequest())
        Assert.Equal("http://bw/start?q=1", BExURLServices.ConstructURL3x(UrlService.HttpxBExDefault, "sfx"))
        ' The 3.x call sends no object type or name. Its suffix fills the query string slot, and
        ' its service is CONSTRUCT_START_URL_3X.
        Assert.Equal("CONSTRUCT_START_URL_3x|||sfx|CONSTRUCT_START_URL_3X|", SentUrlRequest())
    End Sub

    <Fact>
    Public Sub DocuUrl_AskedOncePerTopic_PlanningWorkbenchFromPrefix()
        TestBackend.UseData("Urls")
        Assert.True(TestBackend.LogOn())
        ' The first request for a topic sends a DOCU_URL command carrying the topic name in upper
        ' case.
        Assert.Equal("http://help.example/bw?&topic=grid", BExURLServices.GetDocuUrl(BExURLServices.BExTopic.XLADesignGrid))
        Dim lCommand As XElement = XElement.Parse(TestBackend.Received("RSR_NET_INTERFACE.DOCU_URL").Element("I_INPUT").Value)
        Assert.Equal("DOCU_URL", lCommand.Element("CMD").Value)
        Assert.Equal("XLADESIGNGRID", lCommand.Element("TOPIC").Value)
        TestBackend.Reply("RSR_NET_INTERFACE.DOCU_URL", "<REPLY><E_OUTPUT></E_OUTPUT></REPLY>")
        ' The reply is now empty, yet the earlier URL comes back, so a topic's URL is kept after
        ' its first fetch.
        Assert.Equal("http://help.example/bw?&topic=grid", BExURLServices.GetDocuUrl(BExURLServices.BExTopic.XLADesignGrid))
        Assert.Equal("http://www.bi-vendor.example", BExURLServices.GetDocuUrl(BExURLServices.BExTopic.SELGeneral))
        ' A topic not asked for before is sent to the back end, and a URL is still returned
        ' despite the empty reply.
        Assert.Equal("SELGENERAL", XElement.Parse(TestBackend.Received("RSR_NET_INTERFACE.DOCU_URL").Element("I_INPUT").Value).Element("TOPIC").Value)
        ' The redirect path is percent-encoded: %2F stands for / and %7E for ~.
        Assert.Equal("http://localhost:50000/webdynpro/logon/logonServlet?redirectURL=%2Fwebdynpro%2Fdispatcher%2Fsap.com%2Fbi%7Eplan%7Eworkbench1%2FModeler", BExURLServices.PlanningWorkbenchUrl)
    End Sub

    <Fact>
    Public Sub BackendFailures_ReachCallerAsBExRfcExceptions()
        TestBackend.UseData("Urls")
        Assert.True(TestBackend.LogOn())
        ' No reply file: the function does not exist.
        Dim lRuntime As BExRfcRuntimeException = Assert.Throws(Of BExRfcRuntimeException)(Function() BExURLServices.ConstructStartURL(BExObjectType.Query, "ZQ1"))
        Assert.Equal(cUrlGet, lRuntime.Message)
        Assert.Equal("SAP.Middleware.Connector.RfcFunctionNotFoundException", lRuntime.ErrorCode)
        Assert.Equal(0, lRuntime.ErrorGroup)
        ' An ABAP exception of the function.
        TestBackend.Reply(cUrlGet, "<REPLY exception=""NO_AUTHORITY""/>")
        lRuntime = Assert.Throws(Of BExRfcRuntimeException)(Function() BExURLServices.ConstructStartURL(BExObjectType.Query, "ZQ1"))
        ' For an ABAP exception, the exception name becomes the Message.
        Assert.Equal("NO_AUTHORITY", lRuntime.Message)
        Assert.Equal("SAP.Middleware.Connector.RfcAbapClassicException", lRuntime.ErrorCode)
        ' The user is no longer let in.
        TestBackend.Reply("users", "<USERS/>")
        ' A users reply with no users makes the next call fail at logon.
        lRuntime = Assert.Throws(Of BExRfcRuntimeException)(Function() BExURLServices.ConstructStartURL(BExObjectType.Query, "ZQ1"))
        Assert.Equal("SAP.Middleware.Connector.RfcLogonException", lRuntime.ErrorCode)
        ' The host is no longer reached: the URL services hand the error back in e_exception.
        Dim lParameters As RfcConfigParameters = CommunicationFactory.SAPConnection.GetNCoDestination().Parameters
        ' This changes the parameters of the live destination, so the next call cannot reach the
        ' host.
        lParameters("ASHOST") = "backend.invalid"
        Dim lException As Exception = Nothing
        ' When e_exception is passed, ConstructStartURL returns Nothing and hands over the error
        ' instead of throwing it.
        Assert.Null(BExURLServices.ConstructStartURL(BExObjectType.Query, "ZQ1", e_exception:=lException))
        ' The host is restored before the assertions, so a failing assertion does not leave the
        ' destination pointing at an unreachable host.
        lParameters("ASHOST") = "localhost"
        ' The error is the base BExRfcException, not the runtime subtype raised in the cases
        ' above.
        Dim lRfc As BExRfcException = Assert.IsType(Of BExRfcException)(lException)
        Assert.Equal("partner 'backend.invalid' not reached", lRfc.Message)
        Assert.Equal("SAP.Middleware.Connector.RfcCommunicationException", lRfc.ErrorCode)
        Assert.Equal(0, lRfc.ErrorGroup)
        ' At logon the connector's error reaches the caller unmapped.
        CommunicationFactory.LogOff()
        ' At logon the connector's own RfcCommunicationException propagates without being wrapped.
        Assert.Throws(Of RfcCommunicationException)(Function() CommunicationFactory.LogOnFromVBA(False, TestBackend.User, TestBackend.Password, "BWT", "backend.invalid", 0, "001", "EN", "", ""))
    End Sub

End Class
