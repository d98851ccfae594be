Imports System.Text
Imports System.Xml.Linq
Imports com.sap.bi.et.Communication.RSR_XLS_RFC
Imports Xunit

''' <summary>RSR_XLS_RFC: command interface in string and table mode, result sets, buffer, statistics.</summary>
Public Class CommandInterfaceTests
    Implements IDisposable

    ''' <summary>
    ''' Holds the start and end events of RFC calls in the order raised: "+" marks a start and "-"
    ''' an end, each followed by the name the event carries. Tests clear it just before the calls
    ''' under test, so only those calls are compared.
    ''' </summary>
    Private ReadOnly mEvents As New List(Of String)

    Public Sub New()
        AddHandler CommunicationFactory.RFCStarted, AddressOf OnStarted
        AddHandler CommunicationFactory.RFCEnded, AddressOf OnEnded
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler CommunicationFactory.RFCStarted, AddressOf OnStarted
        RemoveHandler CommunicationFactory.RFCEnded, AddressOf OnEnded
        CommunicationFactory.LogOff()
    End Sub

    Private Sub OnStarted(ByVal iName As String, ByVal iTag As Object)
        mEvents.Add("+" & iName)
    End Sub

    Private Sub OnEnded(ByVal iName As String, ByVal iTag As Object)
        mEvents.Add("-" & iName)
    End Sub

    ''' <summary>
    ''' Builds test data whose bytes are (i * 7 + iSeed) mod 251 + 1, so they run from 1 to 251 and
    ''' are never zero; any zero padding added in transfer stays apart from data. Seed 1 gives 2, 9,
    ''' 16 and so on.
    ''' </summary>
    Private Shared Function Bytes(ByVal iLength As Integer, ByVal iSeed As Integer) As Byte()
        Return Enumerable.Range(0, iLength).Select(Function(i) CByte((i * 7 + iSeed) Mod 251 + 1)).ToArray()
    End Function

    Private Shared Function Rows(ByVal iName As String, ByVal iField As String, ByVal iData As Byte(), ByVal iWidth As Integer) As XElement
        Dim lTable As New XElement(iName)
        For lStart As Integer = 0 To iData.Length - 1 Step iWidth
            Dim lRow(iWidth - 1) As Byte
            Array.Copy(iData, lStart, lRow, 0, Math.Min(iWidth, iData.Length - lStart))
            lTable.Add(New XElement("item", New XElement(iField, Convert.ToBase64String(lRow))))
        Next
        Return lTable
    End Function

    ''' <summary>
    ''' Decodes each item row's only field back to bytes, in row order; Single fails the test if a
    ''' row has no field or more than one.
    ''' </summary>
    Private Shared Function Column(ByVal iTable As XElement) As List(Of Byte())
        Return iTable.Elements("item").Select(Function(r) Convert.FromBase64String(r.Elements().Single().Value)).ToList()
    End Function

    <Fact>
    Public Sub RsrNetInterface_StringMode_SendsTextAndBinaryRows()
        ' With each constructor run, the handlers are attached for this test only. The events are
        ' reached through the type, so without the RemoveHandler in Dispose a later test's calls
        ' would also land in this instance's list.
        TestBackend.UseData("CommandInterface")
        Assert.True(TestBackend.LogOn())
        ' The &amp; stays escaped in the text: I_INPUT must arrive equal to this string character
        ' for character.
        Dim lInput As String = "<PARAMETERS><CMD>TEST_CMD</CMD><NAME>A&amp;B</NAME></PARAMETERS>"
        Dim lRaw As Byte() = Bytes(3000, 1)
        Dim lOutput As String = Nothing
        Dim lMessages As BICS_PROV_T_MESSAGE = Nothing
        ' A single statistics entry must reach the back end as a row of I_T_STATISTIC_INFO, while
        ' the caller's table is left empty.
        Dim lStatistics As New RSSTA_S_EVENTINPUTTable
        lStatistics.Add(New RSSTA_S_EVENTINPUT With {.EVENTID = "E1"})
        mEvents.Clear()

        CommunicationFactory.RSR_XLS_RFC.RSR_NET_INTERFACE(lInput, lOutput, lRaw, lMessages, lStatistics)

        Assert.Equal("<RESULT>done</RESULT>", lOutput)
        Assert.Equal(2, lMessages.Count)
        Assert.Equal({"I", "RSR", "001", "W"}, {lMessages(0).MSGTY, lMessages(0).MSGID, lMessages(0).MSGNO, lMessages(1).MSGTY})
        Assert.Empty(lStatistics)
        Assert.Equal(3000, lRaw.Length)
        ' Events name the call in mixed case, Rsr_Net_Interface, not as the module
        ' RSR_NET_INTERFACE under which it is received.
        Assert.Equal({"+Rsr_Net_Interface", "-Rsr_Net_Interface"}, mEvents)
        Dim lReceived As XElement = TestBackend.Received("RSR_NET_INTERFACE.TEST_CMD")
        Assert.Equal(lInput, lReceived.Element("I_INPUT").Value)
        Assert.Equal("E1", lReceived.Element("I_T_STATISTIC_INFO").Elements("item").Single().Element("EVENTID").Value)
        ' No I_T_RAW element means the parameter was never set: in string mode the input goes only
        ' in I_INPUT.
        Assert.Null(lReceived.Element("I_T_RAW"))
        ' 3000 bytes travel as two 2886-byte rows, the second zero-padded.
        Dim lSent As List(Of Byte()) = Column(lReceived.Element("C_T_BINARY"))
        Assert.Equal(2, lSent.Count)
        Assert.All(lSent, Sub(r) Assert.Equal(2886, r.Length))
        Assert.Equal(lRaw, lSent(0).Concat(lSent(1)).Take(3000).ToArray())
        ' 3000 - 2886 = 114 data bytes fall in the second row, so every byte from index 114 on
        ' must be padding.
        Assert.All(lSent(1).Skip(114), Sub(b) Assert.Equal(0, CInt(b)))
    End Sub

    <Fact>
    Public Sub RsrNetInterface_TableMode_SendsRowsAndRebuildsReply()
        ' With CommandTable added, the logon yields ANA_USE_TABLE = X, and the same call then runs
        ' in table mode: the input goes out as raw rows and I_INPUT stays empty.
        TestBackend.UseData("CommandInterface", "CommandTable")
        Assert.True(TestBackend.LogOn())
        Assert.Equal("X", CommunicationFactory.SAPConnection.CustomPropertyGet("ANA_USE_TABLE"))
        ' 1100 two-byte ä make the input 1158 characters but 2258 UTF-8 bytes, so the length and
        ' the row split must go by bytes: one full 2048-byte row and 210 bytes in a second.
        Dim lInput As String = "<PARAMETERS><CMD>TABLE_CMD</CMD><DATA>" & New String("ä"c, 1100) & "</DATA></PARAMETERS>"
        Dim lInputBytes As Byte() = Encoding.UTF8.GetBytes(lInput)
        Dim lReply As String = "<RESULT>" & New String("€"c, 800) & "</RESULT>"
        ' The reply bytes begin with a UTF-8 byte order mark, which lOutput must not contain.
        ' E_OUTPUT_LENGTH is 2420 with the mark included, while the two 2048-byte rows hold 4096,
        ' so the 1676 padding bytes must not reach lOutput either.
        Dim lReplyBytes As Byte() = New Byte() {&HEF, &HBB, &HBF}.Concat(Encoding.UTF8.GetBytes(lReply)).ToArray()
        ' Two full 2886-byte rows leave C_T_BINARY without padding; only the first 5772 bytes of
        ' lRaw are compared.
        Dim lBinary As Byte() = Bytes(2 * 2886, 5)
        TestBackend.Reply("RSR_NET_INTERFACE.TABLE_CMD", New XElement("REPLY",
            New XElement("E_SUBRC", 0), New XElement("E_OUTPUT_LENGTH", lReplyBytes.Length),
            Rows("E_T_RAW", "RAW", lReplyBytes, 2048), Rows("C_T_BINARY", "CLUSTD", lBinary, 2886)).ToString())
        Dim lOutput As String = Nothing
        Dim lRaw As Byte() = Nothing
        mEvents.Clear()

        CommunicationFactory.RSR_XLS_RFC.RSR_NET_INTERFACE(lInput, lOutput, lRaw, Nothing)

        Assert.Equal(lReply, lOutput)
        Assert.Equal(lBinary, lRaw.Take(lBinary.Length).ToArray())
        Assert.Equal({"+Rsr_Net_Interface", "-Rsr_Net_Interface"}, mEvents)
        Dim lReceived As XElement = TestBackend.Received("RSR_NET_INTERFACE.TABLE_CMD")
        Assert.Equal("", lReceived.Element("I_INPUT").Value)
        ' I_INPUT_LENGTH carries the byte count, 2258, not the character count.
        Assert.Equal(lInputBytes.Length.ToString(), lReceived.Element("I_INPUT_LENGTH").Value)
        Dim lSent As List(Of Byte()) = Column(lReceived.Element("I_T_RAW"))
        Assert.Equal(2, lSent.Count)
        Assert.All(lSent, Sub(r) Assert.Equal(2048, r.Length))
        Assert.Equal(lInputBytes, lSent(0).Concat(lSent(1)).Take(lInputBytes.Length).ToArray())
        ' Unlike I_T_RAW in string mode, E_T_RAW is set, as an empty table; the element must exist
        ' for Elements to be called on it.
        Assert.Empty(lReceived.Element("E_T_RAW").Elements())
    End Sub

    <Fact>
    Public Sub RsrNetInterface_Failures_EndInRuntimeException()
        TestBackend.UseData("CommandInterface")
        Assert.True(TestBackend.LogOn())
        Dim lRfc As IRSR_XLS_RFC = CommunicationFactory.RSR_XLS_RFC
        mEvents.Clear()
        ' A non-zero return code: the call has ended, then the exception follows.
        Assert.Throws(Of BExRfcRuntimeException)(Sub() lRfc.RSR_NET_INTERFACE("<PARAMETERS><CMD>FAIL</CMD></PARAMETERS>", "", Nothing, Nothing))
        Assert.Equal({"+Rsr_Net_Interface", "-Rsr_Net_Interface"}, mEvents)
        ' An ABAP exception and an unknown command map to the runtime exception too.
        Assert.Throws(Of BExRfcRuntimeException)(Sub() lRfc.RSR_NET_INTERFACE("<PARAMETERS><CMD>BROKEN</CMD></PARAMETERS>", "", Nothing, Nothing))
        Assert.Throws(Of BExRfcRuntimeException)(Sub() lRfc.RSR_NET_INTERFACE("<PARAMETERS><CMD>UNKNOWN</CMD></PARAMETERS>", "", Nothing, Nothing))
        ' RSR_NET_RESULTSET_GET fails on return code 8 alone, with no ABAP exception.
        TestBackend.Reply("RSR_NET_RESULTSET_GET", "<REPLY><E_SUBRC>8</E_SUBRC></REPLY>")
        Assert.Throws(Of BExRfcRuntimeException)(Sub() lRfc.RSR_NET_RESULTSET_GET("APP", "DP", 0, 0, 0, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing))
        TestBackend.Reply("RSR_NET_INTERFACE.", "<REPLY><E_SUBRC>4</E_SUBRC></REPLY>")
        Assert.Throws(Of BExRfcRuntimeException)(Sub() lRfc.StatisticStepClose())
    End Sub

    <Fact>
    Public Sub ResultSetsBufferAndStatistics_ComeBackTyped()
        TestBackend.UseData("CommandInterface")
        Assert.True(TestBackend.LogOn())
        Dim lRfc As IRSR_XLS_RFC = CommunicationFactory.RSR_XLS_RFC
        mEvents.Clear()

        ' These outputs, along with lRanges, lSymbols, lText, lTextSymbols and lMessages, are
        ' reused by the next two calls, so each block asserts what the call just before it
        ' returned.
        Dim lMaxX, lMaxY, lEditable As Integer
        Dim lGrid As RRX_XLS_GRIDTable = Nothing
        Dim lRanges As RRX_RANGESTable = Nothing
        Dim lSymbols As RSR_XLS_SYMBOLSTable = Nothing
        Dim lText As RRX_TEXTTable = Nothing
        Dim lTextSymbols As RRX_TXT_SYMBOLSTable = Nothing
        Dim lMessages As BICS_PROV_T_MESSAGE = Nothing
        lRfc.RSR_NET_RESULTSET_GET("APP1", "DP1", lMaxX, lMaxY, lEditable, lGrid, lRanges, lSymbols, lText, lTextSymbols, lMessages)
        Assert.Equal({3, 4, 1}, {lMaxX, lMaxY, lEditable})
        Assert.Equal({5, 1, 2, 3, 4, 6}, {lGrid.Count, lRanges.Count, lSymbols.Count, lText.Count, lTextSymbols.Count, lMessages.Count})
        Assert.Equal({"Revenue", "RESULT", "COLLAPSE", "Sales", "DEMO", "m6"}, {lGrid(0).VALUE, lRanges(0).NAME, lSymbols(1).SYMBOL, lText(0).TEXT, lTextSymbols(0).TEXT, lMessages(5).MESSAGE})
        Dim lReceived As XElement = TestBackend.Received("RSR_NET_RESULTSET_GET")
        Assert.Equal("DP1", lReceived.Element("I_DATA_PROVIDER_NAME").Value)

        Dim lCha As RSR_NET_GRID_CHA_STable = Nothing
        Dim lChavl As RSR_NET_GRID_CHAVL_STable = Nothing
        Dim lData As RSR_NET_GRID_DATA_STable = Nothing
        Dim lError As RSR_NET_GRID_ERROR_STable = Nothing
        Dim lFormat As RSR_NET_GRID_FORMAT_STable = Nothing
        Dim lDelta As RRS_NET_S_DELTATable = Nothing
        ' True goes out as the ABAP flag X in I_WITH_BUFFER, as asserted below.
        lRfc.RSR_NET_RESULTSET_GET_S("APP2", "DP2", True, lMaxX, lMaxY, lEditable, lCha, lChavl, lData, lError, lFormat, lRanges, lSymbols, lText, lTextSymbols, lDelta, lMessages, Nothing)
        Assert.Equal({5, 6, 1}, {lMaxX, lMaxY, lEditable})
        Assert.Equal({1, 2, 1, 2, 1, 2, 1, 2, 1, 2}, {lCha.Count, lChavl.Count, lData.Count, lError.Count, lFormat.Count, lRanges.Count, lSymbols.Count, lText.Count, lTextSymbols.Count, lDelta.Count})
        Assert.Equal({"Material", "M01", "1.250", "Overflow", "0.000", "R2", "EXPAND", "b", "&DATE&", "8"}, {lCha(0).TXTLG, lChavl(0).CHAVL, lData(0).VALUE, lError(1).MESSAGE, lFormat(0).FORMAT, lRanges(1).NAME, lSymbols(0).SYMBOL, lText(1).TEXT, lTextSymbols(0).SYMBOL, lDelta(1).VALUE})
        lReceived = TestBackend.Received("RSR_NET_RESULTSET_GET_S")
        Assert.Equal({"APP2", "DP2", "X"}, {lReceived.Element("I_APPLICATION_NAME").Value, lReceived.Element("I_DATA_PROVIDER_NAME").Value, lReceived.Element("I_WITH_BUFFER").Value})

        ' The provider table is both sent and filled: DP1 goes out, and afterwards the table holds
        ' two rows, the second with MAX_X 5.
        Dim lProviders As New RSR_NET_S_DPTable
        lProviders.Add(New RSR_NET_S_DP With {.DATAPROVIDER = "DP1"})
        Dim lMCha As RSR_NET_GRID_CHA_MASSTable = Nothing
        Dim lMChavl As RSR_NET_GRID_CHAVL_MASSTable = Nothing
        Dim lMData As RSR_NET_GRID_DATA_MASSTable = Nothing
        Dim lMError As RSR_NET_GRID_ERROR_MASSTable = Nothing
        Dim lMFormat As RSR_NET_GRID_FORMAT_MASSTable = Nothing
        Dim lMRanges As RRX_RANGES_MASSTable = Nothing
        Dim lMSymbols As RSR_XLS_SYMBOLS_MASSTable = Nothing
        Dim lMText As RRX_TEXT_MASSTable = Nothing
        Dim lMTextSymbols As RRX_TXT_SYMBOLS_MASSTable = Nothing
        ' Reset so that lDelta's count below comes from the mass call and not from
        ' RSR_NET_RESULTSET_GET_S.
        lDelta = Nothing
        lRfc.RSR_NET_RESULTSET_GET_MASS("APP3", lProviders, lMData, lMCha, lMChavl, lMFormat, lMError, lMRanges, lMSymbols, lMText, lMTextSymbols, lDelta, lMessages, Nothing)
        Assert.Equal({2, 1, 1, 2, 1, 2, 1, 2, 1, 2, 1}, {lProviders.Count, lMCha.Count, lMChavl.Count, lMData.Count, lMError.Count, lMFormat.Count, lMRanges.Count, lMSymbols.Count, lMText.Count, lMTextSymbols.Count, lDelta.Count})
        Assert.Equal({"5", "0CUSTOMER", "C01", "DP2", "No data", "0.0", "R1", "COLLAPSE", "Orders", "DEMO", "DP2"}, {lProviders(1).MAX_X, lMCha(0).IOBJNM, lMChavl(0).CHAVL, lMData(1).DATAPROVIDER, lMError(0).MESSAGE, lMFormat(1).FORMAT, lMRanges(0).NAME, lMSymbols(1).SYMBOL, lMText(0).TEXT, lMTextSymbols(1).TEXT, lDelta(0).DATAPROVIDER})
        lReceived = TestBackend.Received("RSR_NET_RESULTSET_GET_MASS")
        Assert.Equal("APP3", lReceived.Element("I_APPLICATION_NAME").Value)
        Assert.Equal("DP1", lReceived.Element("C_T_DATA_PROVIDERS").Elements("item").Single().Element("DATAPROVIDER").Value)

        ' The buffer: deltas go in (and are emptied), messages fill the caller's own table.
        Dim lDeltaIn As New RRS_NET_S_DELTATable
        lDeltaIn.Add(New RRS_NET_S_DELTA With {.DATAPROVIDER = "DP1", .VALUE = "99"})
        Dim lBufferMessages As New BICS_PROV_T_MESSAGE
        Dim lDeltaOut As RRS_NET_S_DELTATable = Nothing
        lRfc.Rsr_Net_Buffer(lDeltaIn, lDeltaOut, lBufferMessages, Nothing)
        Assert.Equal(3, lDeltaOut.Count)
        Assert.Equal(2, lBufferMessages.Count)
        Assert.Equal({"30", "I"}, {lDeltaOut(2).VALUE, lBufferMessages(1).MSGTY})
        Assert.Empty(lDeltaIn)
        Assert.Equal("99", TestBackend.Received("RSR_NET_BUFFER").Element("I_T_DELTA").Elements("item").Single().Element("VALUE").Value)

        ' Closing a statistics step sends the entries with the close flag and empties them.
        Dim lStatistics As New RSSTA_S_EVENTINPUTTable
        lStatistics.Add(New RSSTA_S_EVENTINPUT With {.HANDLE = "H1"})
        lStatistics.Add(New RSSTA_S_EVENTINPUT With {.UNAME = "DEMO"})
        Dim lCloseMessages As BICS_PROV_T_MESSAGE = Nothing
        lRfc.StatisticStepClose(lStatistics, lCloseMessages)
        Assert.Single(lCloseMessages)
        Assert.Equal("Step closed", lCloseMessages(0).MESSAGE)
        Assert.Empty(lStatistics)
        lReceived = TestBackend.Received("RSR_NET_INTERFACE.")
        Assert.Equal("X", lReceived.Element("I_STATISTIC_CLOSE").Value)
        Assert.Equal(2, lReceived.Element("I_T_STATISTIC_INFO").Elements("item").Count())
        ' Rows keep their order: the first item sent is H1.
        Assert.Equal("H1", lReceived.Element("I_T_STATISTIC_INFO").Element("item").Element("HANDLE").Value)

        ' Each call raises one start and then one end, with no nesting. RSR_NET_RESULTSET_GET_S
        ' reports under the same name as RSR_NET_RESULTSET_GET, and StatisticStepClose reports
        ' under Rsr_Net_Interface, the module it calls.
        Assert.Equal({"+Rsr_Net_Resultset_Get", "-Rsr_Net_Resultset_Get", "+Rsr_Net_Resultset_Get", "-Rsr_Net_Resultset_Get",
                      "+Rsr_Net_Resultset_Get_Mass", "-Rsr_Net_Resultset_Get_Mass", "+Rsr_Net_Buffer", "-Rsr_Net_Buffer",
                      "+Rsr_Net_Interface", "-Rsr_Net_Interface"}, mEvents)
    End Sub

End Class
