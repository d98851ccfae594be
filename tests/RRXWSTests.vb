Imports System.Xml.Linq
Imports SAP.Middleware.Connector
Imports Xunit
Imports com.sap.bi.et.Communication.RRXWS

Public Class RRXWSTests
    Implements IDisposable

    Public Sub New()
        ' Points TestBackend at the RRXWS reply data and logs on before each test. If LogOn
        ' returns False, the test fails here, before any RRXWS call is made.
        TestBackend.UseData("RRXWS")
        Assert.True(TestBackend.LogOn())
    End Sub

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs after every one of the four tests
    ''' below, even when a test fails.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CommunicationFactory.LogOff()
        ' The communication method is set on CommunicationFactory, not on this instance. Without
        ' this reset, the Standalone test would leave later tests with RRXWSstandalone instead of
        ' RRXWSrfc.
        CommunicationFactory.SetCommunicationMethod(CommunicationFactory.BExCommunicationMethod.NCo3)
    End Sub

    ''' <summary>
    ''' Counts the item children of one table element in the XML the back end received for the
    ''' function. A table that went out with no rows gives 0, as I_T_ATR does in the save below.
    ''' </summary>
    Private Shared Function RowsSent(ByVal iFunction As String, ByVal iTable As String) As Integer
        Return TestBackend.Received(iFunction).Element(iTable).Elements("item").Count()
    End Function

    <Fact>
    Public Sub Rfc_RenderersItemTagsItemsViewsAndRendererInput()
        Dim lRRXWS As IRRXWS = CommunicationFactory.RRXWS
        ' The previous Dispose left the method at NCo3, so the factory hands out the RFC
        ' implementation. Its failures are wrapped, as the third test shows.
        Assert.IsType(Of RRXWSrfc)(lRRXWS)

        Dim lReturn As BAPIRET2 = Nothing, lAttributes As RRXWS_ATTRIBUTETable = Nothing, lDependencies As RRXWS_RENDERER_DEPTable = Nothing, lRenderers As RRXWS_RENDERERTable = Nothing
        ' The _CreateET variant supplies the export tables itself. So every table argument starts
        ' as Nothing and is still read afterwards, and the publisher goes out as I_PUBLISHER.
        lRRXWS.RRXWS_RENDERER_GET_CreateET("PUB1", lReturn, lAttributes, lDependencies, lRenderers)
        AssertSent("RRXWS_RENDERER_GET", "I_PUBLISHER", "PUB1")
        Assert.NotNull(lReturn)
        Assert.Equal(2, lAttributes.Count)
        Assert.Equal(1, lDependencies.Count)
        Assert.Equal(3, lRenderers.Count)
        Assert.Equal("Renderers read", lReturn.MESSAGE)
        ' Indexes are zero-based: lAttributes(1) is the second of two rows, and lRenderers(2) is
        ' the last of three.
        Assert.Equal("TYPE", lAttributes(1).ATTRIBUTE)
        Assert.Equal("Map", lRenderers(2).TEXT)

        ' lTagReturn is both sent and read. Its TYPE "I" must appear in the sent C_S_RETURN, and
        ' afterwards its MESSAGE carries the reply text "Tag built".
        Dim lHtml As W3HTMLTable = Nothing, lTagReturn As New BAPIRET2 With {.TYPE = "I"}
        lRRXWS.RRXWS_GET_ITEM_TAG("ITEM1", "Item one", "VIEW1", "View one", "WB_ITEM", "WB_VIEW", lTagReturn, lHtml)
        AssertSent("RRXWS_GET_ITEM_TAG", "I_ITEMID", "ITEM1", "I_ITEM_NAME", "Item one", "I_VIEWID", "VIEW1", "I_VIEW_NAME", "View one", "I_WBID_ITEM", "WB_ITEM", "I_WBID_VIEW", "WB_VIEW")
        Assert.Equal("I", SentField("RRXWS_GET_ITEM_TAG", "C_S_RETURN", "TYPE"))
        ' lHtml went in as Nothing and comes back holding the two reply lines, the second being
        ' the closing tag.
        Assert.Equal(2, lHtml.Count)
        Assert.Equal("</object>", lHtml(1).LINE)
        Assert.Equal("Tag built", lTagReturn.MESSAGE)

        ' A save built from _CreateTables: the filled input tables reach the back end.
        Dim lAtr As RRX_ATRTable = Nothing, lCel As RRX_CELTable = Nothing, lCon As RRX_CONTable = Nothing, lDim As RRX_DIMTable = Nothing, lDrill As RRX_DRILLTable = Nothing, lFac As RRX_FACTable = Nothing
        Dim lHry As RRX_HRY_TYPESTable = Nothing, lMem As RRX_MEMTable = Nothing, lPrp As RRX_PROPERTIESTable = Nothing, lVar As RRX_VARTable = Nothing, lMsg As W3HTMLTable = Nothing
        ' _CreateTables allocates all eleven tables empty so that rows can be added before the
        ' call. Any table left untouched, such as lAtr, goes out with zero rows.
        lRRXWS.RRXWS_SAVE_VIEW_CreateTables(lAtr, lCel, lCon, lDim, lDrill, lFac, lHry, lMem, lPrp, lVar, lMsg)
        lDrill.Add(New RRX_DRILL With {.IOBJNM = "0CUSTOMER"})
        lDrill.Add(New RRX_DRILL With {.IOBJNM = "0MATERIAL"})
        lVar.Add(New RRX_VAR With {.VNAM = "VAR1", .LOW = "2024"})
        Dim lSubrc As Integer
        ' The BAPIRET2 is built inline and never read. lSubrc and lMsg carry the results checked
        ' below.
        lRRXWS.RRXWS_SAVE_VIEW("My view", "X", "VIEW1", "GLOBAL1", "WB1", New BAPIRET2, lSubrc, lAtr, lCel, lCon, lDim, lDrill, lFac, lHry, lMem, lPrp, lVar, lMsg)
        AssertSent("RRXWS_SAVE_VIEW", "I_DESCRIPTION", "My view", "I_OVERWRITE", "X", "I_VIEWID", "VIEW1", "I_VIEWIDGLOBAL", "GLOBAL1", "I_WBID", "WB1")
        ' Two drill rows and one variable row were added, so the back end must receive exactly two
        ' and one items.
        Assert.Equal(2, RowsSent("RRXWS_SAVE_VIEW", "I_T_DRILL"))
        Assert.Equal(1, RowsSent("RRXWS_SAVE_VIEW", "I_T_VAR"))
        Assert.Equal("VAR1", SentField("RRXWS_SAVE_VIEW", "I_T_VAR", "VNAM"))
        ' SentField reads the first sent row, so "0CUSTOMER" also shows that the drill rows kept
        ' the order in which they were added.
        Assert.Equal("0CUSTOMER", SentField("RRXWS_SAVE_VIEW", "I_T_DRILL", "IOBJNM"))
        Assert.Equal(0, RowsSent("RRXWS_SAVE_VIEW", "I_T_ATR"))
        Assert.Equal(4, lSubrc)
        ' lMsg was created empty by _CreateTables and now holds the two reply lines, "View saved"
        ' first.
        Assert.Equal(2, lMsg.Count)
        Assert.Equal("View saved", lMsg(0).LINE)

        Dim lCustom As BAPICONTENTable = Nothing, lRender As RRXWS_RENDER_ATRTable = Nothing, lMessages As BAPIRET2Table = Nothing
        ' All three tables start as Nothing and come back created and filled by the call, with
        ' one, two and three rows.
        lRRXWS.RRXWS_LOAD_ITEM_I_CreateET("ITEM1", "VIEW1", "WB1", lCustom, lRender, lMessages)
        AssertSent("RRXWS_LOAD_ITEM_I", "I_ITEMID", "ITEM1", "I_VIEWID", "VIEW1", "I_WBID", "WB1")
        Assert.Equal(1, lCustom.Count)
        Assert.Equal(2, lRender.Count)
        Assert.Equal(3, lMessages.Count)
        Assert.Equal("300", lCustom(0).VALUE)
        Assert.Equal("TITLE", lRender(1).NAME)
        Assert.Equal("three", lMessages(2).MESSAGE)

        ' Renderer input: same-typed tables (columns, rows, slicer) must come back under their own names.
        Dim lStateful As String = "", lAtr2 As RRX_ATRTable = Nothing, lAttrCols As RRX_ATTR_DATATable = Nothing, lAttrRows As RRX_ATTR_DATATable = Nothing, lAxisAttrs As RRX_AXIS_ATTRSTable = Nothing
        Dim lAxisChars As RRX_AXIS_CHARSTable = Nothing, lCols As RRX_AXIS_DATATable = Nothing, lRows As RRX_AXIS_DATATable = Nothing, lSlicer As RRX_AXIS_DATATable = Nothing, lInfo As RRX_AXIS_INFOTable = Nothing
        Dim lCel2 As RRX_CELTable = Nothing, lCells As BAPI6111CDTable = Nothing, lCon2 As RRX_CONTable = Nothing, lCustom2 As BAPICONTENTable = Nothing, lDim2 As RRX_DIMTable = Nothing, lFac2 As RRX_FACTable = Nothing
        Dim lHry2 As RRX_HRY_TYPESTable = Nothing, lMem2 As RRX_MEMTable = Nothing, lNamed As RRXWS_RENDER_ATRTable = Nothing, lPrp2 As RRX_PROPERTIESTable = Nothing, lVar2 As RRX_VARTable = Nothing
        ' The page number travels as the string "2". The one string output and the twenty table
        ' outputs all start empty or Nothing and are filled from the reply.
        lRRXWS.RRXWS_GET_RENDERER_INPUT_FLAT_CreateET("ITEM1", "2", lStateful, lAtr2, lAttrCols, lAttrRows, lAxisAttrs, lAxisChars, lCols, lRows, lSlicer, lInfo, lCel2, lCells, lCon2, lCustom2, lDim2, lFac2, lHry2, lMem2, lNamed, lPrp2, lVar2)
        AssertSent("RRXWS_GET_RENDERER_INPUT_FLAT", "I_ITEMID", "ITEM1", "I_PAGENO", "2")
        Assert.Equal("X", lStateful)
        ' Attribute columns and rows share RRX_ATTR_DATATable, so they are told apart only by
        ' their reply sizes, 1 and 2.
        Assert.Equal(1, lAttrCols.Count)
        Assert.Equal(2, lAttrRows.Count)
        ' Columns, rows and slicer share RRX_AXIS_DATATable. They are told apart by their sizes 1,
        ' 2 and 3 and by the C, R and S prefixes of CHAVL, so any swap between them changes a
        ' count or a prefix.
        Assert.Equal(1, lCols.Count)
        Assert.Equal(2, lRows.Count)
        Assert.Equal(3, lSlicer.Count)
        Assert.Equal(4, lCells.Count)
        Assert.Equal("AR2", lAttrRows(1).CHAVL)
        Assert.Equal("C1", lCols(0).CHAVL)
        Assert.Equal("R2", lRows(1).CHAVL)
        Assert.Equal("S3", lSlicer(2).CHAVL)
        Assert.Equal("40", lCells(3).VALUE)
        ' lVar2 is still created when the reply gives it no rows, so Count is 0 rather than a null
        ' reference.
        Assert.Equal(0, lVar2.Count)
    End Sub

    <Fact>
    Public Sub Rfc_ValueHelpPublishAndMimeExport()
        Dim lRRXWS As IRRXWS = CommunicationFactory.RRXWS

        Dim lParams As RSWEBPUB_S_PARAMETERTable = Nothing, lChavt As RSWEBPUB_S_ATR_F4Table = Nothing, lHtml As W3HTMLTable = Nothing, lF4Subrc As Integer
        ' _CreateTables allocates all three tables; only lParams gets rows before the call.
        lRRXWS.RRXWS_WEBPUBGETF4_CreateTables(lParams, lChavt, lHtml)
        lParams.Add(New RSWEBPUB_S_PARAMETER With {.NAME = "IOBJNM", .VALUE = "0COUNTRY"})
        lParams.Add(New RSWEBPUB_S_PARAMETER With {.NAME = "MAXROWS", .VALUE = "100"})
        lRRXWS.RRXWS_WEBPUBGETF4_CreateET(lF4Subrc, lParams, lChavt, lHtml)
        Assert.Equal(2, RowsSent("RRXWS_WEBPUBGETF4", "I_T_PARAMS"))
        ' Only the first sent row's VALUE is read, which is why the expected value is "0COUNTRY"
        ' and not "100".
        Assert.Equal("0COUNTRY", SentField("RRXWS_WEBPUBGETF4", "I_T_PARAMS", "VALUE"))
        Assert.Equal(8, lF4Subrc)
        Assert.Equal(3, lChavt.Count)
        Assert.Equal(1, lHtml.Count)
        Assert.Equal("USA", lChavt(2).TEXT)
        Assert.Equal("<select/>", lHtml(0).LINE)

        ' The F4 list goes in and comes back in the same changing table.
        Dim lList As RRXWS_S_F4_LISTTable = Nothing, lListSubrc As Integer
        ' C_T_PARAMS is a changing table. The single 0CALYEAR row is sent, and afterwards the same
        ' variable holds the three reply rows.
        lRRXWS.RRXWS_WEB_PUB_GET_F4_LIST_CreateTables(lList)
        lList.Add(New RRXWS_S_F4_LIST With {.NAME = "0CALYEAR"})
        lRRXWS.RRXWS_WEB_PUB_GET_F4_LIST(lListSubrc, lList)
        Assert.Equal(1, RowsSent("RRXWS_WEB_PUB_GET_F4_LIST", "C_T_PARAMS"))
        Assert.Equal(2, lListSubrc)
        Assert.Equal(3, lList.Count)
        Assert.Equal("0CALYEAR", SentField("RRXWS_WEB_PUB_GET_F4_LIST", "C_T_PARAMS", "NAME"))
        Assert.Equal("2025", lList(2).VALUE)

        ' These arguments use the _T_ table types rather than the ...Table types of the calls
        ' above. They are still allocated by _CreateTables and filled the same way.
        Dim lVhParams As RSWEBPUB_T_PARAMETER = Nothing, lVhChavt As RSWEBPUB_T_ATR_F4 = Nothing, lVhHtml As RRXW3THTML = Nothing, lVhMessage As BICS_PROV_T_MESSAGE = Nothing
        Dim lMessages As String = "", lResult As String = "", lMaxType As String = "", lVhSubrc As Integer
        lRRXWS.RRXWS_WEBPUBGETVH_CreateTables(lVhParams, lVhChavt, lVhHtml, lVhMessage)
        lVhParams.Add(New RSWEBPUB_S_PARAMETER With {.NAME = "FILTER", .VALUE = "0CALYEAR"})
        ' The item parameter structure travels as I_PARAMMETADATA, and its ITEMID is checked after
        ' the call alongside the scalar inputs.
        lRRXWS.RRXWS_WEBPUBGETVH("<context/>", "<object/>", New RSZWMD_X_ITEMPARAM With {.ITEMID = "ITEM1", .NAME = "FILTER"}, "/item/param", "TMPL1", lMessages, lResult, lVhSubrc, lVhParams, lVhChavt, lVhHtml, lVhMessage, lMaxType)
        AssertSent("RRXWS_WEBPUBGETVH", "I_CONTEXTXML", "<context/>", "I_OBJECTXML", "<object/>", "I_PARAMXPATH", "/item/param", "I_TMPLID", "TMPL1")
        Assert.Equal(1, RowsSent("RRXWS_WEBPUBGETVH", "I_T_PARAMS"))
        Assert.Equal("0CALYEAR", SentField("RRXWS_WEBPUBGETVH", "I_T_PARAMS", "VALUE"))
        Assert.Equal("ITEM1", SentField("RRXWS_WEBPUBGETVH", "I_PARAMMETADATA", "ITEMID"))
        Assert.Equal("one warning", lMessages)
        Assert.Equal("<values/>", lResult)
        ' lMaxType "W" matches the MSGTY of the first of the three returned messages.
        Assert.Equal("W", lMaxType)
        Assert.Equal(4, lVhSubrc)
        Assert.Equal(1, lVhChavt.Count)
        Assert.Equal(2, lVhHtml.Count)
        Assert.Equal(3, lVhMessage.Count)
        Assert.Equal("2024", lVhChavt(0).KEY)
        Assert.Equal("</ul>", lVhHtml(1).LINE)
        Assert.Equal("W", lVhMessage(0).MSGTY)

        Dim lPublished As Integer
        ' Publishing takes only scalar inputs and returns a single integer, 3 in this reply.
        lRRXWS.RRXWS_PUBLISH_OBJECT_CreateET("EXT1", "ITS1", "POOL1", "SERVICE1", "THEME1", lPublished)
        AssertSent("RRXWS_PUBLISH_OBJECT", "I_EXTMODUL", "EXT1", "I_ITSTYPE", "ITS1", "I_MODULPOOL", "POOL1", "I_SERVICE", "SERVICE1", "I_THEME", "THEME1")
        Assert.Equal(3, lPublished)

        Dim lFolders As RSZ_PUBL_MIME_EXPORTTable = Nothing, lVersions As RSZ_PUBL_MIME_VERSIONTable = Nothing, lMimeSubrc As Integer
        ' The two folder rows go out as I_T_FOLDER. lVersions, created empty here, comes back with
        ' one row.
        lRRXWS.RRXWS_MIME_EXPORT_CreateTables(lFolders, lVersions)
        lFolders.Add(New RSZ_PUBL_MIME_EXPORT With {.FOLDER = "/MIME/A"})
        lFolders.Add(New RSZ_PUBL_MIME_EXPORT With {.FOLDER = "/MIME/B"})
        lRRXWS.RRXWS_MIME_EXPORT(lMimeSubrc, lFolders, lVersions)
        Assert.Equal(2, RowsSent("RRXWS_MIME_EXPORT", "I_T_FOLDER"))
        Assert.Equal(1, lMimeSubrc)
        Assert.Equal(1, lVersions.Count)
        Assert.Equal("/MIME/A", SentField("RRXWS_MIME_EXPORT", "I_T_FOLDER", "FOLDER"))
        Assert.Equal("logo.gif", lVersions(0).FILENAME)
    End Sub

    <Fact>
    Public Sub Rfc_BackEndFailures_BecomeBExRfcRuntimeException()
        Dim lRRXWS As IRRXWS = CommunicationFactory.RRXWS
        ' Replaces the stored reply for this one function with an ABAP exception named
        ' NOT_AUTHORIZED.
        TestBackend.Reply("RRXWS_SAVE_ITEM_I", "<REPLY exception=""NOT_AUTHORIZED""/>")
        ' The RFC implementation wraps the connector's exception. Message is the ABAP exception
        ' name, and ErrorCode is the full type name of the RfcAbapClassicException that was
        ' raised.
        Dim lAbap As BExRfcRuntimeException = Assert.Throws(Of BExRfcRuntimeException)(Sub() lRRXWS.RRXWS_SAVE_ITEM_I_CreateET("ITEM1", "VIEW1", "WB1", Nothing, Nothing, Nothing))
        Assert.Equal("NOT_AUTHORIZED", lAbap.Message)
        Assert.Equal(GetType(RfcAbapClassicException).ToString(), lAbap.ErrorCode)
        ' No reply file: the function does not exist on the back end.
        Dim lMissing As BExRfcRuntimeException = Assert.Throws(Of BExRfcRuntimeException)(Sub() lRRXWS.RRXWS_SAVE_ITEM("ITEM1", "VIEW1", "WB1", Nothing, Nothing, Nothing))
        ' A function missing on the back end is wrapped the same way, with ErrorCode naming
        ' RfcFunctionNotFoundException.
        Assert.Equal(GetType(RfcFunctionNotFoundException).ToString(), lMissing.ErrorCode)
    End Sub

    <Fact>
    Public Sub Standalone_CallsTheBackEndAndPassesFailuresOnRaw()
        ' Switches CommunicationFactory to Standalone for this test only; Dispose sets NCo3 again
        ' afterwards.
        CommunicationFactory.SetCommunicationMethod(CommunicationFactory.BExCommunicationMethod.Standalone)
        Dim lRRXWS As IRRXWS = CommunicationFactory.RRXWS
        Assert.IsType(Of RRXWSstandalone)(lRRXWS)

        Dim lItem As W3HTMLTable = Nothing
        lRRXWS.RRXWS_GET_ITEM_TAG_I_CreateET("ITEM2", "Item two", "VIEW2", "View two", "WB_I", "WB_V", lItem)
        AssertSent("RRXWS_GET_ITEM_TAG_I", "I_ITEMID", "ITEM2", "I_ITEM_NAME", "Item two", "I_VIEWID", "VIEW2", "I_VIEW_NAME", "View two", "I_WBID_ITEM", "WB_I", "I_WBID_VIEW", "WB_V")
        Assert.Equal(3, lItem.Count)
        Assert.Equal("TABLE", lItem(2).LINE)

        Dim lReturn As New BAPIRET2 With {.TYPE = "I"}, lCustom As BAPICONTENTable = Nothing, lRender As RRXWS_RENDER_ATRTable = Nothing
        ' As with the RFC tag call, lReturn is both sent (TYPE "I" as C_S_RETURN) and filled with
        ' the reply MESSAGE.
        lRRXWS.RRXWS_LOAD_ITEM_CreateET("ITEM2", "A", "PUB2", "VIEW2", "WB2", lReturn, lCustom, lRender)
        AssertSent("RRXWS_LOAD_ITEM", "I_ITEMID", "ITEM2", "I_OBJVERS", "A", "I_PUBLISHER", "PUB2", "I_VIEWID", "VIEW2", "I_WBID", "WB2")
        Assert.NotNull(lReturn)
        Assert.Equal(2, lCustom.Count)
        Assert.Equal(1, lRender.Count)
        Assert.Equal("I", SentField("RRXWS_LOAD_ITEM", "C_S_RETURN", "TYPE"))
        Assert.Equal("Item loaded", lReturn.MESSAGE)
        Assert.Equal("HEIGHT", lCustom(1).NAME)
        Assert.Equal("1", lRender(0).VALUE)

        ' The Standalone implementation does not wrap failures. The connector's own exception
        ' types reach the caller, with the ABAP exception name still as Message.
        TestBackend.Reply("RRXWS_SAVE_ITEM_I", "<REPLY exception=""NOT_AUTHORIZED""/>")
        Dim lAbap As RfcAbapClassicException = Assert.Throws(Of RfcAbapClassicException)(Sub() lRRXWS.RRXWS_SAVE_ITEM_I("ITEM2", "VIEW2", "WB2", Nothing, Nothing, Nothing))
        Assert.Equal("NOT_AUTHORIZED", lAbap.Message)
        ' Without a reply for RRXWS_SAVE_ITEM, the raw RfcFunctionNotFoundException is thrown.
        Assert.Throws(Of RfcFunctionNotFoundException)(Sub() lRRXWS.RRXWS_SAVE_ITEM("ITEM2", "VIEW2", "WB2", Nothing, Nothing, Nothing))
    End Sub

End Class
