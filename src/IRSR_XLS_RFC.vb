' Declares a connection-bound contract for exchanging result data. It covers a generic string-in,
' string-and-bytes-out call and three result-set fetches: single, split-grid and multi-provider.
' It also has a delta buffer exchange and a step that closes statistics. The result-set calls
' return the eMaxX and eMaxY sizes plus separate tables for grid content, ranges, symbols and
' texts, and they report messages in a BICS_PROV_T_MESSAGE table. Statistic-info tables are
' Optional on some calls and required on others.
Imports com.sap.bi.et.Common
Public Interface IRSR_XLS_RFC
	Property SAPConnection() As BExSAPConnection
       Sub InitPrepare()
	''' <summary>
	''' iInput is ByVal, while eOutput, eRaw and etMessage are ByRef, so one call can return text,
	''' raw bytes and messages together. An omitted statistics table arrives as Nothing.
	''' </summary>
	Sub RSR_NET_INTERFACE(ByVal iInput As String,ByRef eOutput As String,ByRef eRaw As Byte(),ByRef etMessage As RSR_XLS_RFC.BICS_PROV_T_MESSAGE, Optional ByVal i_t_statistic_info As RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable = Nothing)
	''' <summary>
	''' Returns a single etGrid table, whereas RSR_NET_RESULTSET_GET_S splits the grid into GridCha,
	''' GridChavl, GridData, GridError and GridFormat tables.
	''' </summary>
	Sub RSR_NET_RESULTSET_GET(ByVal iApplicationName As String,ByVal iDataProviderName As String,ByRef eMaxX As Integer,ByRef eMaxY As Integer,ByRef eEditable As Integer,ByRef etGrid As RSR_XLS_RFC.RRX_XLS_GRIDTable,ByRef etRanged As RSR_XLS_RFC.RRX_RANGESTable,ByRef etSymbols As RSR_XLS_RFC.RSR_XLS_SYMBOLSTable,ByRef etText As RSR_XLS_RFC.RRX_TEXTTable,ByRef etTextSymbols As RSR_XLS_RFC.RRX_TXT_SYMBOLSTable,ByRef etMessage As RSR_XLS_RFC.BICS_PROV_T_MESSAGE, Optional ByVal i_t_statistic_info As RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable = Nothing)
	''' <summary>
	''' Compared with RSR_NET_RESULTSET_GET, this adds iWithBuffer and an etDelta table, and its
	''' statistics parameter is required rather than Optional.
	''' </summary>
	Sub RSR_NET_RESULTSET_GET_S(ByVal iApplicationName As String,ByVal iDataProviderName As String,ByVal iWithBuffer As Boolean,ByRef eMaxX As Integer,ByRef eMaxY As Integer,ByRef eEditable As Integer,ByRef etGridCha As RSR_XLS_RFC.RSR_NET_GRID_CHA_STable,ByRef etGridChavl As RSR_XLS_RFC.RSR_NET_GRID_CHAVL_STable,ByRef etGridData As RSR_XLS_RFC.RSR_NET_GRID_DATA_STable,ByRef etGridError As RSR_XLS_RFC.RSR_NET_GRID_ERROR_STable,ByRef etGridFormat As RSR_XLS_RFC.RSR_NET_GRID_FORMAT_STable,ByRef etRanges As RSR_XLS_RFC.RRX_RANGESTable,ByRef etSymbols As RSR_XLS_RFC.RSR_XLS_SYMBOLSTable,ByRef etText As RSR_XLS_RFC.RRX_TEXTTable,ByRef etTextSymbols As RSR_XLS_RFC.RRX_TXT_SYMBOLSTable,ByRef etDelta As RSR_XLS_RFC.RRS_NET_S_DELTATable,ByRef etMessage As RSR_XLS_RFC.BICS_PROV_T_MESSAGE, ByVal i_t_statistic_info As RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable)
       ''' <summary>
       ''' ctDataProviders is ByRef, so the provider table passed in may be replaced on return. The
       ''' output tables are _MASS variants of those in RSR_NET_RESULTSET_GET_S, while etDelta and
       ''' etMessage keep the same types.
       ''' </summary>
       Sub RSR_NET_RESULTSET_GET_MASS(ByVal iApplicationName As String,ByRef ctDataProviders As RSR_XLS_RFC.RSR_NET_S_DPTable,ByRef etGridData As RSR_XLS_RFC.RSR_NET_GRID_DATA_MASSTable,ByRef etGridCha As RSR_XLS_RFC.RSR_NET_GRID_CHA_MASSTable,ByRef etGridChavl As RSR_XLS_RFC.RSR_NET_GRID_CHAVL_MASSTable,ByRef etGridFormat As RSR_XLS_RFC.RSR_NET_GRID_FORMAT_MASSTable,ByRef etGridError As RSR_XLS_RFC.RSR_NET_GRID_ERROR_MASSTable,ByRef etRanges As RSR_XLS_RFC.RRX_RANGES_MASSTable,ByRef etSymbols As RSR_XLS_RFC.RSR_XLS_SYMBOLS_MASSTable,ByRef etText As RSR_XLS_RFC.RRX_TEXT_MASSTable,ByRef etTextSymbols As RSR_XLS_RFC.RRX_TXT_SYMBOLS_MASSTable,ByRef etDelta As RSR_XLS_RFC.RRS_NET_S_DELTATable,ByRef etMessage As RSR_XLS_RFC.BICS_PROV_T_MESSAGE,ByVal itStatisticInfo As RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable)
       ''' <summary>
       ''' Takes a delta table in and returns one out, both of type RRS_NET_S_DELTATable. etMessage
       ''' is ByVal here, unlike the message parameters elsewhere, so an implementation cannot
       ''' replace the caller's variable.
       ''' </summary>
       Sub Rsr_Net_Buffer(ByVal itDelta As RSR_XLS_RFC.RRS_NET_S_DELTATable,ByRef etDelta As RSR_XLS_RFC.RRS_NET_S_DELTATable,ByVal etMessage As RSR_XLS_RFC.BICS_PROV_T_MESSAGE, ByVal itStatisticInfo As RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable)
       ''' <summary>
       ''' Both parameters are Optional and default to Nothing, so this can be called with no
       ''' arguments at all.
       ''' </summary>
       Sub StatisticStepClose(Optional ByVal itStatisticInformation As RSR_XLS_RFC.RSSTA_S_EVENTINPUTTable = Nothing, Optional ByRef etMessage As RSR_XLS_RFC.BICS_PROV_T_MESSAGE = Nothing)
End Interface
