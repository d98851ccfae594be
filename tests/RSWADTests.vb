Imports SAP.Middleware.Connector
Imports Xunit
Imports com.sap.bi.et.Communication.RSWAD

''' <summary>RSWAD through CommunicationFactory.RSWAD (RSWADrfc). Replies: tests/data/RSWAD.</summary>
Public Class RSWADTests
    Implements IDisposable

    ''' <summary>
    ''' Only logs off. No test in this class changes the communication method, so there is nothing
    ''' else to reset.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CommunicationFactory.LogOff()
    End Sub

    ''' <summary>
    ''' Each test calls this first instead of relying on a constructor. It selects the RSWAD
    ''' replies, requires a successful logon and checks that the factory returned the RFC
    ''' implementation.
    ''' </summary>
    Private Shared Function Connect() As IRSWAD
        TestBackend.UseData("RSWAD")
        Assert.True(TestBackend.LogOn())
        Dim lRSWAD As IRSWAD = CommunicationFactory.RSWAD
        Assert.IsType(Of RSWADrfc)(lRSWAD)
        Return lRSWAD
    End Function

    ''' <summary>The named scalars (or row counts of tables) the back end received.</summary>
    Private Shared Function Sent(ByVal iFunction As String, ByVal ParamArray iParameters() As String) As String()
        Dim lReceived As XElement = TestBackend.Received(iFunction)
        ' A name containing "_T_" is treated as a table and yields its child count as a string;
        ' any other name yields the element's text. For example, C_T_R3TEXT with one row gives
        ' "1", so mixed results compare as one string array. I_MDDATA has no "_T_", so its text is
        ' returned.
        Return iParameters.Select(Function(p) If(p.Contains("_T_"), CStr(lReceived.Element(p).Elements().Count()), lReceived.Element(p).Value)).ToArray()
    End Function

    <Fact>
    Public Sub UrlGet_SendsEachInputUnderItsName_CreateETReplacesMessages()
        Dim lRSWAD As IRSWAD = Connect()
        ' lMsg starts with one row whose MSGID is ZURL, and lSubrc starts at -1. Both the sent
        ' table and any output the call leaves untouched would show in the asserts.
        Dim lUrl As String = "", lSubrc As Integer = -1, lType As String = "", lMsg As New BICS_PROV_T_MESSAGE From {New BICS_PROV_S_MESSAGE With {.MSGID = "ZURL"}}
        Dim lGiven As BICS_PROV_T_MESSAGE = lMsg
        lRSWAD.RSWAD_URL_GET("ACT", "OBJ", "TECH", "QS", "SRV", "SFX", lUrl, lSubrc, lType, lMsg)
        Assert.Equal({"ACT", "OBJ", "TECH", "QS", "SRV", "SFX"}, Sent("RSWAD_URL_GET", "I_ACTION", "I_OBJTYPE", "I_TECHNAME", "I_ADDITIONAL_QUERY_STRING", "I_SERVICE_35", "I_SUFFIX_35"))
        Assert.Equal({"http://localhost:8000/bw", "4", "W", "2"}, {lUrl, CStr(lSubrc), lType, CStr(lMsg.Count)})
        ' The plain call keeps the caller's table object, so lGiven and lMsg are still the same
        ' instance.
        Assert.Same(lGiven, lMsg)
        ' The ZURL row did reach the back end as E_T_MESSAGE. Afterwards the same table holds only
        ' the two reply rows, the first with MSGID RSWAD and the second with "Query not found".
        Assert.Equal({"ZURL", "RSWAD", "Query not found"}, {SentField("RSWAD_URL_GET", "E_T_MESSAGE", "MSGID"), lMsg(0).MSGID, lMsg(1).MESSAGE})
        lRSWAD.RSWAD_URL_GET_CreateET("ACT", "OBJ", "TECH", "QS", "SRV", "SFX", lUrl, lSubrc, lType, lMsg)
        ' The _CreateET variant puts a new table into lMsg, again with the two reply rows.
        Assert.NotSame(lGiven, lMsg)
        Assert.Equal(2, lMsg.Count)
    End Sub

    <Fact>
    Public Sub TextsGetSet_CarryTheTextTables()
        Dim lRSWAD As IRSWAD = Connect()
        Dim lNoChange As String = "", lNoDelete As String = "", lType As String = "", lString As String = "", lSubrc As Integer = -1
        Dim lText As New RSZW_X_TEXTTable From {New RSZW_X_TEXT With {.TEXTID = "T001"}}, lRes As RSZW_X_TEXTRESOURCETable = Nothing, lMsg As BICS_PROV_T_MESSAGE = Nothing
        ' lText goes out with its one row, while lRes is Nothing and is sent as zero rows, as the
        ' "1" and "0" below show.
        lRSWAD.RSBEX_TEXTS_GET(lNoChange, lNoDelete, lType, lString, lSubrc, lText, lRes, lMsg)
        Assert.Equal({"1", "0"}, Sent("RSBEX_TEXTS_GET", "C_T_R3TEXT", "C_T_R3TEXTRESOURCE"))
        Assert.Equal({"C", "D", "W", "texts", "4"}, {lNoChange, lNoDelete, lType, lString, CStr(lSubrc)})
        Assert.Equal({2, 3, 1}, {lText.Count, lRes.Count, lMsg.Count})
        Assert.Equal({"T001", "Revenue", "R3", "W"}, {SentField("RSBEX_TEXTS_GET", "C_T_R3TEXT", "TEXTID"), lText(0).TEXT, lRes(2).RESOURCEID, lMsg(0).MSGTY})
        ' Cleared so that the SET call starts without a message table of its own.
        lMsg = Nothing
        lRSWAD.RSBEX_TEXTS_SET("<texts/>", lType, lString, lSubrc, lText, lRes, lMsg)
        ' lText and lRes now hold the GET reply, so the sent counts "2" and "3" equal the counts
        ' checked just above.
        Assert.Equal({"<texts/>", "2", "3"}, Sent("RSBEX_TEXTS_SET", "I_STRING", "C_T_R3TEXT", "C_T_R3TEXTRESOURCE"))
        Assert.Equal({"I", "saved", "2"}, {lType, lString, CStr(lSubrc)})
        Assert.Equal({1, 3, 2}, {lText.Count, lRes.Count, lMsg.Count})
        Assert.Equal({"R1", "Saved text", "Texts saved"}, {SentField("RSBEX_TEXTS_SET", "C_T_R3TEXTRESOURCE", "RESOURCEID"), lText(0).TEXT, lMsg(1).MESSAGE})
    End Sub

    <Fact>
    Public Sub MimeDownload_ReturnsDataAndEntries()
        Dim lRSWAD As IRSWAD = Connect()
        Dim lType As String = "", lSubrc As Integer = -1, lData As RSZW_T_BLOBDATA = Nothing, lMsg As BICS_PROV_T_MESSAGE = Nothing, lMime As RSZWMD_TX_MIME = Nothing
        ' Every output starts as Nothing and comes back filled from the reply.
        lRSWAD.RSWAD_MIME_DOWNLOAD("X", "C:\fe", "/mime", lType, lSubrc, lData, lMsg, lMime)
        Assert.Equal({"X", "C:\fe", "/mime"}, Sent("RSWAD_MIME_DOWNLOAD", "I_CHECK_AUTHORITY", "I_FE_ROOT", "I_MIME_ROOT"))
        Assert.Equal({"S", "4"}, {lType, CStr(lSubrc)})
        Assert.Equal({2, 1, 3}, {lData.Count, lMsg.Count, lMime.Count})
        Assert.Equal({"QUJD", "MIME read", "logo.gif"}, {lData(1).LINE, lMsg(0).MESSAGE, lMime(2).FILENAME})
    End Sub

    <Fact>
    Public Sub StaticMetadataIO_SendsAndReturnsBytes()
        Dim lRSWAD As IRSWAD = Connect()
        Dim lType As String = "", lMdData As Byte() = Nothing, lLen As Integer, lStr As String = "", lTxt As String = "", lXml As String = ""
        Dim lSubrc As Integer = -1, lStamp As String = "", lVersion As String = ""
        Dim lMd As New TBL4096Table From {New TBL4096 With {.LINE = "<md/>"}}, lFix As RRXW1_FIXVALTable = Nothing, lMsg As BICS_PROV_T_MESSAGE = Nothing
        Dim lMime As RSZWMD_TX_MIME = Nothing, lRet As BAPIRET2Table = Nothing, lSData As RRXW3THTML = Nothing, lSEntries As RSZWMD_TX_MIME = Nothing
        Dim lXData As RSZW_T_BLOBDATA = Nothing, lXEntries As RSZWMD_TX_MIME = Nothing
        lRSWAD.RSWAD_STATIC_METADATA_IO("fe", "EN", New Byte() {1, 2, 3}, "req", "2023", "v1", "750", lType, lMdData, lLen, lStr, lTxt, lXml, lSubrc, lStamp, lVersion,
                                        lMd, lFix, lMsg, lMime, lRet, lSData, lSEntries, lXData, lXEntries)
        ' The byte array {1, 2, 3} reaches the back end as its Base64 text "AQID". The single
        ' C_T_MDDATA row is counted as "1".
        Assert.Equal({"fe", "EN", "AQID", "req", "2023", "v1", "750", "1"},
                     Sent("RSWAD_STATIC_METADATA_IO", "I_FEDIR_ROOT", "I_LANGPREF", "I_MDDATA", "I_REQUESTSTRING", "I_TIMESTAMP", "I_VERSION", "I_RELEASE", "C_T_MDDATA"))
        Assert.Equal(New Byte() {4, 5, 6}, lMdData)
        Assert.Equal({"W", "3", "str", "txt", "xml", "4", "20240101", "v2"}, {lType, CStr(lLen), lStr, lTxt, lXml, CStr(lSubrc), lStamp, lVersion})
        ' All nine tables are checked in argument order. lMime, lSEntries and lXEntries share
        ' RSZWMD_TX_MIME, so swapping them would break the expected counts 1, 2 and 3.
        Assert.Equal({2, 1, 3, 1, 2, 4, 2, 5, 3}, {lMd.Count, lFix.Count, lMsg.Count, lMime.Count, lRet.Count, lSData.Count, lSEntries.Count, lXData.Count, lXEntries.Count})
        Assert.Equal({"<md/>", "md2", "X", "Metadata written", "s1.css", "<s4/>", "x5", "text/xml"},
                     {SentField("RSWAD_STATIC_METADATA_IO", "C_T_MDDATA", "LINE"), lMd(1).LINE, lFix(0).KEY, lRet(1).MESSAGE, lSEntries(0).FILENAME, lSData(3).LINE, lXData(4).LINE, lXEntries(2).MIMETYPE})
    End Sub

    <Fact>
    Public Sub WebPublishing_ValueHelpAndCallService()
        Dim lRSWAD As IRSWAD = Connect()
        Dim lType As String = "", lMessages As String = "", lResult As String = "", lSubrc As Integer = -1
        Dim lChavt As RSWEBPUB_T_ATR_F4 = Nothing, lHtml As RRXW3THTML = Nothing, lMsg As BICS_PROV_T_MESSAGE = Nothing
        ' The second parameter row is blank but is still sent, giving "2" rows for I_T_PARAMS.
        Dim lParams As New RSWEBPUB_T_PARAMETER From {New RSWEBPUB_S_PARAMETER With {.NAME = "IOBJNM", .VALUE = "0CALMONTH"}, New RSWEBPUB_S_PARAMETER}
        lRSWAD.RSWAD_PF_WEBPUBGETVH("ctx", "obj", New RSZWMD_X_ITEMPARAM With {.ITEMID = "TABLE_1"}, "/x", "req", "T1", lType, lMessages, lResult, lSubrc, lParams, lChavt, lHtml, lMsg)
        Assert.Equal({"ctx", "obj", "/x", "req", "T1", "2"}, Sent("RSWAD_PF_WEBPUBGETVH", "I_CONTEXTXML", "I_OBJECTXML", "I_PARAMXPATH", "I_REQUEST", "I_TMPLID", "I_T_PARAMS"))
        Assert.Equal({"W", "msgs", "vh", "4"}, {lType, lMessages, lResult, CStr(lSubrc)})
        Assert.Equal({1, 2, 3}, {lChavt.Count, lHtml.Count, lMsg.Count})
        Assert.Equal({"TABLE_1", "0CALMONTH", "202401", "<td>2</td>", "E"},
                     {SentField("RSWAD_PF_WEBPUBGETVH", "I_PARAMMETADATA", "ITEMID"), SentField("RSWAD_PF_WEBPUBGETVH", "I_T_PARAMS", "VALUE"), lChavt(0).KEY, lHtml(1).LINE, lMsg(2).MSGTY})
        ' Reset so that the service call starts without the three value-help messages.
        lMsg = Nothing
        lRSWAD.RSWAD_WEBPUB_CALL_SERVICE("SAVE", "desc", "cfrag", "nfrag", "<t/>", "T2", lType, lMessages, lResult, lSubrc, lMsg)
        Assert.Equal({"SAVE", "desc", "cfrag", "nfrag", "<t/>", "T2"}, Sent("RSWAD_WEBPUB_CALL_SERVICE", "I_ACTION", "I_CONTEXTDESCRIPTION", "I_CONTEXTFRAGMENT", "I_NODEFRAGMENT", "I_TEMPLATE", "I_TMPLID"))
        Assert.Equal({"I", "m2", "done", "2", "1", "Template saved"}, {lType, lMessages, lResult, CStr(lSubrc), CStr(lMsg.Count), lMsg(0).MESSAGE})
    End Sub

    <Fact>
    Public Sub TransformData_ReturnsTenSlotsInOrder()
        Dim lRSWAD As IRSWAD = Connect()
        ' lData(9) declares ten slots, 0 to 9. VB passes each array element ByRef, so every output
        ' lands in its own slot, and "d0" to "d9" prove the order.
        Dim lData(9) As String, lType As String = "", lPattern As String = "", lSubrc As Integer = -1, lMsg As BICS_PROV_T_MESSAGE = Nothing
        lRSWAD.RSWAD_TRANSFORM_DATA_GET("X", "NAME", "TYPE", lData(0), lData(1), lData(2), lData(3), lData(4), lData(5), lData(6), lData(7), lData(8), lData(9), lType, lPattern, lSubrc, lMsg)
        Assert.Equal({"X", "NAME", "TYPE"}, Sent("RSWAD_TRANSFORM_DATA_GET", "I_COMPLETED", "I_TRANSFORMNAME", "I_TRANSFORMTYPE"))
        Assert.Equal({"d0", "d1", "d2", "d3", "d4", "d5", "d6", "d7", "d8", "d9"}, lData)
        ' MSGNO is a string, so the leading zero of "042" survives.
        Assert.Equal({"W", "pat", "4", "1", "042"}, {lType, lPattern, CStr(lSubrc), CStr(lMsg.Count), lMsg(0).MSGNO})
    End Sub

    <Fact>
    Public Sub TemplateServices_SendsActionAndReturnsResult()
        Dim lRSWAD As IRSWAD = Connect()
        Dim lType As String = "", lResult As String = "", lSubrc As Integer = -1, lUrl As String = "", lMsg As BICS_PROV_T_MESSAGE = Nothing
        lRSWAD.RSWAD_TEMPLATE_SERVICES("CHECK", "X", "<in/>", "Y", "T1", lType, lResult, lSubrc, lUrl, lMsg)
        Assert.Equal({"CHECK", "X", "<in/>", "Y", "T1"}, Sent("RSWAD_TEMPLATE_SERVICES", "I_ACTION", "I_EXTENDED_CHECK", "I_INPUT", "I_NO_TEXT_SUBST", "I_TMPLID"))
        Assert.Equal({"W", "ok", "4", "http://localhost:8000/t", "2", "Item unknown"}, {lType, lResult, CStr(lSubrc), lUrl, CStr(lMsg.Count), lMsg(1).MESSAGE})
    End Sub

    <Fact>
    Public Sub TransportCheck_ReturnsFlagsAndObjects()
        Dim lRSWAD As IRSWAD = Connect()
        Dim lPackage As String = "", lRequests As String = "", lSubrc As Integer = -1, lType As String = ""
        ' Two rows go out, the second one blank; both count toward the "2" sent.
        Dim lObjects As New RSBEXTR_T_TLOGO_TRANS From {New RSBEXTR_S_TLOGO_TRANS With {.TLOGO = "BTMP", .OBJNM = "ZT1"}, New RSBEXTR_S_TLOGO_TRANS}, lMsg As BICS_PROV_T_MESSAGE = Nothing
        lRSWAD.RSBEXTR_CHECK_OBJECTS("X", lPackage, lRequests, lSubrc, lType, lObjects, lMsg)
        Assert.Equal({"X", "2"}, Sent("RSBEXTR_CHECK_OBJECTS", "I_SIMULATE_WRITE", "C_T_TRANSPORT_OBJECTS"))
        Assert.Equal({"P", "R", "4", "W"}, {lPackage, lRequests, CStr(lSubrc), lType})
        ' C_T_TRANSPORT_OBJECTS is a changing table: two rows go out and three come back. The
        ' first returned row carries a transport request in TRKORR.
        Assert.Equal({3, 1}, {lObjects.Count, lMsg.Count})
        Assert.Equal({"ZT1", "BWK900001", "Package required"}, {SentField("RSBEXTR_CHECK_OBJECTS", "C_T_TRANSPORT_OBJECTS", "OBJNM"), lObjects(0).TRKORR, lMsg(0).MESSAGE})
    End Sub

    <Fact>
    Public Sub Failure_BackEndExceptionBecomesBExRfcRuntimeException()
        Dim lRSWAD As IRSWAD = Connect()
        ' Overrides the stored reply for this function with the ABAP exception TEMPLATE_NOT_FOUND.
        TestBackend.Reply("RSWAD_TEMPLATE_SERVICES", "<REPLY exception=""TEMPLATE_NOT_FOUND""/>")
        Dim lEx As BExRfcRuntimeException = Assert.Throws(Of BExRfcRuntimeException)(
            Sub() lRSWAD.RSWAD_TEMPLATE_SERVICES("CHECK", "", "", "", "T1", "", "", 0, "", Nothing))
        ' The wrapping matches RRXWS and RSAH: Message is the ABAP exception name, and ErrorCode
        ' is the full type name of RfcAbapClassicException.
        Assert.Equal({"TEMPLATE_NOT_FOUND", GetType(RfcAbapClassicException).ToString()}, {lEx.Message, lEx.ErrorCode})
    End Sub

End Class
