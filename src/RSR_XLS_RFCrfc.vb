' Passes workbook, result-set, delta-buffer and statistics requests to the SAP backend through one
' generated RFC proxy shared by all instances, pointed at the destination set through
' SAPConnection. Most methods follow one sequence: create any missing tables, signal the RFC
' start, run the generated call inside a lock on the connection's LockObject, signal the end, then
' turn a nonzero return code into an ABAP exception. RSR_NET_INTERFACE also packs the workbook
' bytes into 2886-byte rows. When the ANA_USE_TABLE custom property is "X", it packs the input
' text into 2048-byte UTF-8 rows and rebuilds the output text from returned rows. Because the
' proxy is shared, a destination set on one instance applies to every other.
Imports System.Runtime.InteropServices
Imports com.sap.bi.et.Communication.RSR_XLS_RFC
Imports com.sap.bi.et.common

Friend Class RSR_XLS_RFCrfc
    Implements IRSR_XLS_RFC

    ''' <summary>
    ''' Only the property getter reads this field; the calls lock on
    ''' CommunicationFactory.SAPConnection, not on this connection.
    ''' </summary>
    Private mConnection As BExSAPConnection
    ''' <summary>
    ''' Name of the custom connection property that switches RSR_NET_INTERFACE between table-based
    ''' UTF-8 transfer and plain string transfer.
    ''' </summary>
    Private Const cAnaUseInputTable As String = "ANA_USE_TABLE"
    ''' <summary>
    ''' ABAP-style true flag: compared against the custom property and sent as a flag to the
    ''' backend.
    ''' </summary>
    Private Const cBoolTrue As String = "X"

    '********************************************************************************
    'FUCTION MODULE
    Private Shared mFUGR As New RSR_XLS_RFC.BExGeneratedRSR_XLS_RFC
    ''' <summary>
    ''' Every generated call goes through this shared proxy, except the string path of
    ''' RSR_NET_INTERFACE.
    ''' </summary>
    Private Function pFUGR() As RSR_XLS_RFC.BExGeneratedRSR_XLS_RFC
        Return mFUGR
    End Function
    ''' <summary>
    ''' Setting the connection rewrites the destination of the shared proxy, so it redirects calls
    ''' made through every instance; setting Nothing clears that destination.
    ''' </summary>
    Public Property SAPConnection() As BExSAPConnection Implements IRSR_XLS_RFC.SAPConnection
        Get
            Return mConnection
        End Get
        Set(ByVal Value As BExSAPConnection)
            mConnection = Value
            If (Value Is Nothing) Then
                mFUGR.NCoDestination = Nothing
            Else
                mFUGR.NCoDestination = mConnection.NCoDestination
            End If
        End Set
    End Property

    '********************************************************************************
    'GENERATED CODE
    Friend Sub New()
        Init()
    End Sub

    ''' <summary>
    ''' Locks on the type so that concurrent constructors create at most one shared proxy, and only
    ''' when none exists.
    ''' </summary>
    Friend Shared Sub Init()
        SyncLock GetType(RSR_XLS_RFCrfc)
            If mFUGR Is Nothing Then
                mFUGR = New RSR_XLS_RFC.BExGeneratedRSR_XLS_RFC()
            End If
        End SyncLock
    End Sub
    Public Sub InitPrepare() Implements IRSR_XLS_RFC.InitPrepare
    End Sub
    Public Shared Sub Prepare()
    End Sub

    '********************************************************************************

    '    This function module is a kind of diffrent from other function modules. In this
    '    function the excel workbook will be delivered and on the basis of it all other
    '    other function modules will work. Currently the workbook will be gathered from
    '    the customizing table /BI0/XLSWORKB (but not in the way a function returns a
    '    parameter) and given to the application thru the parameter modell is stored in
    '    the table. This table will be maintained by the ABAP TCODE RSR_WB_STORAGE.
    '
    Public Sub RSR_NET_INTERFACE(ByVal iInput As String, ByRef eOutput As String, ByRef eRaw As Byte(), ByRef etMessage As RSR_XLS_RFC.BICS_PROV_T_MESSAGE, Optional ByVal i_t_statistic_info As RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable = Nothing) Implements IRSR_XLS_RFC.RSR_NET_INTERFACE
        ' bIndex counts 2886-byte workbook rows and nIndex is the position inside the current row;
        ' both start at zero.
        Dim bIndex As Integer
        Dim nIndex As Integer
        Dim cInputLength As Integer
        Dim eOutputLength As Integer
        Dim eLength As Integer
        ' Workbook rows sent to the call and read back afterwards to rebuild eRaw.
        Dim ctBinary As New RSR_XLS_RFC.RSRWBSTORETable
        Dim ctBinaryList As New System.Collections.ArrayList
        Dim tBinary As RSR_XLS_RFC.RSRWBSTORE
        Dim tBinaryZero As RSR_XLS_RFC.RSRWBSTORE
        Dim tRaw As RSR_XLS_RFC.RSR_XLS_RAW
        ' itRaw carries the UTF-8 input rows out, and etRaw receives the output text rows back.
        Dim itRaw As New RSR_XLS_RFC.RSR_XLS_RAWTable
        Dim etRaw As New RSR_XLS_RFC.RSR_XLS_RAWTable
        Dim hInput As String = ""
        Dim eSubRc As Integer
        Dim cOffset As Integer

        If etMessage Is Nothing Then
            etMessage = New RSR_XLS_RFC.BICS_PROV_T_MESSAGE
        End If

        If Not eRaw Is Nothing Then
            If eRaw.Length > 0 Then
                ' After a full row nIndex ends at 2886, and after a partial row it ends at the
                ' count copied, so the test compares the length with the bytes already consumed.
                ' For 6000 bytes, rows 0 and 1 are full and row 2 takes 228 bytes, after which
                ' 6000 > 2*2886+228 fails and the loop stops. Exactly 2886 bytes give one row.
                While eRaw.Length > ((bIndex - 1) * 2886 + nIndex)
                    tBinaryZero = New RSR_XLS_RFC.RSRWBSTORE
                    ' A new array is zero-filled, so the unused tail of the last row stays zero.
                    tBinaryZero.Clustd = New Byte(2885) {}
                    nIndex = 0
                    While nIndex <= 2885
                        If eRaw.Length <= (bIndex * 2886 + nIndex) Then
                            Exit While
                        Else
                            tBinaryZero.Clustd(nIndex) = eRaw((bIndex * 2886) + nIndex)
                        End If
                        nIndex = nIndex + 1
                    End While
                    ctBinary.Add(tBinaryZero)
                    bIndex = bIndex + 1
                End While
            End If
        End If

        Dim eBytes As Byte()

        ' On the table path hInput stays empty and the text travels only as rows plus its byte
        ' length. On the other path the text goes as a string and itRaw stays empty. The same
        ' property picks the matching call inside the lock below.
        If CommunicationFactory.SAPConnection.CustomPropertyGet(cAnaUseInputTable) = cBoolTrue Then
            eBytes = New System.Text.UTF8Encoding().GetBytes(iInput)
            ' Splits the UTF-8 bytes into 2048-byte rows, with the last row zero-padded. For
            ' example, 5000 bytes give three rows, the last holding 904 bytes. cInputLength carries the
            ' real length so the padding can be told apart.
            While eBytes.Length > (eLength * 2048)
                tRaw = New RSR_XLS_RFC.RSR_XLS_RAW
                tRaw.Raw = New Byte(2047) {}
                If eBytes.Length >= ((eLength + 1) * 2048) Then
                    System.Buffer.BlockCopy(eBytes, eLength * 2048, tRaw.Raw, 0, 2048)
                Else
                    System.Buffer.BlockCopy(eBytes, eLength * 2048, tRaw.Raw, 0, eBytes.Length - (eLength * 2048))
                End If
                eLength = eLength + 1
                itRaw.Add(tRaw)
            End While
            cInputLength = eBytes.Length
        Else
            hInput = iInput
        End If

        ' The start event is raised before the lock is taken, so waiting for another call counts
        ' inside the started span.
        CommunicationFactory.RaiseRFCStarted("Rsr_Net_Interface", Nothing)

        ' The generated call is always given a table, never Nothing.
        If i_t_statistic_info Is Nothing Then
            i_t_statistic_info = New RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable
        End If

        If etMessage Is Nothing Then
            etMessage = New RSR_XLS_RFC.BICS_PROV_T_MESSAGE
        End If

        ' The lock serialises every call on the shared connection across threads.
        SyncLock CommunicationFactory.SAPConnection.LockObject
            If CommunicationFactory.SAPConnection.CustomPropertyGet(cAnaUseInputTable) = cBoolTrue Then
                Try
                    pFUGR().Rsr_Net_Interface(hInput, cInputLength, "", eOutput, eOutputLength, eSubRc, etMessage, ctBinary, etRaw, itRaw, i_t_statistic_info)
                Catch ex As Exception
                    BExRfcErrorHandling.ThrowBExRfcException(ex)
                End Try
            Else
                ' A new second proxy is built on each call and bound to the shared destination.
                ' Its signature has no length or row tables, so eOutputLength stays 0 and eOutput
                ' comes back directly as a string.
                Dim tFUGR As New RSR_XLS_RFC.BExGeneratedRSR_XLS_RFC_2()
                tFUGR.NCoDestination = mFUGR.NCoDestination
                Try
                    tFUGR.Rsr_Net_Interface(hInput, "", eOutput, eSubRc, etMessage, ctBinary, i_t_statistic_info)
                Catch ex2 As Exception
                    BExRfcErrorHandling.ThrowBExRfcException(ex2)
                End Try
            End If
        End SyncLock

        ' Only the reference was passed, so this empties the caller's statistics table too once it
        ' has been sent.
        If Not (i_t_statistic_info Is Nothing) Then
            i_t_statistic_info.Clear()
        End If


        CommunicationFactory.RaiseRFCEnded("Rsr_Net_Interface", Nothing)

        ' The return code is checked only after the end event and the statistics cleanup have run.
        If Not eSubRc = 0 Then
            BExRfcErrorHandling.ThrowRfcAbapException("X_MESSAGE")
        End If

        ' The workbook is rebuilt only when the caller passed none. Its length is always 2886
        ' times the row count, padding included, and no rows give an empty array.
        If eRaw Is Nothing OrElse eRaw.Length < 1 Then
            eRaw = New Byte(2886 * ctBinary.Count - 1) {}
            For Each tBinary In ctBinary
                System.Buffer.BlockCopy(tBinary.Clustd, 0, eRaw, cOffset, 2886)
                cOffset = cOffset + tBinary.Clustd.Length
            Next
        End If

        ' eOutputLength is the byte length of the returned text in etRaw. Every row but the last
        ' contributes 2048 bytes, and the last contributes the remainder. For example, 5000 bytes
        ' take three rows, with 904 bytes from the last. etRaw must hold exactly ceil(eOutputLength /
        ' 2048) rows.
        If eOutputLength > 0 Then
            Dim eBuffer(eOutputLength - 1) As Byte
            Dim i As Integer = 1
            For Each tRaw In etRaw
                If i < etRaw.Count Then
                    System.Buffer.BlockCopy(tRaw.Raw, 0, eBuffer, (i - 1) * 2048, 2048)
                Else
                    System.Buffer.BlockCopy(tRaw.Raw, 0, eBuffer, (i - 1) * 2048, eOutputLength - (i - 1) * 2048)
                End If
                i += 1
            Next
            Dim textByte As New System.Text.UTF8Encoding
            ' The output is decoded as UTF-8 from the exact byte count, so zero padding in the
            ' last row never reaches the string.
            eOutput = New String(textByte.GetChars(eBuffer))
        End If
        ' Runs on both paths, so a leading byte order mark never reaches the caller.
        eOutput = BExFileServices.StripBOM(eOutput)

    End Sub

    ''' <summary>
    ''' Sends the caller's deltas and returns the backend's deltas in a new etDelta. Unlike the
    ''' other calls, it has no return code to check.
    ''' </summary>
    Public Sub Rsr_Net_Buffer(ByVal itDelta As RRS_NET_S_DELTATable, ByRef etDelta As RRS_NET_S_DELTATable, ByVal etMessage As RSR_XLS_RFC.BICS_PROV_T_MESSAGE, ByVal itStatisticInfo As RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable) Implements IRSR_XLS_RFC.Rsr_Net_Buffer
        CommunicationFactory.RaiseRFCStarted("Rsr_Net_Buffer", Nothing)

        If itDelta Is Nothing Then
            itDelta = New RRS_NET_S_DELTATable
        End If
        ' etDelta is always replaced, never appended to.
        etDelta = New RRS_NET_S_DELTATable

        If etMessage Is Nothing Then
            etMessage = New RSR_XLS_RFC.BICS_PROV_T_MESSAGE
        End If
        If itStatisticInfo Is Nothing Then
            itStatisticInfo = New RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable
        End If

        SyncLock CommunicationFactory.SAPConnection.LockObject
            Try
                pFUGR().Rsr_Net_Buffer(etDelta, etMessage, itDelta, itStatisticInfo)
            Catch ex As Exception
                BExRfcErrorHandling.ThrowBExRfcException(ex)
            End Try
        End SyncLock
        If Not (itStatisticInfo Is Nothing) Then
            itStatisticInfo.Clear()
        End If
        ' This empties the caller's delta table after the send, so the same deltas are not sent
        ' again through that table.
        If Not (itDelta Is Nothing) Then
            itDelta.Clear()
        End If


        CommunicationFactory.RaiseRFCEnded("Rsr_Net_Buffer", Nothing)


    End Sub

    ''' <summary>
    ''' Fetches one data provider's result set as grid, range, symbol and text tables. Every output
    ''' table is replaced before the call.
    ''' </summary>
    Public Sub RSR_NET_RESULTSET_GET(ByVal iApplicationName As String, ByVal iDataProviderName As String, ByRef eMaxX As Integer, ByRef eMaxY As Integer, ByRef eEditable As Integer, ByRef etGrid As RSR_XLS_RFC.RRX_XLS_GRIDTable, ByRef etRanges As RSR_XLS_RFC.RRX_RANGESTable, ByRef etSymbols As RSR_XLS_RFC.RSR_XLS_SYMBOLSTable, ByRef etText As RSR_XLS_RFC.RRX_TEXTTable, ByRef etTextSymbols As RSR_XLS_RFC.RRX_TXT_SYMBOLSTable, ByRef etMessage As RSR_XLS_RFC.BICS_PROV_T_MESSAGE, Optional ByVal i_t_statistic_info As RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable = Nothing) Implements IRSR_XLS_RFC.RSR_NET_RESULTSET_GET
        Dim eSubRc As Integer
        ' A fresh, empty statistics table is sent to the call and dropped afterwards.
        Dim ctStatisticInfo As New RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable
        ' Create a new table.
        etGrid = New RSR_XLS_RFC.RRX_XLS_GRIDTable
        etRanges = New RSR_XLS_RFC.RRX_RANGESTable
        ' Create a new table.
        etSymbols = New RSR_XLS_RFC.RSR_XLS_SYMBOLSTable
        etText = New RSR_XLS_RFC.RRX_TEXTTable
        etTextSymbols = New RSR_XLS_RFC.RRX_TXT_SYMBOLSTable

        If etMessage Is Nothing Then
            etMessage = New RSR_XLS_RFC.BICS_PROV_T_MESSAGE
        End If

        CommunicationFactory.RaiseRFCStarted("Rsr_Net_Resultset_Get", Nothing)
        SyncLock CommunicationFactory.SAPConnection.LockObject
            Try
                ' The generated method takes eEditable before eMaxX and eMaxY, unlike this
                ' method's signature, so arguments must be matched by name when either side
                ' changes.
                pFUGR().Rsr_Net_Resultset_Get(iApplicationName, iDataProviderName, eEditable, eMaxX, eMaxY, eSubRc, etGrid, etMessage, etRanges, etSymbols, etText, etTextSymbols, ctStatisticInfo)
            Catch ex As Exception
                BExRfcErrorHandling.ThrowBExRfcException(ex)
            End Try
        End SyncLock
        ctStatisticInfo = Nothing
        CommunicationFactory.RaiseRFCEnded("Rsr_Net_Resultset_Get", Nothing)

        If Not eSubRc = 0 Then
            BExRfcErrorHandling.ThrowRfcAbapException("X_MESSAGE")
        End If
    End Sub

    Public Sub RSR_NET_RESULTSET_GET_S(ByVal iApplicationName As String, ByVal iDataProviderName As String, ByVal iWithBuffer As Boolean, ByRef eMaxX As Integer, ByRef eMaxY As Integer, ByRef eEditable As Integer, ByRef etGridCha As RSR_XLS_RFC.RSR_NET_GRID_CHA_STable, ByRef etGridChavl As RSR_XLS_RFC.RSR_NET_GRID_CHAVL_STable, ByRef etGridData As RSR_XLS_RFC.RSR_NET_GRID_DATA_STable, ByRef etGridError As RSR_XLS_RFC.RSR_NET_GRID_ERROR_STable, ByRef etGridFormat As RSR_XLS_RFC.RSR_NET_GRID_FORMAT_STable, ByRef etRanges As RSR_XLS_RFC.RRX_RANGESTable, ByRef etSymbols As RSR_XLS_RFC.RSR_XLS_SYMBOLSTable, ByRef etText As RSR_XLS_RFC.RRX_TEXTTable, ByRef etTextSymbols As RSR_XLS_RFC.RRX_TXT_SYMBOLSTable, ByRef etDelta As RSR_XLS_RFC.RRS_NET_S_DELTATable, ByRef etMessage As RSR_XLS_RFC.BICS_PROV_T_MESSAGE, ByVal i_t_statistic_info As RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable) Implements IRSR_XLS_RFC.RSR_NET_RESULTSET_GET_S

        Dim eSubRc As Integer
        Dim ctStatisticInfo As New RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable
        ' The flag is sent as "X" for true and a single space for false.
        Dim buf As String = If(iWithBuffer, cBoolTrue, " ")

        etGridCha = New RSR_XLS_RFC.RSR_NET_GRID_CHA_STable
        etGridChavl = New RSR_XLS_RFC.RSR_NET_GRID_CHAVL_STable
        etGridData = New RSR_XLS_RFC.RSR_NET_GRID_DATA_STable
        etGridFormat = New RSR_XLS_RFC.RSR_NET_GRID_FORMAT_STable
        etGridError = New RSR_XLS_RFC.RSR_NET_GRID_ERROR_STable
        etRanges = New RSR_XLS_RFC.RRX_RANGESTable
        etSymbols = New RSR_XLS_RFC.RSR_XLS_SYMBOLSTable
        etText = New RSR_XLS_RFC.RRX_TEXTTable
        etTextSymbols = New RSR_XLS_RFC.RRX_TXT_SYMBOLSTable

        ' A delta table supplied by the caller is passed on as it is, while the grid and text
        ' tables above are always replaced.
        If etDelta Is Nothing Then
            etDelta = New RSR_XLS_RFC.RRS_NET_S_DELTATable
        End If

        If etMessage Is Nothing Then
            etMessage = New RSR_XLS_RFC.BICS_PROV_T_MESSAGE
        End If

        ' This reports under the same event name as RSR_NET_RESULTSET_GET.
        CommunicationFactory.RaiseRFCStarted("Rsr_Net_Resultset_Get", Nothing)
        SyncLock CommunicationFactory.SAPConnection.LockObject
            Try
                pFUGR().Rsr_Net_Resultset_Get_S(iApplicationName, iDataProviderName, buf, eEditable, eMaxX, eMaxY, eSubRc, etDelta, etGridCha, etGridChavl, etGridData, etGridError, etGridFormat, etMessage, etRanges, etSymbols, etText, etTextSymbols, ctStatisticInfo)
            Catch ex As Exception
                BExRfcErrorHandling.ThrowBExRfcException(ex)
            End Try
        End SyncLock
        ctStatisticInfo = Nothing
        CommunicationFactory.RaiseRFCEnded("Rsr_Net_Resultset_Get", Nothing)

        If Not eSubRc = 0 Then
            BExRfcErrorHandling.ThrowRfcAbapException("X_MESSAGE")
        End If

    End Sub

    ''' <summary>
    ''' Fetches result sets for several data providers of one application in a single call, with
    ''' every grid table keyed per provider.
    ''' </summary>
    Public Sub RSR_NET_RESULTSET_GET_MASS(ByVal iApplicationName As String, ByRef ctDataProviders As RSR_XLS_RFC.RSR_NET_S_DPTable, ByRef etGridData As RSR_XLS_RFC.RSR_NET_GRID_DATA_MASSTable, ByRef etGridCha As RSR_XLS_RFC.RSR_NET_GRID_CHA_MASSTable, ByRef etGridChavl As RSR_XLS_RFC.RSR_NET_GRID_CHAVL_MASSTable, ByRef etGridFormat As RSR_XLS_RFC.RSR_NET_GRID_FORMAT_MASSTable, ByRef etGridError As RSR_XLS_RFC.RSR_NET_GRID_ERROR_MASSTable, ByRef etRanges As RSR_XLS_RFC.RRX_RANGES_MASSTable, ByRef etSymbols As RSR_XLS_RFC.RSR_XLS_SYMBOLS_MASSTable, ByRef etText As RSR_XLS_RFC.RRX_TEXT_MASSTable, ByRef etTextSymbols As RSR_XLS_RFC.RRX_TXT_SYMBOLS_MASSTable, ByRef etDelta As RSR_XLS_RFC.RRS_NET_S_DELTATable, ByRef etMessage As RSR_XLS_RFC.BICS_PROV_T_MESSAGE, ByVal itStatisticInfo As RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable) Implements IRSR_XLS_RFC.RSR_NET_RESULTSET_GET_MASS
        Dim eSubRc As Integer
        Dim ctStatisticInfo As New RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable

        ' The provider table is passed by reference into the generated call, so the caller sees
        ' whatever that call leaves in it.
        If ctDataProviders Is Nothing Then
            ctDataProviders = New RSR_XLS_RFC.RSR_NET_S_DPTable
        End If

        etGridData = New RSR_XLS_RFC.RSR_NET_GRID_DATA_MASSTable
        etGridCha = New RSR_XLS_RFC.RSR_NET_GRID_CHA_MASSTable
        etGridChavl = New RSR_XLS_RFC.RSR_NET_GRID_CHAVL_MASSTable
        etGridFormat = New RSR_XLS_RFC.RSR_NET_GRID_FORMAT_MASSTable
        etGridError = New RSR_XLS_RFC.RSR_NET_GRID_ERROR_MASSTable
        etRanges = New RSR_XLS_RFC.RRX_RANGES_MASSTable
        etSymbols = New RSR_XLS_RFC.RSR_XLS_SYMBOLS_MASSTable
        etText = New RSR_XLS_RFC.RRX_TEXT_MASSTable
        etTextSymbols = New RSR_XLS_RFC.RRX_TXT_SYMBOLS_MASSTable

        If etDelta Is Nothing Then
            etDelta = New RSR_XLS_RFC.RRS_NET_S_DELTATable
        End If

        If etMessage Is Nothing Then
            etMessage = New RSR_XLS_RFC.BICS_PROV_T_MESSAGE
        End If

        CommunicationFactory.RaiseRFCStarted("Rsr_Net_Resultset_Get_Mass", Nothing)
        SyncLock CommunicationFactory.SAPConnection.LockObject
            Try
                pFUGR().Rsr_Net_Resultset_Get_Mass(iApplicationName, eSubRc, ctDataProviders, etDelta, etGridCha, etGridChavl, etGridData, etGridError, etGridFormat, etMessage, etRanges, etSymbols, etText, etTextSymbols, ctStatisticInfo)
            Catch ex As Exception
                BExRfcErrorHandling.ThrowBExRfcException(ex)
            End Try
        End SyncLock
        ctStatisticInfo = Nothing
        CommunicationFactory.RaiseRFCEnded("Rsr_Net_Resultset_Get_Mass", Nothing)

        If Not eSubRc = 0 Then
            BExRfcErrorHandling.ThrowRfcAbapException("X_MESSAGE")
        End If


    End Sub

    ''' <summary>
    ''' Sends only the collected statistics, through the same RSR_NET_INTERFACE module with empty
    ''' input, "X" as the third argument and no workbook or row tables.
    ''' </summary>
    Public Sub StatisticStepClose(Optional ByVal itStatistikInformation As RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable = Nothing, Optional ByRef etMessage As RSR_XLS_RFC.BICS_PROV_T_MESSAGE = Nothing) Implements IRSR_XLS_RFC.StatisticStepClose
        Dim eOutputLength As Integer
        Dim cInputLength As Integer
        Dim eSubRc As Integer

        If itStatistikInformation Is Nothing Then
            itStatistikInformation = New RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable
        End If


        If etMessage Is Nothing Then
            etMessage = New RSR_XLS_RFC.BICS_PROV_T_MESSAGE
        End If

        ' With no connection, nothing is sent and the statistics table is left as it is.
        If CommunicationFactory.Connected Then
            CommunicationFactory.RaiseRFCStarted("Rsr_Net_Interface", Nothing)

            SyncLock CommunicationFactory.SAPConnection.LockObject
                Try
                    pFUGR().Rsr_Net_Interface("", cInputLength, "X", "", eOutputLength, eSubRc, etMessage, Nothing, Nothing, Nothing, itStatistikInformation)
                Catch ex As Exception
                    BExRfcErrorHandling.ThrowBExRfcException(ex)
                End Try
            End SyncLock
            CommunicationFactory.RaiseRFCEnded("Rsr_Net_Interface", Nothing)

            If Not eSubRc = 0 Then
                BExRfcErrorHandling.ThrowRfcAbapException("X_MESSAGE")
            End If
            ' The caller's statistics table is emptied only after the return code check.
            If Not (itStatistikInformation Is Nothing) Then
                itStatistikInformation.Clear()
            End If
        End If
    End Sub

End Class
