Imports System.IO
Imports System.Xml.Linq
Imports Xunit
Imports com.sap.bi.et.Communication.RZX0

''' <summary>Query designer services (RZX0) over RFC, against the reply files in data/RZX0.</summary>
Public Class RZX0Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so each test first points the test
    ''' back end at the RZX0 replies and logs on. The assert stops a test at a failed logon instead
    ''' of at its first RFC call.
    ''' </summary>
    Public Sub New()
        TestBackend.UseData("RZX0")
        Assert.True(TestBackend.LogOn())
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after every test, so each test logs off again and the next constructor
    ''' starts a new session.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CommunicationFactory.LogOff()
    End Sub

    ''' <summary>The values of scalar parameters the back end received.</summary>
    Private Shared Function Values(ByVal iFunction As String, ByVal ParamArray iParameters() As String) As String()
        ' For each name, in the order given, the text of that parameter's element in the recorded
        ' call is read, so the result can be compared directly with an array literal. A name the
        ' call did not carry makes Element return Nothing and .Value then fails with a
        ' NullReferenceException.
        Return iParameters.Select(Function(p) TestBackend.Received(iFunction).Element(p).Value).ToArray()
    End Function

    Private Shared Function Rows(ByVal iFunction As String, ByVal iTable As String) As List(Of XElement)
        ' Returns the item rows of a recorded table parameter. A table sent with no rows gives an
        ' empty list, which the tests use to show that tables the caller never filled are still
        ' sent.
        Return TestBackend.Received(iFunction).Element(iTable).Elements("item").ToList()
    End Function

    <Fact>
    Public Sub InfoObjectsGet_ReadsFlagsAndTypedTables()
        Dim lRzx0 As IRZX0 = CommunicationFactory.RZX0
        ' After logon, the factory is expected to hand out the RFC implementation. The checks
        ' below therefore cover the RFC mapping, not a file or stand-alone form.
        Assert.IsType(Of RZX0rfc)(lRzx0)
        ' lSubrc starts at -1, so the later check for 0 shows that the call wrote it rather than
        ' leaving a default.
        Dim lText As String = Nothing, lCalculated, lRestricted, lTemplates As Boolean, lSubrc As Integer = -1
        Dim lCaps As RSZ_X_INFOPROV_CAPABILITIES = Nothing, lCobPro As RSZ_X_COBPROTable = Nothing
        Dim lCmp As RSZ_X_IOBJ_CMPTable = Nothing, lDimeT As RSZ_X_DIMETTable = Nothing, lHier As RSZ_X_IOBJ_HIETable = Nothing
        lRzx0.rszxInfoObjectsGet("0SD_C03", lText, lCalculated, lRestricted, lTemplates, lCaps, lCobPro, lCmp, lDimeT, lHier, lSubrc)

        ' The caller passes only the infocube, yet I_OBJVERS arrives as "A", so the version is
        ' filled in without a caller argument.
        Assert.Equal({"0SD_C03", "A"}, Values("RSZ_X_INFO_OBJECTS_GET", "I_INFOCUBE", "I_OBJVERS"))
        Assert.Equal(0, lSubrc)
        Assert.Equal("Sales cube", lText)
        ' The three ByRef Booleans are set from the reply. Comparing them as one array checks all
        ' three in order: calculated, restricted, templates.
        Assert.Equal({True, False, True}, {lCalculated, lRestricted, lTemplates})
        Assert.Equal("X", lCaps.INPUT_ALLOWED)
        ' Cast gives typed rows so that Select can read IOBJNM. The expected order matches the
        ' reply's row order.
        Assert.Equal({"0MATERIAL", "0PLANT"}, lCobPro.Cast(Of RSZ_X_COBPRO).Select(Function(r) r.IOBJNM))
        Assert.Equal("Plant", lCobPro(1).TXTLG)
        Assert.Equal("0PLANT", lCmp(0).IOBJCMP)
        Assert.Equal({1, 3}, {lDimeT.Count, lHier.Count})
        ' lHier(2) is the last of the three hierarchy rows counted just above.
        Assert.Equal({"0SD_C031", "MATH3"}, {lDimeT(0).DIMENSION, lHier(2).HIENM})
    End Sub

    <Fact>
    Public Sub ComponentGet_ReturnsTablesKeyedByQueryTableName()
        Dim lCompUid As String = Nothing, lBackup As Boolean, lTables As Hashtable = Nothing, lSubrc As Integer = -1
        ' The True argument arrives as I_WITH_TEMPLATES = "X" and the last argument "800" as
        ' I_QD_VERSION. The two empty strings between "Q1" and True are not among the checked
        ' parameters.
        CommunicationFactory.RZX0.rszxComponentGet("Q1", "", "", True, "REP", "0SD_C03", "0PLANT", "V", lCompUid, lBackup, lTables, lSubrc, "800")

        Assert.Equal({"Q1", "X", "REP", "0SD_C03", "0PLANT", "V", "800", "A"}, Values("RSZ_X_COMPONENT_GET",
            "I_COMPID", "I_WITH_TEMPLATES", "I_TEMPLATE_TYPE", "I_BY_INFOCUBE", "I_VARIABLE_IOBJNM", "I_VARIABLE_TYPES", "I_QD_VERSION", "I_OBJVERS"))
        Assert.Equal(0, lSubrc)
        Assert.Equal("UID_Q1", lCompUid)
        Assert.True(lBackup)
        ' Sixteen entries are expected, one per query table the reply maps, including tables with
        ' no rows, such as RszCalc checked at the end.
        Assert.Equal(16, lTables.Count)
        ' Hashtable values are typed Object, so each table is cast to its row-table type before
        ' indexing.
        Assert.Equal("UID_Q1", DirectCast(lTables(IRZX0.QueryTableName.RszCompDir), RSZ_X_COMPDIRTable)(0).COMPUID)
        ' This assignment from an Object value has no cast, which compiles only with Option Strict
        ' Off and is checked at run time.
        Dim lEltDir As RSZ_X_ELTDIRTable = lTables(IRZX0.QueryTableName.RszEltDir)
        Assert.Equal({"REP", "SEL"}, lEltDir.Cast(Of RSZ_X_ELTDIR).Select(Function(r) r.DEFTP))
        ' The RszEltTxt key holds a RSZ_X_ELTTXT_UITable, so key name and table type do not follow
        ' the same naming.
        Assert.Equal("TXT1", DirectCast(lTables(IRZX0.QueryTableName.RszEltTxt), RSZ_X_ELTTXT_UITable)(0).ELTUID)
        Assert.Equal("Sales report", DirectCast(lTables(IRZX0.QueryTableName.RszEltTxt), RSZ_X_ELTTXT_UITable)(0).TXTLG)
        Assert.Equal("PRIO1", DirectCast(lTables(IRZX0.QueryTableName.RszEltPrio), RSZ_X_ELTPRIOTable)(0).ELTUID)
        ' RszEltPrio and RszEltPrio_2 are separate keys with separate row types, and each gets its
        ' own reply row.
        Assert.Equal("PRIO2", DirectCast(lTables(IRZX0.QueryTableName.RszEltPrio_2), RSZ_X_ELTPRIO_2Table)(0).ELTUID)
        Assert.Equal("1", DirectCast(lTables(IRZX0.QueryTableName.RszRange), RSZ_X_RANGETable)(0).ENUM)
        Assert.Equal("HIER1", DirectCast(lTables(IRZX0.QueryTableName.RszHierInfo), RSZ_X_HIER_INFOTable)(0).ELTUID)
        ' A table the reply leaves empty is still stored as an empty typed table, not as Nothing,
        ' so the cast and Assert.Empty work.
        Assert.Empty(DirectCast(lTables(IRZX0.QueryTableName.RszCalc), RSZ_X_CALCTable))
    End Sub

    <Fact>
    Public Sub ComponentSetNew_SendsTheTablesOfTheHashtable()
        ' Only six of the query tables get a row here; the rest are left out of the Hashtable on
        ' purpose.
        Dim lCompDir As New RSZ_X_COMPDIRTable : lCompDir.Add(New RSZ_X_COMPDIR With {.COMPID = "Q1", .COMPUID = "UID_Q1"})
        Dim lEltDir As New RSZ_X_ELTDIRTable : lEltDir.Add(New RSZ_X_ELTDIR With {.ELTUID = "UID_Q1", .DEFTP = "REP"})
        Dim lPrio As New RSZ_X_ELTPRIOTable : lPrio.Add(New RSZ_X_ELTPRIO With {.ELTUID = "PRIO1"})
        Dim lPrio2 As New RSZ_X_ELTPRIO_2Table : lPrio2.Add(New RSZ_X_ELTPRIO_2 With {.ELTUID = "PRIO2"})
        Dim lProp As New RSZ_X_ELTPROPTable : lProp.Add(New RSZ_X_ELTPROP With {.ELTUID = "PROP1"})
        Dim lRange As New RSZ_X_RANGETable : lRange.Add(New RSZ_X_RANGE With {.ELTUID = "SEL1", .IOBJNM = "0PLANT", .ENUM = "2"})
        ' The Hashtable is keyed by QueryTableName. Each key must carry the table type matching
        ' that name, since the values are untyped.
        Dim lTables As New Hashtable From {
            {IRZX0.QueryTableName.RszCompDir, lCompDir}, {IRZX0.QueryTableName.RszEltDir, lEltDir},
            {IRZX0.QueryTableName.RszEltPrio, lPrio}, {IRZX0.QueryTableName.RszEltPrio_2, lPrio2},
            {IRZX0.QueryTableName.RszEltProp, lProp}, {IRZX0.QueryTableName.RszRange, lRange}}
        ' lForce starts False, so the True asserted later must come from the reply.
        Dim lForce As Boolean, lGenUniId As String = Nothing, lSubrc As Integer = -1
        ' No designer version is passed in this call; the check below expects I_QD_VERSION to be
        ' sent as "700".
        CommunicationFactory.RZX0.rszxComponentSetNew("UID_Q1", "C", "EN", "ROLE1", "NODE1", lTables, lForce, lGenUniId, lSubrc)

        Const cFunction As String = "RSZ_X_COMPONENT_SET_NEW"
        Assert.Equal({"UID_Q1", "C", "EN", "ROLE1", "NODE1", "700", "A"}, Values(cFunction, "I_COMPUID", "I_COPY_MODE", "I_LANGU", "I_ROLE", "I_NODE", "I_QD_VERSION", "I_OBJVERS"))
        Assert.Equal("Q1", Rows(cFunction, "C_T_COMPDIR").Single().Element("COMPID").Value)
        Assert.Equal("REP", Rows(cFunction, "C_T_ELTDIR").Single().Element("DEFTP").Value)
        ' Each of the three priority and property tables is sent as exactly one row, and each
        ' row's ELTUID matches what was put in it.
        Assert.Equal({"PRIO1", "PRIO2", "PROP1"}, {"C_T_ELTPRIO", "C_T_ELTPRIO_2", "C_T_ELTPROP"}.Select(Function(t) Rows(cFunction, t).Single().Element("ELTUID").Value))
        Assert.Equal("2", Rows(cFunction, "C_T_RANGE").Single().Element("ENUM").Value)
        ' C_T_CALC was never put in the Hashtable, yet it is sent as an empty table, so absent
        ' keys become empty tables rather than missing parameters.
        Assert.Empty(Rows(cFunction, "C_T_CALC"))
        Assert.Equal(0, lSubrc)
        Assert.Equal("GEN_Q1", lGenUniId)
        Assert.True(lForce)
    End Sub

    <Fact>
    Public Sub ComponentDeleteAndQueryCheck_SendFlagsAndTables_AbapExceptionBecomesRuntimeException()
        Dim lSubrc As Integer = -1
        ' True for deleting variables arrives as I_DELETE_VARIABLES = "X"; I_OBJVERS "A" is again
        ' added without an argument.
        CommunicationFactory.RZX0.rszxComponentDelete("UID_Q1", "E", True, lSubrc)
        Assert.Equal(0, lSubrc)
        Assert.Equal({"UID_Q1", "X", "E", "A"}, Values("RSZ_X_COMPONENT_DELETE", "I_COMPUID", "I_DELETE_VARIABLES", "I_ENQMODE", "I_OBJVERS"))

        Dim lEltDir As New RSZ_X_ELTDIRTable : lEltDir.Add(New RSZ_X_ELTDIR With {.ELTUID = "UID_Q1"})
        Dim lPrio2 As New RSZ_X_ELTPRIO_2Table : lPrio2.Add(New RSZ_X_ELTPRIO_2 With {.ELTUID = "PRIO2"})
        Dim lTables As New Hashtable From {{IRZX0.QueryTableName.RszEltDir, lEltDir}, {IRZX0.QueryTableName.RszEltPrio_2, lPrio2}}
        ' The Hashtable holds only ELTDIR and ELTPRIO_2, and False is passed for the executable
        ' flag.
        CommunicationFactory.RZX0.rszxQueryCheck("UID_Q1", False, lTables, lSubrc)
        ' The reply gives subrc 8, which comes back in lSubrc without an exception, unlike the
        ' ABAP exception raised further down.
        Assert.Equal(8, lSubrc)
        ' Trim lets the false flag pass whether it was recorded as an empty or a blank value.
        Assert.Equal({"UID_Q1", ""}, Values("RSZ_X_QUERY_CHECK", "I_COMPUID", "I_EXECUTABLE").Select(Function(v) v.Trim()))
        Assert.Equal("UID_Q1", Rows("RSZ_X_QUERY_CHECK", "I_T_ELTDIR").Single().Element("ELTUID").Value)
        Assert.Equal("PRIO2", Rows("RSZ_X_QUERY_CHECK", "I_T_ELTPRIO_2").Single().Element("ELTUID").Value)
        ' RszEltPrio is absent from the Hashtable but still goes out as an empty I_T_ELTPRIO,
        ' while RszEltPrio_2 carries its one row.
        Assert.Empty(Rows("RSZ_X_QUERY_CHECK", "I_T_ELTPRIO"))

        ' Replaces the stored reply for later calls of this function with one that raises the ABAP
        ' exception COMPONENT_LOCKED.
        TestBackend.Reply("RSZ_X_COMPONENT_DELETE", "<REPLY exception=""COMPONENT_LOCKED""/>")
        ' The ABAP exception surfaces as a BExRfcRuntimeException whose message names it. lSubrc
        ' is not checked on this path.
        Dim lEx As BExRfcRuntimeException = Assert.Throws(Of BExRfcRuntimeException)(Sub() CommunicationFactory.RZX0.rszxComponentDelete("UID_Q1", "E", False, lSubrc))
        Assert.Contains("COMPONENT_LOCKED", lEx.Message)
    End Sub

    <Fact>
    Public Sub ComponentEnqueueAndDequeue_LockAndUnlockTheComponent()
        Dim lCanceled As Boolean, lTasks As RSZ_X_ELTTASKTable = Nothing, lSubrc As Integer = -1
        ' Enqueue and dequeue take the same five parameters, so one name list serves both checks.
        Dim lNames() As String = {"I_COMPID", "I_COMPUID", "I_GENUNIID", "I_MODE", "I_OBJVERS"}
        CommunicationFactory.RZX0.rszxComponentEnqueue("Q1", "UID_Q1", "GEN1", "E", lCanceled, lTasks, lSubrc)
        Assert.Equal({"Q1", "UID_Q1", "GEN1", "E", "A"}, Values("RSZ_X_COMPONENT_ENQUEUE", lNames))
        Assert.Equal(0, lSubrc)
        ' lCanceled starts False, so True shows the reply set it. The task rows come back in reply
        ' order.
        Assert.True(lCanceled)
        Assert.Equal({"CHANGE", "DELETE"}, lTasks.Cast(Of RSZ_X_ELTTASK).Select(Function(t) t.TASK))

        CommunicationFactory.RZX0.rszxComponentDequeue("Q1", "UID_Q1", "GEN1", "E", lSubrc)
        Assert.Equal({"Q1", "UID_Q1", "GEN1", "E", "A"}, Values("RSZ_X_COMPONENT_DEQUEUE", lNames))
        ' The dequeue reply gives subrc 4, which shows the second call overwrote lSubrc from the
        ' enqueue's 0.
        Assert.Equal(4, lSubrc)
    End Sub

    <Fact>
    Public Sub ValuesGet_SendsSelectionAndReadsValues()
        Dim lParams As New RSZX_IPAR_VAL_GETTable : lParams.Add(New RSZX_IPAR_VAL_GET With {.IOBJNM = "0PLANT"})
        ' One parameter row and two selection rows are sent. Nothing is passed for the attribute
        ' table just below.
        Dim lSelOpt As New RSZX_SELOPTTable : lSelOpt.Add(New RSZX_SELOPT With {.LOW = "1000"}) : lSelOpt.Add(New RSZX_SELOPT With {.LOW = "2000"})
        Dim lEParams As RSZX_EPAR_VAL_GETTable = Nothing, lAtr As RSZX_VALUESTable = Nothing, lValues As RSZX_CHAVLKEYTEXTTable = Nothing, lSubrc As Integer = -1
        CommunicationFactory.RZX0.rszxValuesGet(lParams, Nothing, lSelOpt, lEParams, lAtr, lValues, lSubrc)

        ' Passing Nothing for the attribute names still sends I_T_ATTRINM, with zero rows. Counts
        ' are 1, 2 and 0 in the order of the names.
        Assert.Equal({1, 2, 0}, {"I_T_PARAMS", "I_T_SELOPT", "I_T_ATTRINM"}.Select(Function(t) Rows("RSZ_X_VALUES_GET", t).Count))
        Assert.Equal(0, lSubrc)
        Assert.Equal({"Hamburg", "Berlin"}, lValues.Cast(Of RSZX_CHAVLKEYTEXT).Select(Function(r) r.TEXT))
        Assert.Equal("2000", lValues(1).CHAVL_EXT)
        ' Counts are 3 attribute rows and 1 export parameter row; the next check reads the last
        ' attribute row and the single parameter row.
        Assert.Equal({3, 1}, {lAtr.Count, lEParams.Count})
        Assert.Equal({"0PLANT", "2000"}, {Rows("RSZ_X_VALUES_GET", "I_T_PARAMS")(0).Element("IOBJNM").Value, Rows("RSZ_X_VALUES_GET", "I_T_SELOPT")(1).Element("LOW").Value})
        Assert.Equal({"M", "X"}, {lAtr(2).VALUE, lEParams(0).MORE_VALUES_EXIST})
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub MembersAndMemberTexts_ReadTypedResults(ByVal i740 As Boolean)
        ' The suffix picks the plain or the _740 function name. Both are expected to send the same
        ' parameter names and to map the same reply.
        Dim lSuffix As String = If(i740, "_740", "")
        ' An inline reply replaces the stored one, so both variants read identical data: three
        ' members, "more exist" set, and one dependency row.
        TestBackend.Reply("RSZ_X_MEMBERS_GET" & lSuffix, "<REPLY><E_SUBRC>0</E_SUBRC><E_MORE_MEMBERS_EXIST>X</E_MORE_MEMBERS_EXIST><E_T_MEMBER_LIST><item><CHAVL>1000</CHAVL></item><item><CHAVL>1100</CHAVL></item><item><CHAVL>1200</CHAVL></item></E_T_MEMBER_LIST><C_T_DEP><item><IOBJNM>0PLANT</IOBJNM><CHAVL>HH</CHAVL></item></C_T_DEP></REPLY>")
        ' The member text reply carries subrc 2, so the final lSubrc checks that the second call's
        ' result won.
        TestBackend.Reply("RSZ_X_MEMBER_TEXT_GET" & lSuffix, "<REPLY><E_SUBRC>2</E_SUBRC><E_MEMBER_EXT>1000</E_MEMBER_EXT><E_MEMBER_INT>0000001000</E_MEMBER_INT><E_TXTLG>Hamburg plant</E_TXTLG><E_TXTSH>HH</E_TXTSH></REPLY>")
        Dim lRzx0 As IRZX0 = CommunicationFactory.RZX0
        Dim lMore As Boolean, lList As RSZ_X_MEMBER_LISTTable = Nothing, lSubrc As Integer = -1, lDepCount As Integer, lDepChavl As String
        Dim lExt As String = Nothing, lInt As String = Nothing, lTxtLg As String = Nothing, lTxtSh As String = Nothing
        If i740 Then
            ' C_T_DEP is a changing table. One row with 0COMP_CODE is sent, and afterwards the
            ' table is expected to hold the single reply row with CHAVL HH.
            Dim lDep As New RSR_X_DEPTable : lDep.Add(New RSR_X_DEP With {.IOBJNM = "0COMP_CODE"})
            lRzx0.rszxMembersGet740("1000", "0PLANT", "CHA", "0SD_C03", "20240101", "X", 50, lMore, lList, lDep, lSubrc)
            ' Count and CHAVL are copied out inside each branch, because the dependency row type
            ' differs between the two variants.
            lDepCount = lDep.Count : lDepChavl = lDep(0).CHAVL
            ' lExt and lInt are ByRef and receive both member forms. Nothing is passed for the
            ' last three outputs, which the test does not read.
            lRzx0.rszxMemberTextGet740("0PLANT", "1000", "", lExt, lInt, "X", "EN", "I", lTxtLg, lTxtSh, Nothing, Nothing, Nothing, lSubrc)
        Else
            Dim lDep As New RSRDEPTable : lDep.Add(New RSRDEP With {.IOBJNM = "0COMP_CODE"})
            lRzx0.rszxMembersGet("1000", "0PLANT", "CHA", "0SD_C03", "20240101", "X", 50, lMore, lList, lDep, lSubrc)
            lDepCount = lDep.Count : lDepChavl = lDep(0).CHAVL
            lRzx0.rszxMemberTextGet("0PLANT", "1000", "", lExt, lInt, "X", "EN", "I", lTxtLg, lTxtSh, Nothing, Nothing, Nothing, lSubrc)
        End If

        ' The limit 50 is passed as an Integer and recorded as the text "50".
        Assert.Equal({"1000", "0PLANT", "CHA", "0SD_C03", "20240101", "X", "50", "A"}, Values("RSZ_X_MEMBERS_GET" & lSuffix,
            "I_MEMBER_EXT", "I_IOBJNM", "I_IOBJTP", "I_INFOCUBE", "I_DATETO", "I_GIVE_ALL", "I_LIMIT", "I_OBJVERS"))
        Assert.True(lMore)
        Assert.Equal({3, 1}, {lList.Count, lDepCount})
        Assert.Equal("0COMP_CODE", Rows("RSZ_X_MEMBERS_GET" & lSuffix, "C_T_DEP").Single().Element("IOBJNM").Value)
        Assert.Equal({"1200", "HH"}, {lList(2).CHAVL, lDepChavl})
        Assert.Equal({"0PLANT", "1000", "X", "EN", "I"}, Values("RSZ_X_MEMBER_TEXT_GET" & lSuffix, "I_IOBJNM", "I_MEMBER_EXT", "I_CHECK_EXISTENCE", "I_LANGU", "I_SELTP"))
        ' The external and internal forms differ only by leading zeros: "1000" versus
        ' "0000001000", both taken from the reply.
        Assert.Equal({"1000", "0000001000", "Hamburg plant", "HH"}, {lExt, lInt, lTxtLg, lTxtSh})
        Assert.Equal(2, lSubrc)
    End Sub

    <Fact>
    Public Sub VariablesGet_FillsEachVariableTable()
        Dim lParams As RSZX_EPAR_VAR_GETTable = Nothing, lDate As RSZX_VARIABLESTable = Nothing, lHier As RSZX_VARIABLESTable = Nothing
        Dim lHNode As RSZX_VARIABLESTable = Nothing, lValue As RSZX_VARIABLESTable = Nothing, lVers As RSZX_VARIABLESTable = Nothing, lSubrc As Integer = -1
        Dim lIParams As New RSZX_IPAR_VAR_GETTable : lIParams.Add(New RSZX_IPAR_VAR_GET With {.INFOCUBE = "0SD_C03"})
        ' Six output tables are filled from one call. The test gives each a different row count, 1
        ' to 6, so mixing them up would fail.
        CommunicationFactory.RZX0.rszxVariablesGet(lIParams, lParams, lDate, lHier, lHNode, lValue, lVers, lSubrc)
        Assert.Equal("0SD_C03", Rows("RSZ_X_VARIABLES_GET", "I_T_PARAMS").Single().Element("INFOCUBE").Value)
        Assert.Equal(0, lSubrc)
        Assert.Equal({1, 2, 3, 4, 5, 6}, {lDate.Count, lHier.Count, lHNode.Count, lValue.Count, lVers.Count, lParams.Count})
        ' Each index is the last row of its table, for example lVers(4) of five rows and
        ' lParams(5) of six.
        Assert.Equal({"ZDATE1", "ZHIER2", "ZNODE3", "ZVAL4", "ZVERS5", "0IOBJ6"}, {lDate(0).VNAM, lHier(1).VNAM, lHNode(2).VNAM, lValue(3).VNAM, lVers(4).VNAM, lParams(5).IOBJNM})
    End Sub

    <Fact>
    Public Sub OpenTreeGet_SendsAndReturnsTheTreeTables()
        ' lContent is a changing table: one row is sent and three rows are expected back in the
        ' same variable.
        Dim lContent As New RSZ_X_TREECONTENTTable : lContent.Add(New RSZ_X_TREECONTENT With {.COMPUID = "UID_Q9"})
        Dim lIParams As New RSZX_IPAR_OPEN_TREE_GETTable : lIParams.Add(New RSZX_IPAR_OPEN_TREE_GET With {.DEFTP = "REP"}) : lIParams.Add(New RSZX_IPAR_OPEN_TREE_GET With {.DEFTP = "VIEW"})
        Dim lParams As RSZX_EPAR_OPEN_TREE_GETTable = Nothing, lAlerts As RSZ_X_TREECONTENTTable = Nothing, lNodes As RSBB_NODES_TREETable = Nothing
        Dim lRRI As RSZX_RRI_TREECONTENTTable = Nothing, lStructure As RSZ_X_TREESTRUCTURETable = Nothing, lSubrc As Integer = -1
        CommunicationFactory.RZX0.rszxOpenTreeGet(lIParams, lParams, lAlerts, lNodes, lRRI, lContent, lStructure, lSubrc)
        ' One tree-content row and two parameter rows are recorded as sent.
        Assert.Equal({1, 2}, {"C_T_TREECONTENT", "I_T_PARAMS"}.Select(Function(t) Rows("RSZ_X_OPEN_TREE_GET", t).Count))
        Assert.Equal(0, lSubrc)
        ' The RRI and parameter outputs are empty but not Nothing; calling Count on Nothing would
        ' throw, so empty results must come back as empty tables.
        Assert.Equal({1, 2, 0, 3, 4, 0}, {lAlerts.Count, lNodes.Count, lRRI.Count, lContent.Count, lStructure.Count, lParams.Count})
        Assert.Equal({"UID_Q9", "VIEW"}, {Rows("RSZ_X_OPEN_TREE_GET", "C_T_TREECONTENT")(0).Element("COMPUID").Value, Rows("RSZ_X_OPEN_TREE_GET", "I_T_PARAMS")(1).Element("DEFTP").Value})
        Assert.Equal({"ALERT1", "Sales", "Margin report", "N4"}, {lAlerts(0).COMPUID, lNodes(1).TEXT, lContent(2).TXTLG, lStructure(3).PARENTID})
    End Sub

    <Fact>
    Public Sub MessagesGet_ReadsTheMessages()
        Dim lMesg As RRX_MESGTable = Nothing, lSubrc As Integer = -1
        ' The number of calls is passed as the text "3" and recorded unchanged.
        CommunicationFactory.RZX0.rszxMessagesGet("3", lMesg, lSubrc)
        Assert.Equal({"3"}, Values("RSZ_X_MESSAGES_GET", "I_LAST_N_CALLS"))
        Assert.Equal(0, lSubrc)
        Assert.Equal({"W", "E"}, lMesg.Cast(Of RRX_MESG).Select(Function(m) m.MSGTY))
        ' All three fields come from the second message, the error row.
        Assert.Equal({"R9", "007", "Element is locked"}, {lMesg(1).ARBGB, lMesg(1).TXTNR, lMesg(1).TEXT})
    End Sub

    <Fact>
    Public Sub ControlTextsGet_ReadsVersionsAndTexts()
        Dim lMajor, lMinor, lRev, lMaxMajor, lMaxMinor, lMaxRev, lServer, lFolders, lHistory, lUrl As String
        Dim lParams As RSZ_X_CTG_EPARAMSTable = Nothing, lTexts As RSZ_X_CONTROL_TEXTTable = Nothing
        Dim lOperator As RSZ_X_TREECONTENTTable = Nothing, lTree As RSZ_X_TREESTRUCTURETable = Nothing, lSubrc As Integer = -1
        Dim lIParams As New RSZ_X_CTG_IPARAMSTable : lIParams.Add(New RSZ_X_CTG_IPARAMS With {.FRONTEND_VERSION = "7.50"})
        ' Ten ByRef strings are filled in argument order: versions, maximum versions, server,
        ' folders, history and URL.
        CommunicationFactory.RZX0.rszxControlTextsGet("EN", "QD", lIParams, lMajor, lMinor, lRev, lMaxMajor, lMaxMinor, lMaxRev, lServer, lFolders, lHistory, lUrl, lParams, lTexts, lOperator, lTree, lSubrc)
        Assert.Equal({"EN", "QD"}, Values("RSZ_X_CONTROL_TEXTS_GET", "I_LANGU", "I_TEXTGROUP"))
        Assert.Equal(0, lSubrc)
        ' Empty reply values are expected as "", not Nothing, since Assert.Equal tells the two
        ' apart. lRev, lMaxMajor and lMaxMinor are not checked.
        Assert.Equal({"7", "", "900", "750", "X", "", "http://localhost:8000"}, {lMajor, lMinor, lMaxRev, lServer, lFolders, lHistory, lUrl})
        Assert.Equal({"SYUNAME", "DEMO"}, {lTexts(0).TARGETID, lTexts(0).CAPTION})
        Assert.Equal("BWTCLNT001", lParams(0).LOG_SYS_NAME)
        Assert.Equal({2, 3}, {lOperator.Count, lTree.Count})
        Assert.Equal("7.50", Rows("RSZ_X_CONTROL_TEXTS_GET", "I_T_PARAMS").Single().Element("FRONTEND_VERSION").Value)
        Assert.Equal({"Between", "CMP"}, {lOperator(1).TXTLG, lTree(1).NODEID})
    End Sub

    <Fact>
    Public Sub ScsiGetSystemInfo_ReadsSystemAndComponentVersions()
        Dim lInstNo, lDbSys, lOpSys, lSapRl, lSysId, lUName As String
        Dim lVersions As CVERSTable = Nothing
        CommunicationFactory.RZX0.rszx_scsiGetSystemInfo(lInstNo, lDbSys, lOpSys, lSapRl, lSysId, lUName, lVersions)
        ' The user name is expected to equal the user the test back end logged on with.
        Assert.Equal({"0020123456", "HDB", "Linux", "750", "BWT", TestBackend.User}, {lInstNo, lDbSys, lOpSys, lSapRl, lSysId, lUName})
        Assert.Equal({"SAP_BW", "0015"}, {lVersions(0).COMPONENT, lVersions(0).EXTRELEASE})
    End Sub

