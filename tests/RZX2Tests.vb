Imports SAP.Middleware.Connector
Imports Xunit
Imports com.sap.bi.et.Communication.RZX2

''' <summary>
''' RZX2 through CommunicationFactory.RZX2: RZX2rfc after logon, RZX2standalone after
''' SetCommunicationMethod(Standalone); each Theory runs both. Replies: tests/data/RZX2.
''' </summary>
Public Class RZX2Tests
    Implements IDisposable

    ''' <summary>
    ''' Logs off and restores NCo3 after every test, because Connect may have switched the factory
    ''' to Standalone.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CommunicationFactory.LogOff()
        CommunicationFactory.SetCommunicationMethod(CommunicationFactory.BExCommunicationMethod.NCo3)
    End Sub

    ''' <summary>
    ''' Logs on before any switch, then optionally switches to Standalone. The type check proves the
    ''' factory hands out the implementation the theory case asked for.
    ''' </summary>
    Private Shared Function Connect(ByVal iStandalone As Boolean) As IRZX2
        TestBackend.UseData("RZX2")
        Assert.True(TestBackend.LogOn())
        If iStandalone Then CommunicationFactory.SetCommunicationMethod(CommunicationFactory.BExCommunicationMethod.Standalone)
        Dim lRZX2 As IRZX2 = CommunicationFactory.RZX2
        Assert.IsType(If(iStandalone, GetType(RZX2standalone), GetType(RZX2rfc)), lRZX2)
        Return lRZX2
    End Function

    ''' <summary>Row counts of table parameters the back end received.</summary>
    Private Shared Function Rows(ByVal iFunction As String, ByVal ParamArray iParameters() As String) As Integer()
        Dim lReceived As XElement = TestBackend.Received(iFunction)
        ' Counts every child of the table parameter's element, that is, its rows. A blank row
        ' still counts.
        Return iParameters.Select(Function(p) lReceived.Element(p).Elements().Count()).ToArray()
    End Function

    ''' <summary>Received parameter texts (a table's field values run together).</summary>
    Private Shared Function Sent(ByVal iFunction As String, ByVal ParamArray iParameters() As String) As String()
        Dim lReceived As XElement = TestBackend.Received(iFunction)
        ' XElement.Value joins all descendant text. Rows L1 and L2 read as "L1L2", and a row with
        ' B1, 7 and X reads as "B17X".
        Return iParameters.Select(Function(p) lReceived.Element(p).Value).ToArray()
    End Function

    ''' <summary>A table of iRows rows: iFirst, then blank ones.</summary>
    Private Shared Function Table(Of T As {BExTable, New})(ByVal iFirst As Object, Optional ByVal iRows As Integer = 1) As T
        ' Make is expected to return a table of iRows rows. Row 0 is then replaced through IList,
        ' so a call with 2 gives the filled row followed by one blank row.
        Dim lTable As T = Make(Of T)(iRows)
        DirectCast(lTable, IList)(0) = iFirst
        Return lTable
    End Function

    <Theory, InlineData(False), InlineData(True)>
    Public Sub ItemGetSet_SendsParamsAndReturnsItemTables(ByVal iStandalone As Boolean)
        Dim lRZX2 As IRZX2 = Connect(iStandalone)
        Dim lSubrc As Integer = -1
        Dim lData As RSZW_BLOBDATATable = Nothing, lInfo As RSZW_BLOBINFOTable = Nothing, lItem As RSZW_ITEMTable = Nothing
        Dim lAttr As RSZW_ITEMATTRTable = Nothing, lOut As RSZW_EPAR_ITEMGETTable = Nothing, lSetOut As RSZW_EPAR_ITEMSETTable = Nothing
        ' I_T_PARAMS goes out with two rows, the first carrying ITEM_A. Every item table comes
        ' back through ByRef.
        lRZX2.RZX2_ITEM_GET(lSubrc, Table(Of RSZW_IPAR_ITEMGETTable)(New RSZW_IPAR_ITEMGET With {.ITEMID = "ITEM_A"}, 2), lData, lInfo, lItem, lAttr, lOut)
        Assert.Equal({2, 4}, {Rows("RZX2_ITEM_GET", "I_T_PARAMS")(0), lSubrc})
        Assert.Equal({"ITEM_A", "CHART", "300", "Sales chart"}, {SentField("RZX2_ITEM_GET", "I_T_PARAMS", "ITEMID"), lItem(0).ITEMTYPE, lAttr(0).VALUE, lOut(0).TXTLG})
        Assert.Equal({"L1", "L2", "B1", "7", "X"}, {lData(0).LINE, lData(1).LINE, lInfo(0).BLOBID, lInfo(0).BLOBLEN, lInfo(0).CHARTTYPE})
        ' The get returns 3 item rows, 4 attribute rows and 5 output rows; the set below is
        ' expected to send the first two counts again.
        Assert.Equal({3, 4, 5}, {lItem.Count, lAttr.Count, lOut.Count})

        ' What the get returned goes back as the changing tables of the set.
        lRZX2.RZX2_ITEM_SET(lSubrc, Table(Of RSZW_IPAR_ITEMSETTable)(New RSZW_IPAR_ITEMSET With {.TXTLG = "New text"}), lData, lInfo, lItem, lAttr, lSetOut)
        Assert.Equal({"New text", "CHART", "WIDTH"}, {SentField("RZX2_ITEM_SET", "I_T_PARAMS", "TXTLG"), SentField("RZX2_ITEM_SET", "C_T_ITEM", "ITEMTYPE"), SentField("RZX2_ITEM_SET", "C_T_ITEMATTR", "NAME")})
        Assert.Equal({"L1L2", "B17X"}, Sent("RZX2_ITEM_SET", "C_T_BLOBDATA", "C_T_BLOBINFO"))
        ' 3 and 4 rows sent equal the counts the get returned, so the changing tables went out
        ' unchanged.
        Assert.Equal({1, 3, 4}, Rows("RZX2_ITEM_SET", "I_T_PARAMS", "C_T_ITEM", "C_T_ITEMATTR"))
        ' lItem now holds 1 row instead of 3, which shows the set's reply replaced the changing
        ' table.
        Assert.Equal({2, 1, 2}, {lSubrc, lItem.Count, lSetOut.Count})
        Assert.Equal({"ITEM_A", "Item saved"}, {lItem(0).ITEMID, lSetOut(1).MESSAGE})
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub Templates_GetSetInfo_KeepTemplateAndItemBlobsApart(ByVal iStandalone As Boolean)
        Dim lRZX2 As IRZX2 = Connect(iStandalone)
        ' lTmpl is a changing table seeded with one row, TPL_X, which is what C_T_TEMPLATE is
        ' expected to carry.
        Dim lSubrc As Integer = -1, lTemplate As String = "", lTmpl As RSZW_TEMPLATETable = Table(Of RSZW_TEMPLATETable)(New RSZW_TEMPLATE With {.TEMPLATEID = "TPL_X"})
        Dim lData As RSZW_BLOBDATATable = Nothing, lInfo As RSZW_BLOBINFOTable = Nothing, lItemData As RSZW_BLOBDATATable = Nothing
        Dim lItemInfo As RSZW_BLOBINFOTable = Nothing, lItem As RSZW_ITEMTable = Nothing, lAttr As RSZW_ITEMATTRTable = Nothing
        Dim lOut As RSZW_EPAR_TMPLGETTable = Nothing
        ' This call has two pairs of blob tables of the same types, for the template and for its
        ' items. The checks after it expect template blobs T/TB and item blobs I/IB in their own
        ' variables, so argument order matters.
        lRZX2.RZX2_TEMPLATE_GET(lSubrc, lTemplate, Table(Of RSZW_IPAR_TMPLGETTable)(New RSZW_IPAR_TMPLGET With {.TEMPLATEID = "TPL_A"}, 2), lTmpl, lData, lInfo, lItem, lAttr, lItemData, lItemInfo, lOut)
        Assert.Equal({2, 1}, Rows("RZX2_TEMPLATE_GET", "I_T_PARAMS", "C_T_TEMPLATE"))
        Assert.Equal({"TPL_A", "TPL_X", "A", "Sales template"}, {SentField("RZX2_TEMPLATE_GET", "I_T_PARAMS", "TEMPLATEID"), SentField("RZX2_TEMPLATE_GET", "C_T_TEMPLATE", "TEMPLATEID"), lTmpl(0).OBJVERS, lOut(0).TXTLG})
        Assert.Equal({"4", "T1", "T", "TB", "I", "IB"}, {CStr(lSubrc), lTemplate, lData(0).LINE, lInfo(0).BLOBID, lItemData(0).LINE, lItemInfo(0).BLOBID})
        Assert.Equal({2, 3, 4, 1}, {lTmpl.Count, lItem.Count, lAttr.Count, lOut.Count})

        Dim lSetOut As RSZW_EPAR_TMPLSETTable = Nothing
        ' The set sends the template blobs from the get and lTmpl, which the get left with two
        ' rows, as changing tables, plus a three-row parameter table.
        lRZX2.RZX2_TEMPLATE_SET("<tmpl/>", lSubrc, Table(Of RSZW_IPAR_TMPLSETTable)(New RSZW_IPAR_TMPLSET With {.OVERWRITE = "X"}, 3), lData, lInfo, lTmpl, lSetOut)
        Assert.Equal({"X", "TPL_A", "Template saved"}, {SentField("RZX2_TEMPLATE_SET", "I_T_PARAMS", "OVERWRITE"), SentField("RZX2_TEMPLATE_SET", "C_T_TEMPLATE", "TEMPLATEID"), lSetOut(0).MESSAGE})
        Assert.Equal({"<tmpl/>", "T", "TB"}, Sent("RZX2_TEMPLATE_SET", "I_TEMPLATE", "C_T_BLOBDATA", "C_T_BLOBINFO"))
        ' C_T_TEMPLATE carries two rows, the count the get returned, and its first TEMPLATEID is
        ' TPL_A from that reply.
        Assert.Equal({3, 2}, Rows("RZX2_TEMPLATE_SET", "I_T_PARAMS", "C_T_TEMPLATE"))
        Assert.Equal({2, 2}, {lSubrc, lSetOut.Count})

        Dim lView As RSZW_QUERYVIEWTable = Table(Of RSZW_QUERYVIEWTable)(New RSZW_QUERYVIEW With {.VIEWID = "VIEW_X"}, 3), lInfoOut As RSZW_EPAR_TMPLINFOGETTable = Nothing
        Dim lTmplOut As RSZW_TEMPLATETable = Nothing
        ' The outputs are reset so the checks show this call filled them. lItem is kept and goes
        ' out with its three rows.
        lData = Nothing : lInfo = Nothing : lItemData = Nothing : lItemInfo = Nothing : lAttr = Nothing
        lRZX2.RZX2_TEMPLATE_INFO_GET(lSubrc, Table(Of RSZW_IPAR_TMPLINFOGETTable)(New RSZW_IPAR_TMPLINFOGET With {.TEMPLATEID = "TPL_B"}), lItem, lView, lData, lInfo, lAttr, lItemData, lItemInfo, lInfoOut, lTmplOut)
        Assert.Equal({1, 3, 3}, Rows("RZX2_TEMPLATE_INFO_GET", "I_T_PARAMS", "C_T_ITEM", "C_T_QUERYVIEW"))
        Assert.Equal({"8", "T", "TB", "I", "IB"}, {CStr(lSubrc), lData(0).LINE, lInfo(0).BLOBID, lItemData(0).LINE, lItemInfo(0).BLOBID})
        Assert.Equal({1, 2, 3, 4, 5}, {lItem.Count, lView.Count, lAttr.Count, lInfoOut.Count, lTmplOut.Count})
        ' lTmplOut(4) is the last of the five template rows returned.
        Assert.Equal({"TPL_B", "VIEW_X", "QUERY_A", "ITEM_A", "DEMO", "TPL_A"}, {SentField("RZX2_TEMPLATE_INFO_GET", "I_T_PARAMS", "TEMPLATEID"), SentField("RZX2_TEMPLATE_INFO_GET", "C_T_QUERYVIEW", "VIEWID"),
                     lView(0).COMPID, lItem(0).ITEMID, lInfoOut(0).OWNER, lTmplOut(4).TEMPLATEID})
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub Locks_ObjectAndBobjEnqueueDequeue(ByVal iStandalone As Boolean)
        Dim lRZX2 As IRZX2 = Connect(iStandalone)
        ' The four subrc variables start at 0, so the nonzero values asserted show that each call
        ' wrote its own.
        Dim lSubrc1 As Integer, lSubrc2 As Integer, lSubrc3 As Integer, lSubrc4 As Integer
        Dim lType3 As String = "", lType4 As String = "", lMsg3 As BICS_PROV_T_MESSAGE = Nothing, lMsg4 As BICS_PROV_T_MESSAGE = Nothing
        lRZX2.RZX2_OBJECT_ENQUEUE(lSubrc1, Table(Of RSZW_IPAR_OBJENQUEUETable)(New RSZW_IPAR_OBJENQUEUE With {.OBJID = "O1"}))
        lRZX2.RZX2_OBJECT_DEQUEUE(lSubrc2, Table(Of RSZW_IPAR_OBJDEQUEUETable)(New RSZW_IPAR_OBJDEQUEUE With {.OBJID = "O2"}, 2))
        ' The business-object forms also return a message type and a message table. The enqueue
        ' reply gives "W" and one message.
        lRZX2.RZX2_BOBJ_ENQUEUE(lType3, lSubrc3, Table(Of RSZW_IPAR_OBJENQUEUETable)(New RSZW_IPAR_OBJENQUEUE With {.TLOGO = "BTMP"}, 3), lMsg3)
        lRZX2.RZX2_BOBJ_DEQUEUE(lType4, lSubrc4, Table(Of RSZW_IPAR_OBJDEQUEUETable)(New RSZW_IPAR_OBJDEQUEUE With {.TLOGO = "BITM"}, 4), lMsg4)
        Assert.Equal({"O1", "O2", "BTMP", "BITM"}, {SentField("RZX2_OBJECT_ENQUEUE", "I_T_PARAMS", "OBJID"), SentField("RZX2_OBJECT_DEQUEUE", "I_T_PARAMS", "OBJID"),
                                                   SentField("RZX2_BOBJ_ENQUEUE", "I_T_PARAMS", "TLOGO"), SentField("RZX2_BOBJ_DEQUEUE", "I_T_PARAMS", "TLOGO")})
        Assert.Equal({"Locked by DEMO", "RSZW", "104", "E"}, {lMsg3(0).MESSAGE, lMsg3(0).MSGID, lMsg4(1).MSGNO, lMsg4(1).MSGTY})
        ' Row counts 1 to 4 match the sizes passed to Table in the four calls.
        Assert.Equal({1, 2, 3, 4}, {Rows("RZX2_OBJECT_ENQUEUE", "I_T_PARAMS")(0), Rows("RZX2_OBJECT_DEQUEUE", "I_T_PARAMS")(0),
                                    Rows("RZX2_BOBJ_ENQUEUE", "I_T_PARAMS")(0), Rows("RZX2_BOBJ_DEQUEUE", "I_T_PARAMS")(0)})
        Assert.Equal({2, 4, 6, 8, 1, 2}, {lSubrc1, lSubrc2, lSubrc3, lSubrc4, lMsg3.Count, lMsg4.Count})
        Assert.Equal({"W", "E"}, {lType3, lType4})
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub Delete_ObjectAndTree(ByVal iStandalone As Boolean)
        Dim lRZX2 As IRZX2 = Connect(iStandalone)
        Dim lSubrc As Integer = -1, lOut As RSZW_EPAR_OBJDELETETable = Nothing, lUsedBy As RSZW_USELISTTable = Nothing
        ' ObjectDelete and RZX2_OBJECT_DELETE both call RZX2_OBJECT_DELETE and are expected to
        ' give the same results.
        lRZX2.ObjectDelete(lSubrc, Table(Of RSZW_IPAR_OBJDELETETable)(New RSZW_IPAR_OBJDELETE With {.OBJID = "TPL_A"}, 2), lOut, lUsedBy)
        Assert.Equal({2, 4, 1, 2}, {Rows("RZX2_OBJECT_DELETE", "I_T_PARAMS")(0), lSubrc, lOut.Count, lUsedBy.Count})
        Assert.Equal({"TPL_A", "Still in use", "TPL_B"}, {SentField("RZX2_OBJECT_DELETE", "I_T_PARAMS", "OBJID"), lOut(0).MESSAGE, lUsedBy(1).OBJID})
        lSubrc = -1 : lOut = Nothing : lUsedBy = Nothing
        ' Three blank rows are sent, and all three arrive, as the count shows.
        lRZX2.RZX2_OBJECT_DELETE(lSubrc, Make(Of RSZW_IPAR_OBJDELETETable)(3), lOut, lUsedBy)
        Assert.Equal({3, 4, 1, 2}, {Rows("RZX2_OBJECT_DELETE", "I_T_PARAMS")(0), lSubrc, lOut.Count, lUsedBy.Count})
        ' TreeDeleteRFC and RZX2_TREE_DELETE_RFC reach the same function; both are expected to
        ' return subrc 8.
        lRZX2.TreeDeleteRFC(lSubrc, Table(Of RSZW_IPAR_OBJ_DELETETable)(New RSZW_IPAR_OBJ_DELETE With {.OBJID = "TPL_C"}))
        Assert.Equal({1, 8}, {Rows("RZX2_TREE_DELETE_RFC", "I_T_PARAMS")(0), lSubrc})
        Assert.Equal("TPL_C", SentField("RZX2_TREE_DELETE_RFC", "I_T_PARAMS", "OBJID"))
        lSubrc = -1
        lRZX2.RZX2_TREE_DELETE_RFC(lSubrc, Make(Of RSZW_IPAR_OBJ_DELETETable)(2))
        Assert.Equal({2, 8}, {Rows("RZX2_TREE_DELETE_RFC", "I_T_PARAMS")(0), lSubrc})
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub SaveCheck_ReturnsCheckResults(ByVal iStandalone As Boolean)
        Dim lRZX2 As IRZX2 = Connect(iStandalone)
        Dim lSubrc As Integer = -1, lOut As RSZW_EPAR_OBJSAVECHKTable = Nothing
        ' ObjectSaveCheck and RZX2_OBJECT_SAVE_CHECK both reach RZX2_OBJECT_SAVE_CHECK with a
        ' different number of parameter rows.
        lRZX2.ObjectSaveCheck(lSubrc, Table(Of RSZW_IPAR_OBJSAVECHKTable)(New RSZW_IPAR_OBJSAVECHK With {.OBJID = "TPL_A"}, 3), lOut)
        Assert.Equal({3, 4, 2}, {Rows("RZX2_OBJECT_SAVE_CHECK", "I_T_PARAMS")(0), lSubrc, lOut.Count})
        Assert.Equal({"TPL_A", "EXISTS"}, {SentField("RZX2_OBJECT_SAVE_CHECK", "I_T_PARAMS", "OBJID"), lOut(0).STATUS})
        lSubrc = -1 : lOut = Nothing
        lRZX2.RZX2_OBJECT_SAVE_CHECK(lSubrc, Make(Of RSZW_IPAR_OBJSAVECHKTable)(1), lOut)
        Assert.Equal({1, 4, 2}, {Rows("RZX2_OBJECT_SAVE_CHECK", "I_T_PARAMS")(0), lSubrc, lOut.Count})
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub OpenObjects_BothSignaturesReachTheSameParameters(ByVal iStandalone As Boolean)
        Dim lRZX2 As IRZX2 = Connect(iStandalone)
        ' lProps is a changing table: three blank rows are sent and one row is expected back.
        Dim lSubrc As Integer = -1, lProps As RSZW_PROPERTIESTable = Make(Of RSZW_PROPERTIESTable)(3)
        Dim lNodes As RSZW_TREENODESTable = Nothing, lOut As RSZW_EPAR_OOBJGETTable = Nothing
        ' This form takes the filter and parameter tables after the outputs, while
        ' RZX2_OPEN_OBJECTS_GET takes them first. The test expects the same parameters either way.
        lRZX2.OpenObjectsGet(lSubrc, lProps, lNodes, lOut, Table(Of RSZW_FILTERTable)(New RSZW_FILTER With {.LOW = "S*"}), Table(Of RSZW_IPAR_OOBJGETTable)(New RSZW_IPAR_OOBJGET With {.TLOGO = "BTMP"}, 2))
        Assert.Equal({1, 2, 3}, Rows("RZX2_OPEN_OBJECTS_GET", "I_T_FILTER", "I_T_PARAMS", "C_T_PROPS"))
        Assert.Equal({4, 1, 2, 4}, {lSubrc, lProps.Count, lNodes.Count, lOut.Count})
        Assert.Equal({"S*", "BTMP", "50", "Sales", "TPL_A"}, {SentField("RZX2_OPEN_OBJECTS_GET", "I_T_FILTER", "LOW"), SentField("RZX2_OPEN_OBJECTS_GET", "I_T_PARAMS", "TLOGO"), lProps(0).VALUE, lNodes(1).TXTLG, lOut(0).OBJID})
        ' lProps is reseeded with five rows, the first named MAXROWS, to show that the changing
        ' table is sent as given in the second form too.
        lSubrc = -1 : lProps = Table(Of RSZW_PROPERTIESTable)(New RSZW_PROPERTIES With {.NAME = "MAXROWS"}, 5) : lNodes = Nothing : lOut = Nothing
        lRZX2.RZX2_OPEN_OBJECTS_GET(lSubrc, Make(Of RSZW_FILTERTable)(2), Make(Of RSZW_IPAR_OOBJGETTable)(3), lProps, lNodes, lOut)
        Assert.Equal({2, 3, 5}, Rows("RZX2_OPEN_OBJECTS_GET", "I_T_FILTER", "I_T_PARAMS", "C_T_PROPS"))
        Assert.Equal("MAXROWS", SentField("RZX2_OPEN_OBJECTS_GET", "C_T_PROPS", "NAME"))
        Assert.Equal({4, 1, 2, 4}, {lSubrc, lProps.Count, lNodes.Count, lOut.Count})
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub NodeManipulation_ReturnsParamsAndTreeNodes(ByVal iStandalone As Boolean)
        Dim lRZX2 As IRZX2 = Connect(iStandalone)
        Dim lSubrc As Integer = -1, lOut As RZX2_EPAR_NODE_PROPERTIESTable = Nothing, lNodes As RSZW_TREENODESTable = Nothing
        ' NodeManipulation and RZX2_NODE_MANIPULATION both reach RZX2_NODE_MANIPULATION; the
        ' parent and text go out in the first parameter row.
        lRZX2.NodeManipulation(lSubrc, Table(Of RZX2_IPAR_NODE_PROPERTIESTable)(New RZX2_IPAR_NODE_PROPERTIES With {.PARENTID = "N1", .TXTLG = "Reports"}, 3), lOut, lNodes)
        Assert.Equal({3, 4, 1, 2}, {Rows("RZX2_NODE_MANIPULATION", "I_T_PARAMS")(0), lSubrc, lOut.Count, lNodes.Count})
        Assert.Equal({"Reports", "N7", "N1"}, {SentField("RZX2_NODE_MANIPULATION", "I_T_PARAMS", "TXTLG"), lOut(0).NODEID, lNodes(1).PARENTID})
        lSubrc = -1 : lOut = Nothing : lNodes = Nothing
        lRZX2.RZX2_NODE_MANIPULATION(lSubrc, Make(Of RZX2_IPAR_NODE_PROPERTIESTable)(1), lOut, lNodes)
        Assert.Equal({1, 4, 1, 2}, {Rows("RZX2_NODE_MANIPULATION", "I_T_PARAMS")(0), lSubrc, lOut.Count, lNodes.Count})
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub StylesheetsEscapeIViewSave_SendParamsAndReturnResults(ByVal iStandalone As Boolean)
        Dim lRZX2 As IRZX2 = Connect(iStandalone)
        Dim lSubrc1 As Integer, lSubrc2 As Integer, lSubrc3 As Integer
        Dim lList As W3HTMLTable = Nothing, lEscaped As RSZW_EPAR_ESCAPETable = Nothing
        lRZX2.RZX2_GET_STYLESHEETS(lSubrc1, Table(Of RSZW_IPAR_STYLESHTable)(New RSZW_IPAR_STYLESH With {.VALUE = "*.css"}), lList)
        lRZX2.RZX2_HTML_ESCAPE(lSubrc2, Table(Of RSZW_IPAR_ESCAPETable)(New RSZW_IPAR_ESCAPE With {.NAME = "T1", .TEXT = "a < b"}, 2), lEscaped)
        ' The three calls are independent, each with its own subrc and its own parameter table of
        ' 1, 2 or 3 rows.
        lRZX2.RZX2_IVIEW_SAVE(lSubrc3, Table(Of RSZW_IPAR_URLSETTable)(New RSZW_IPAR_URLSET With {.URL = "/web?t=TPL_A"}, 3))
        Assert.Equal({"*.css", "a < b", "/web?t=TPL_A"}, {SentField("RZX2_GET_STYLESHEETS", "I_T_PARAMS", "VALUE"), SentField("RZX2_HTML_ESCAPE", "I_T_PARAMS", "TEXT"), SentField("RZX2_IVIEW_SAVE", "I_T_PARAMS", "URL")})
        ' The escaped text comes from the reply, so this checks the row mapping, not any escaping
        ' done on this side.
        Assert.Equal({"default.css", "dark.css", "a &lt; b"}, {lList(0).LINE, lList(2).LINE, lEscaped(0).TEXT})
        Assert.Equal({1, 2, 3}, {Rows("RZX2_GET_STYLESHEETS", "I_T_PARAMS")(0), Rows("RZX2_HTML_ESCAPE", "I_T_PARAMS")(0), Rows("RZX2_IVIEW_SAVE", "I_T_PARAMS")(0)})
        Assert.Equal({4, 4, 4, 3, 2}, {lSubrc1, lSubrc2, lSubrc3, lList.Count, lEscaped.Count})
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub BitmBtmp_SetSendsDataAndTexts_GetReturnsThem(ByVal iStandalone As Boolean)
        Dim lRZX2 As IRZX2 = Connect(iStandalone)
        Dim lSubrc As Integer = -1, lType As String = "", lSetOut As RSDT_EPAR_OBJSET = Nothing, lMsg As BICS_PROV_T_MESSAGE = Nothing
        ' Unlike the table functions, these take structures for I_S_PARAMS and C_S_HEAD and return
        ' structures for the result.
        lRZX2.RZX2_BITM_SET("<bitm/>", New RSDT_IPAR_OBJSET With {.OBJID = "ITEM_A"}, New RSDT_X_BITMHEAD With {.ITEMTYPE = "CHART"}, lType, lSubrc, lSetOut,
                            Table(Of RSDT_X_HEADTXTTable)(New RSDT_X_HEADTXT With {.TXTLG = "Sales chart"}), Table(Of RSZW_X_TEMPLATETEXTTable)(New RSZW_X_TEMPLATETEXT With {.TEXT = "Legend"}, 2), lMsg)
        Assert.Equal({"ITEM_A", "CHART", "Sales chart", "Legend"}, {SentField("RZX2_BITM_SET", "I_S_PARAMS", "OBJID"), SentField("RZX2_BITM_SET", "C_S_HEAD", "ITEMTYPE"),
                     SentField("RZX2_BITM_SET", "I_T_HEADTXT", "TXTLG"), SentField("RZX2_BITM_SET", "I_T_TEXT", "TEXT")})
        ' The timestamp and warning text come from the reply, through the structure output and the
        ' message table.
        Assert.Equal({"20240101120000", "Item saved with warnings"}, {lSetOut.TIMESTMP, lMsg(0).MESSAGE})
        Assert.Equal({"<bitm/>", "W", "2", "1"}, {Sent("RZX2_BITM_SET", "I_DATA")(0), lType, CStr(lSubrc), CStr(lMsg.Count)})
        Assert.Equal({1, 2}, Rows("RZX2_BITM_SET", "I_T_HEADTXT", "I_T_TEXT"))
        lMsg = Nothing
        ' The BTMP form sends its two text tables with 2 and 3 blank rows, and the counts are
        ' checked after the call.
        lRZX2.RZX2_BTMP_SET("<btmp/>", New RSDT_IPAR_OBJSET With {.OVERWRITE = "X"}, New RSDT_X_BTMPHEAD With {.OWNER = "DEMO"}, lType, lSubrc, lSetOut, Make(Of RSDT_X_HEADTXTTable)(2), Make(Of RSZW_X_TEMPLATETEXTTable)(3), lMsg)
        Assert.Equal({"X", "DEMO", "M", "200"}, {SentField("RZX2_BTMP_SET", "I_S_PARAMS", "OVERWRITE"), SentField("RZX2_BTMP_SET", "C_S_HEAD", "OWNER"), lSetOut.OBJVERS, lMsg(1).MSGNO})
        Assert.Equal({"<btmp/>", "I", "4", "2"}, {Sent("RZX2_BTMP_SET", "I_DATA")(0), lType, CStr(lSubrc), CStr(lMsg.Count)})
        Assert.Equal({2, 3}, Rows("RZX2_BTMP_SET", "I_T_HEADTXT", "I_T_TEXT"))

        Dim lData As String = "", lBitmHead As RSDT_X_BITMHEAD = Nothing, lBtmpHead As RSDT_X_BTMPHEAD = Nothing, lGetOut As RSDT_EPAR_OBJGET = Nothing
        Dim lHeadTxt As RSDT_X_HEADTXTTable = Nothing, lText As RSZW_X_TEMPLATETEXTTable = Nothing
        lMsg = Nothing
        ' The get returns the object data as a string. The message table's second row and the text
        ' table's third row are checked.
        lRZX2.RZX2_BITM_GET(New RSDT_IPAR_OBJGET With {.OBJID = "ITEM_A"}, lData, lType, lSubrc, lBitmHead, lGetOut, lHeadTxt, lMsg, lText)
        Assert.Equal({"bitm", "S", "6"}, {lData, lType, CStr(lSubrc)})
        Assert.Equal({"ITEM_A", "CHART", "DEMO", "Sales chart", "Item read", "Legend"}, {SentField("RZX2_BITM_GET", "I_S_PARAMS", "OBJID"), lBitmHead.ITEMTYPE, lGetOut.TSTPNM, lHeadTxt(0).TXTLG, lMsg(1).MESSAGE, lText(2).TEXT})
        Assert.Equal({1, 2, 3}, {lHeadTxt.Count, lMsg.Count, lText.Count})
        lHeadTxt = Nothing : lMsg = Nothing : lText = Nothing
        ' Only LANGU is set in the parameters, and it arrives as "D".
        lRZX2.RZX2_BTMP_GET(New RSDT_IPAR_OBJGET With {.LANGU = "D"}, lData, lType, lSubrc, lBtmpHead, lGetOut, lHeadTxt, lMsg, lText)
        Assert.Equal({"btmp", "E", "8"}, {lData, lType, CStr(lSubrc)})
        Assert.Equal({"D", "DEMO", "A", "Vorlage", "Template incomplete", "Title"}, {SentField("RZX2_BTMP_GET", "I_S_PARAMS", "LANGU"), lBtmpHead.OWNER, lGetOut.OBJVERS, lHeadTxt(2).TXTSH, lMsg(0).MESSAGE, lText(0).TEXT})
        Assert.Equal({3, 1, 2}, {lHeadTxt.Count, lMsg.Count, lText.Count})
        ' All structure outputs were assigned by the calls; none is left as Nothing.
        Assert.True(lSetOut IsNot Nothing AndAlso lBitmHead IsNot Nothing AndAlso lBtmpHead IsNot Nothing AndAlso lGetOut IsNot Nothing)
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub MigrationData_ReturnsNineStringsInOrder(ByVal iStandalone As Boolean)
        Dim lRZX2 As IRZX2 = Connect(iStandalone)
        ' lData(8) declares nine elements, 0 through 8, one for each ByRef string of the call.
        Dim lData(8) As String, lType As String = "", lSubrc As Integer = -1, lMsg As BICS_PROV_T_MESSAGE = Nothing
        lRZX2.RZX2_MIG3X70_DATA_GET(lData(0), lData(1), lData(2), lData(3), lData(4), lData(5), lData(6), lData(7), lData(8), lType, lSubrc, lMsg)
        ' The nine outputs are expected in argument order, d1 to d9.
        Assert.Equal({"d1", "d2", "d3", "d4", "d5", "d6", "d7", "d8", "d9"}, lData)
        Assert.Equal({"W", "4", "2"}, {lType, CStr(lSubrc), CStr(lMsg.Count)})
        Assert.Equal({"RSZW", "301", "Old data"}, {lMsg(1).MSGID, lMsg(1).MSGNO, lMsg(1).MESSAGE})
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub Forms_PlainFillsGivenTables_CreateETReplacesExports_CreateTablesOnlyAllocates(ByVal iStandalone As Boolean)
        Dim lRZX2 As IRZX2 = Connect(iStandalone)
        ' lIn and lOld each start with one row; lOld is kept so that later checks can tell
        ' replacement from in-place filling.
        Dim lIn As RSZW_IPAR_ITEMGETTable = Make(Of RSZW_IPAR_ITEMGETTable)(1), lOld As RSZW_ITEMTable = Make(Of RSZW_ITEMTable)(1)
        Dim lData As RSZW_BLOBDATATable = Nothing, lInfo As RSZW_BLOBINFOTable = Nothing, lItem As RSZW_ITEMTable = lOld
        Dim lAttr As RSZW_ITEMATTRTable = Nothing, lOut As RSZW_EPAR_ITEMGETTable = Nothing, lSubrc As Integer = -1
        ' The _CreateTables form is expected not to call the back end at all and to leave every
        ' argument, the input table included, as a new empty table.
        lRZX2.RZX2_ITEM_GET_CreateTables(lIn, lData, lInfo, lItem, lAttr, lOut)
        Assert.Null(TestBackend.Received("RZX2_ITEM_GET"))
        Assert.Equal({0, 0, 0, 0, 0, 0}, {lIn.Count, lData.Count, lInfo.Count, lItem.Count, lAttr.Count, lOut.Count})
        ' lItem now points to a different object, so lOld still holds its one row, as the later
        ' check confirms.
        Assert.NotSame(lOld, lItem)

        lItem = lOld
        ' The _CreateET form calls the back end, returns subrc 4 and puts the three reply rows
        ' into a new table, leaving lOld at one row.
        lRZX2.RZX2_ITEM_GET_CreateET(lSubrc, lIn, lData, lInfo, lItem, lAttr, lOut)
        Assert.NotSame(lOld, lItem)
        Assert.Equal({1, 3, 4}, {lOld.Count, lItem.Count, lSubrc})
        lItem = lOld
        ' The plain form fills the given table in place: lItem stays the same object, and lOld
        ' goes from one row to three, replaced rather than appended, which would give four.
        lRZX2.RZX2_ITEM_GET(lSubrc, lIn, lData, lInfo, lItem, lAttr, lOut)
        Assert.Same(lOld, lItem)
        Assert.Equal(3, lOld.Count)

        ' The same-typed blob tables stay apart in the _CreateET form as well.
        Dim lTemplate As String = "", lTmpl As RSZW_TEMPLATETable = Nothing, lItemData As RSZW_BLOBDATATable = Nothing
        Dim lItemInfo As RSZW_BLOBINFOTable = Nothing, lTmplOut As RSZW_EPAR_TMPLGETTable = Nothing
        ' Passes a new empty parameter table; the same template and item blob split as in the
        ' plain form is expected.
        lRZX2.RZX2_TEMPLATE_GET_CreateET(lSubrc, lTemplate, New RSZW_IPAR_TMPLGETTable, lTmpl, lData, lInfo, lItem, lAttr, lItemData, lItemInfo, lTmplOut)
        Assert.Equal({"T", "TB", "I", "IB"}, {lData(0).LINE, lInfo(0).BLOBID, lItemData(0).LINE, lItemInfo(0).BLOBID})
    End Sub

    <Theory, InlineData(False), InlineData(True)>
    Public Sub CopyContent_CopiesBlobFieldsIntoTheGivenTarget(ByVal iStandalone As Boolean)
        Dim lRZX2 As IRZX2 = Connect(iStandalone)
        Dim lInfo As New RSZW_BLOBINFO, lData As New RSZW_BLOBDATA
        ' The three blob info fields of the source are expected to appear in the given target.
        lRZX2.CopyContent_RSZW_BLOBINFO(New RSZW_BLOBINFO With {.BLOBID = "B1", .BLOBLEN = "12", .CHARTTYPE = "C"}, lInfo)
        lRZX2.CopyContent_RSZW_BLOBDATA(New RSZW_BLOBDATA With {.LINE = "abc"}, lData)
        Assert.Equal({"B1", "12", "C", "abc"}, {lInfo.BLOBID, lInfo.BLOBLEN, lInfo.CHARTTYPE, lData.LINE})
    End Sub

    <Fact>
    Public Sub Failure_RfcRaisesBExRfcRuntimeException_StandaloneTheRawException()
        ' Uses the RFC path first; the replaced reply below raises the ABAP exception
        ' FOREIGN_LOCK.
        Dim lRZX2 As IRZX2 = Connect(False)
        TestBackend.Reply("RZX2_OBJECT_ENQUEUE", "<REPLY exception=""FOREIGN_LOCK""/>")
        Dim lSubrc As Integer
        ' Nothing is passed as the parameter table. The RFC form wraps the error: its message is
        ' the exception name, and ErrorCode holds the type name of RfcAbapClassicException.
        Dim lEx As BExRfcRuntimeException = Assert.Throws(Of BExRfcRuntimeException)(Sub() lRZX2.RZX2_OBJECT_ENQUEUE(lSubrc, Nothing))
        Assert.Equal({"FOREIGN_LOCK", GetType(RfcAbapClassicException).ToString()}, {lEx.Message, lEx.ErrorCode})

        ' The replaced reply still applies after the switch. The stand-alone form lets the
        ' RfcAbapClassicException through unwrapped, with the same message.
        CommunicationFactory.SetCommunicationMethod(CommunicationFactory.BExCommunicationMethod.Standalone)
        lRZX2 = CommunicationFactory.RZX2
        Assert.IsType(Of RZX2standalone)(lRZX2)
        Assert.Equal("FOREIGN_LOCK", Assert.Throws(Of RfcAbapClassicException)(Sub() lRZX2.RZX2_OBJECT_ENQUEUE(lSubrc, Nothing)).Message)
    End Sub

End Class
