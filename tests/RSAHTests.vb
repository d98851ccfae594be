Imports System.Xml.Linq
Imports SAP.Middleware.Connector
Imports Xunit
Imports com.sap.bi.et.Communication.RSAH

''' <summary>
''' xUnit creates a fresh instance for each test, so each test logs on against the RSAH reply data
''' and is logged off in Dispose.
''' </summary>
Public Class RSAHTests
    Implements IDisposable

    Public Sub New()
        TestBackend.UseData("RSAH")
        Assert.True(TestBackend.LogOn())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CommunicationFactory.LogOff()
        ' The failure test switches CommunicationFactory to Standalone, and that setting outlives
        ' this instance, so it is set back to NCo3 here.
        CommunicationFactory.SetCommunicationMethod(CommunicationFactory.BExCommunicationMethod.NCo3)
    End Sub

    <Fact>
    Public Sub LaunchGuiRoutingServerAndReportSelection_ReachTheBackEnd()
        Dim lRSAH As IRSAH = CommunicationFactory.RSAH

        Dim lVariables As RRX_VARTable = Nothing
        lRSAH.RSAH_LAUNCH_EXCEL_CreateTables(lVariables)
        lVariables.Add(New RRX_VAR With {.VNAM = "0P_FYEAR", .LOW = "2024"})
        ' This blank row is still sent, so two items arrive in I_T_VAR.
        lVariables.Add(New RRX_VAR)
        lRSAH.RSAH_LAUNCH_EXCEL("GEN1", "A", "WB1", lVariables)
        ' I_NEW_SESSION "X" is not among the arguments passed above; RSAH_LAUNCH_EXCEL sends it by
        ' itself.
        AssertSent("RSAH_LAUNCH_EXCEL", "I_GENUNIID", "GEN1", "I_NEW_SESSION", "X", "I_OBJVERS", "A", "I_WORKBOOKID", "WB1")
        Assert.Equal(2, TestBackend.Received("RSAH_LAUNCH_EXCEL").Element("I_T_VAR").Elements("item").Count())
        ' Element("item") takes the first row, the one whose LOW is "2024".
        Assert.Equal("2024", TestBackend.Received("RSAH_LAUNCH_EXCEL").Element("I_T_VAR").Element("item").Element("LOW").Value)

        lRSAH.RSAH_LAUNCH_TRANSACTION_MASTER("RSA1")
        AssertSent("RSAH_LAUNCH_TRANSACTION_MASTER", "TRANSACTION", "RSA1")
        lRSAH.RSAH_LAUNCH_TRANSACTION_SLAVE_CreateET("SE38")
        AssertSent("RSAH_LAUNCH_TRANSACTION_SLAVE", "TRANSACTION", "SE38")
        lRSAH.RSAH_ENSURE_GUI_VISIBLE("X")
        AssertSent("RSAH_ENSURE_GUI_VISIBLE", "SWITCH", "X")

        Dim lHost As String = "", lService As String = ""
        ' Both arguments are outputs only and are filled from the reply.
        lRSAH.RSAH_GET_ROUTING_INFO(lHost, lService)
        Assert.Equal("/H/router/H/gwhost", lHost)
        Assert.Equal("sapgw00", lService)

        lRSAH.RSAH_BIW_SERVER("001", "EN", "DEMO")
        AssertSent("RSAH_BIW_SERVER", "CLIENT", "001", "LANGU", "EN", "USER", "DEMO")
        lRSAH.RSAH_BIW_CALL_SERVER("gwhost", "sapgw00", "BEX_PROG")
        ' IS_WEBDISPATCHER "X" is likewise sent without being passed in.
        AssertSent("RSAH_BIW_CALL_SERVER", "GWHOST", "gwhost", "GWSERV", "sapgw00", "IS_WEBDISPATCHER", "X", "PROGID", "BEX_PROG")

        Dim lSubrc As Integer, lReports As W3HTMLTable = Nothing
        ' The title goes in, while lSubrc and the report list come back, with a subrc of 4 and two
        ' lines.
        lRSAH.RSAH_DISPLAY_REPORT_F4_CreateET("Choose a report", lSubrc, lReports)
        AssertSent("RSAH_DISPLAY_REPORT_F4", "I_TITLE", "Choose a report")
        Assert.Equal(4, lSubrc)
        Assert.Equal(2, lReports.Count)
        Assert.Equal("ZQ_SALES", lReports(1).LINE)
    End Sub

    <Fact>
    Public Sub Failures_BecomeBExRfcRuntimeException_AndStandaloneIsNotSupported()
        Dim lRSAH As IRSAH = CommunicationFactory.RSAH
        TestBackend.Reply("RSAH_LAUNCH_TRANSACTION_MASTER", "<REPLY exception=""TRANSACTION_NOT_FOUND""/>")
        ' A back-end exception becomes BExRfcRuntimeException, carrying the ABAP exception name as
        ' Message and RfcAbapClassicException's type name as ErrorCode.
        Dim lAbap As BExRfcRuntimeException = Assert.Throws(Of BExRfcRuntimeException)(Sub() lRSAH.RSAH_LAUNCH_TRANSACTION_MASTER("ZZZ"))
        Assert.Equal("TRANSACTION_NOT_FOUND", lAbap.Message)
        Assert.Equal(GetType(RfcAbapClassicException).ToString(), lAbap.ErrorCode)

        CommunicationFactory.SetCommunicationMethod(CommunicationFactory.BExCommunicationMethod.Standalone)
        ' In Standalone the factory property itself throws, so no RSAH instance is handed out. A
        ' Function lambda is used because a property is read rather than a method called.
        Assert.Throws(Of ExceptionMethodNotSupported)(Function() CommunicationFactory.RSAH)
    End Sub

End Class