End Class

''' <summary>Query designer data read from the table files in data/RZX0Files, as TXT and as XML.</summary>
Public Class RZX0FileTests
    Implements IDisposable

    ''' <summary>
    ''' Holds the file-based implementation so the tests can set DefaultPath and FileIsXML and call
    ''' SimulateQueryDesignerInit. The tests rely on CommunicationFactory.RZX0 handing back this
    ''' same object, because later calls go through the factory.
    ''' </summary>
    Private ReadOnly mRzx0 As RZX0file

    Public Sub New()
        ' The method must be switched to File before RZX0 is read, or the DirectCast to RZX0file
        ' fails.
        CommunicationFactory.SetCommunicationMethod(CommunicationFactory.BExCommunicationMethod.File)
        mRzx0 = DirectCast(CommunicationFactory.RZX0, RZX0file)
        ' The data files are found under the test build's base directory, so they must be present
        ' in the output folder.
        mRzx0.DefaultPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "RZX0Files")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Restores RFC after each test so that other test classes get the RFC implementation.
        CommunicationFactory.SetCommunicationMethod(CommunicationFactory.BExCommunicationMethod.RFC)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub InfoObjectsAttributesAndOperators_ComeFromTheFiles(ByVal iXml As Boolean)
        ' Each theory case reads the same content, once as TXT and once as XML, with identical
        ' expectations, so both formats must hold the same rows.
        mRzx0.FileIsXML = iXml
        Dim lRzx0 As IRZX0 = CommunicationFactory.RZX0
        Dim lText As String = Nothing, lCalculated, lRestricted, lTemplates As Boolean, lSubrc As Integer = -1
        Dim lCaps As RSZ_X_INFOPROV_CAPABILITIES = Nothing, lCobPro As RSZ_X_COBPROTable = Nothing
        Dim lCmp As RSZ_X_IOBJ_CMPTable = Nothing, lDimeT As RSZ_X_DIMETTable = Nothing, lHier As RSZ_X_IOBJ_HIETable = Nothing
        lRzx0.rszxInfoObjectsGet("0SD_C03", lText, lCalculated, lRestricted, lTemplates, lCaps, lCobPro, lCmp, lDimeT, lHier, lSubrc)
        Assert.Equal(0, lSubrc)
        Assert.Equal({"0MATERIAL", "0PLANT", "ZMATREF", "0CALDAY"}, lCobPro.Cast(Of RSZ_X_COBPRO).Select(Function(r) r.IOBJNM))
        ' The third infoobject, ZMATREF, has 0MATERIAL as its base characteristic.
        Assert.Equal({"Material reference", "0MATERIAL"}, {lCobPro(2).TXTLG, lCobPro(2).CHABASNM})
        Assert.Equal({"0MATERIAL", "0PLANT"}, {lCmp(0).IOBJNM, lCmp(0).IOBJCMP})
        Assert.Equal({2, 3}, {lDimeT.Count, lHier.Count})
        Assert.Equal({"D2", "Product", "H3", "Groups"}, {lDimeT(1).DIMENSION, lDimeT(1).TXTLG, lHier(2).HIENM, lHier(2).TXTLG})

        Dim lAttributes As RSZ_X_ATTRIBUTESTable = Nothing, lOperators As RSZ_X_OPERATORTable = Nothing
        lRzx0.rszxAttributesGet("0MATERIAL", "0SD_C03", lAttributes, lSubrc)
        lRzx0.rszxQueryDesignerInit(lOperators, lSubrc)
        ' lOperators gets two rows from the init call. BExCompatibility.OperatorTable is expected
        ' to hold three rows after the simulation, a separate table whose second row has the same
        ' text.
        mRzx0.SimulateQueryDesignerInit()
        Assert.Equal({2, 2, 3}, {lAttributes.Count, lOperators.Count, BExCompatibility.OperatorTable.Count})
        Assert.Equal({"0SIZE", "Size", "BT", "Between", "Between"}, {lAttributes(1).ATTRINM, lAttributes(1).TXTLG, lOperators(1).OPERATOR, lOperators(1).TXTLG, BExCompatibility.OperatorTable(1).TXTLG})
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub ComponentGet_ReadsEveryQueryTableAndFindsTheComponent(ByVal iXml As Boolean)
        mRzx0.FileIsXML = iXml
        ' lBackup starts True and lCompUid empty, so the asserted False and UID_Q2 must come from
        ' the call.
        Dim lCompUid As String = "", lBackup As Boolean = True, lTables As Hashtable = Nothing, lSubrc As Integer
        CommunicationFactory.RZX0.rszxComponentGet("Q2", "", "", False, "REP", "", "", "", lCompUid, lBackup, lTables, lSubrc)
        ' The first COMPDIR row holds UID_Q1, as checked below, so UID_Q2 shows the uid is found
        ' by the id Q2 rather than taken from the first row.
        Assert.Equal("UID_Q2", lCompUid)
        Assert.False(lBackup)
        ' Each of these files holds its own name in the first field of its first row.
        Dim lFiles As New Dictionary(Of IRZX0.QueryTableName, String) From {
            {IRZX0.QueryTableName.RszCalc, "C_T_CALC"}, {IRZX0.QueryTableName.RszCell, "C_T_CELL"}, {IRZX0.QueryTableName.RszCompIc, "C_T_COMPIC"},
            {IRZX0.QueryTableName.RszEltAttr, "C_T_ELTATTR"}, {IRZX0.QueryTableName.RszEltPrio, "C_T_ELTPRIO"}, {IRZX0.QueryTableName.RszEltProp, "C_T_ELTPROP"},
            {IRZX0.QueryTableName.RszEltXRef, "C_T_ELTXREF"}, {IRZX0.QueryTableName.RszRange, "C_T_RANGE"}, {IRZX0.QueryTableName.RszSelect, "C_T_SELECT"},
            {IRZX0.QueryTableName.RszVar, "C_T_VAR"}, {IRZX0.QueryTableName.RszUidServer, "C_T_UID_SERVER"}, {IRZX0.QueryTableName.RszHierInfo, "E_T_HIER_INFO"}}
        For Each lFile As KeyValuePair(Of IRZX0.QueryTableName, String) In lFiles
            ' Each table's first row is read through reflection, taking the value of the first
            ' property that GetProperties reports.
            Dim lRow As Object = DirectCast(lTables(lFile.Key), IList)(0)
            Assert.Equal(lFile.Value, lRow.GetType().GetProperties()(0).GetValue(lRow, Nothing))
        Next
        ' The file form yields 14 tables, against 16 in the RFC test.
        Assert.Equal(14, lTables.Count)
        Assert.Equal("UID_Q1", DirectCast(lTables(IRZX0.QueryTableName.RszCompDir), RSZ_X_COMPDIRTable)(0).COMPUID)
        Assert.Equal("1", DirectCast(lTables(IRZX0.QueryTableName.RszRange), RSZ_X_RANGETable)(0).ENUM)

        ' Neither id nor uid: the first reusable element of the template type.
        lCompUid = ""
        ' With both id and uid empty, the template type "REP" decides the result.
        CommunicationFactory.RZX0.rszxComponentGet("", "", "", False, "REP", "", "", "", lCompUid, lBackup, lTables, lSubrc)
        Assert.Equal("REPTPL", lCompUid)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub SingleInfoObjectGet_CollectsTheObjectAndWhatItDependsOn(ByVal iXml As Boolean)
        mRzx0.FileIsXML = iXml
        Dim lText As String = Nothing, lCobPro As RSZ_X_COBPROTable = Nothing, lCmp As RSZ_X_IOBJ_CMPTable = Nothing, lSubrc As Integer
        ' ZMATREF is expected to bring along 0MATERIAL, its base characteristic, and 0PLANT, its
        ' compound, after itself in the rows.
        CommunicationFactory.RZX0.rszxSingleInfoObjectGet("ZMATREF", lText, lCobPro, lCmp, lSubrc)
        Assert.Equal(0, lSubrc)
        Assert.Equal("Material reference", lText)
        Assert.Equal({"ZMATREF", "0MATERIAL", "0PLANT"}, lCobPro.Cast(Of RSZ_X_COBPRO).Select(Function(r) r.IOBJNM))
        Assert.Equal("0PLANT", lCmp.Cast(Of RSZ_X_IOBJ_CMP).Single().IOBJCMP)

        ' An unknown name gives subrc 1 and leaves lCobPro as an empty table, not Nothing.
        CommunicationFactory.RZX0.rszxSingleInfoObjectGet("0UNKNOWN", lText, lCobPro, lCmp, lSubrc)
        Assert.Equal(1, lSubrc)
        Assert.Empty(lCobPro)
    End Sub

End Class
