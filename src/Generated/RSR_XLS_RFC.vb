Imports SAP.Middleware.Connector

Namespace RSR_XLS_RFC

    ''' <summary>Proxy of function group RSR_XLS_RFC (command interface and result sets, table transport).</summary>
    Public Class BExGeneratedRSR_XLS_RFC
        Inherits BExGeneratedFunctionGroup

        ''' <summary>
        ''' Calls the remote function RSR_NET_INTERFACE in one round trip. Scalar inputs and tables
        ''' are placed on lFunction before Invoke. After Invoke, the scalar results are copied into
        ''' the ByRef arguments and each table is fetched again, so the caller sees the reply's
        ''' rows. The request string goes in I_INPUT and its length separately in I_INPUT_LENGTH.
        ''' Neither value is derived from the other here, so a caller that changes one keeps the
        ''' other in step itself.
        ''' </summary>
        Public Sub Rsr_Net_Interface(ByVal I_INPUT As String, ByVal I_INPUT_LENGTH As Integer, ByVal I_STATISTIC_CLOSE As String, ByRef E_OUTPUT As String, ByRef E_OUTPUT_LENGTH As Integer, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef C_T_BINARY As RSRWBSTORETable, ByRef E_T_RAW As RSR_XLS_RAWTable, ByRef I_T_RAW As RSR_XLS_RAWTable, ByRef I_T_STATISTIC_INFO As RSSTA_S_EVENTINPUTTable)
            ' lFunction carries every parameter of this one call, so all Set calls happen on it
            ' before Invoke and all reads after it.
            Dim lFunction As RfcFunction = CreateFunction("RSR_NET_INTERFACE")
            SetValue(lFunction, "I_INPUT", I_INPUT)
            SetValue(lFunction, "I_INPUT_LENGTH", I_INPUT_LENGTH)
            SetValue(lFunction, "I_STATISTIC_CLOSE", I_STATISTIC_CLOSE)
            ' Tables go out before Invoke, including E_T_RAW even though its name marks it as
            ' output, so any rows already in that argument are sent with the request. E_T_MESSAGE
            ' is not sent here; it is only filled from the reply.
            SetTable(lFunction, "C_T_BINARY", C_T_BINARY)
            SetTable(lFunction, "E_T_RAW", E_T_RAW)
            SetTable(lFunction, "I_T_RAW", I_T_RAW)
            SetTable(lFunction, "I_T_STATISTIC_INFO", I_T_STATISTIC_INFO)
            ' Invoke is the single remote step. Every ByRef output below is assigned only after it
            ' returns, so if it throws, each output argument keeps the value the caller passed in.
            Invoke(lFunction)
            ' GetString and GetInt are SAP .NET Connector accessors that read the named export
            ' parameter. E_OUTPUT_LENGTH arrives separately from E_OUTPUT and is not compared with
            ' it here.
            E_OUTPUT = lFunction.GetString("E_OUTPUT")
            E_OUTPUT_LENGTH = lFunction.GetInt("E_OUTPUT_LENGTH")
            ' E_SUBRC is copied through as a plain Integer. Nothing in this method inspects it or
            ' raises on a nonzero value, so the caller judges the outcome from it and E_T_MESSAGE.
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            ' Each table that was sent, input-named ones included, is read back in the same order
            ' it was set, so C_T_BINARY, I_T_RAW and I_T_STATISTIC_INFO show the reply's contents.
            GetTable(lFunction, "C_T_BINARY", C_T_BINARY)
            GetTable(lFunction, "E_T_RAW", E_T_RAW)
            GetTable(lFunction, "I_T_RAW", I_T_RAW)
            GetTable(lFunction, "I_T_STATISTIC_INFO", I_T_STATISTIC_INFO)
        End Sub

        ''' <summary>
        ''' Calls RSR_NET_BUFFER with tables only: no scalar goes in or comes out, and there is no
        ''' E_SUBRC, so the outcome shows only through the rows read back or an exception from
        ''' Invoke. Unlike Rsr_Net_Interface, E_T_MESSAGE is sent before the call as well as read
        ''' after it.
        ''' </summary>
        Public Sub Rsr_Net_Buffer(ByRef E_T_DELTA As RRS_NET_S_DELTATable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef I_T_DELTA As RRS_NET_S_DELTATable, ByRef I_T_STATISTIC_INFO As RSSTA_S_EVENTINPUTTable)
            Dim lFunction As RfcFunction = CreateFunction("RSR_NET_BUFFER")
            SetTable(lFunction, "E_T_DELTA", E_T_DELTA)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            ' I_T_DELTA and E_T_DELTA share the type RRS_NET_S_DELTATable, so rows read from one
            ' can be handed to the other without conversion.
            SetTable(lFunction, "I_T_DELTA", I_T_DELTA)
            SetTable(lFunction, "I_T_STATISTIC_INFO", I_T_STATISTIC_INFO)
            Invoke(lFunction)
            GetTable(lFunction, "E_T_DELTA", E_T_DELTA)
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "I_T_DELTA", I_T_DELTA)
            GetTable(lFunction, "I_T_STATISTIC_INFO", I_T_STATISTIC_INFO)
        End Sub

        ''' <summary>
        ''' Calls RSR_NET_RESULTSET_GET for the data provider named by I_APPLICATION_NAME and
        ''' I_DATA_PROVIDER_NAME. It returns cells as a flat list in E_T_GRID plus tables for
        ''' ranges, symbols and texts. E_MAX_X and E_MAX_Y come back as Integers, while grid rows
        ''' carry ROW and COL as strings. A caller comparing a cell "7" with E_MAX_Y = 10 must parse
        ''' the string first.
        ''' </summary>
        Public Sub Rsr_Net_Resultset_Get(ByVal I_APPLICATION_NAME As String, ByVal I_DATA_PROVIDER_NAME As String, ByRef E_EDITABLE As Integer, ByRef E_MAX_X As Integer, ByRef E_MAX_Y As Integer, ByRef E_SUBRC As Integer, ByRef E_T_GRID As RRX_XLS_GRIDTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_RANGES As RRX_RANGESTable, ByRef E_T_SYMBOLS As RSR_XLS_SYMBOLSTable, ByRef E_T_TEXT As RRX_TEXTTable, ByRef E_T_TEXT_SYMBOLS As RRX_TXT_SYMBOLSTable, ByRef I_T_STATISTIC_INFO As RSSTA_S_EVENTINPUTTable)
            Dim lFunction As RfcFunction = CreateFunction("RSR_NET_RESULTSET_GET")
            SetValue(lFunction, "I_APPLICATION_NAME", I_APPLICATION_NAME)
            SetValue(lFunction, "I_DATA_PROVIDER_NAME", I_DATA_PROVIDER_NAME)
            ' All six output tables are also sent before Invoke, so rows already present in the
            ' caller's tables travel with the request.
            SetTable(lFunction, "E_T_GRID", E_T_GRID)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            SetTable(lFunction, "E_T_RANGES", E_T_RANGES)
            SetTable(lFunction, "E_T_SYMBOLS", E_T_SYMBOLS)
            SetTable(lFunction, "E_T_TEXT", E_T_TEXT)
            SetTable(lFunction, "E_T_TEXT_SYMBOLS", E_T_TEXT_SYMBOLS)
            SetTable(lFunction, "I_T_STATISTIC_INFO", I_T_STATISTIC_INFO)
            Invoke(lFunction)
            ' E_EDITABLE is an Integer here, whereas the mass call returns a per-provider EDITABLE
            ' field typed String in RSR_NET_S_DP.
            E_EDITABLE = lFunction.GetInt("E_EDITABLE")
            E_MAX_X = lFunction.GetInt("E_MAX_X")
            E_MAX_Y = lFunction.GetInt("E_MAX_Y")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_GRID", E_T_GRID)
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "E_T_RANGES", E_T_RANGES)
            GetTable(lFunction, "E_T_SYMBOLS", E_T_SYMBOLS)
            GetTable(lFunction, "E_T_TEXT", E_T_TEXT)
            GetTable(lFunction, "E_T_TEXT_SYMBOLS", E_T_TEXT_SYMBOLS)
            GetTable(lFunction, "I_T_STATISTIC_INFO", I_T_STATISTIC_INFO)
        End Sub

        ''' <summary>
        ''' Variant of Rsr_Net_Resultset_Get that spreads cells over five tables: E_T_GRID_CHA,
        ''' E_T_GRID_CHAVL, E_T_GRID_DATA, E_T_GRID_ERROR and E_T_GRID_FORMAT. Each is keyed by ROW
        ''' and COL strings, so one position can appear in several of them, and rebuilding a cell
        ''' means joining them on that pair. It also returns E_T_DELTA, the same table type
        ''' Rsr_Net_Buffer takes.
        ''' </summary>
        Public Sub Rsr_Net_Resultset_Get_S(ByVal I_APPLICATION_NAME As String, ByVal I_DATA_PROVIDER_NAME As String, ByVal I_WITH_BUFFER As String, ByRef E_EDITABLE As Integer, ByRef E_MAX_X As Integer, ByRef E_MAX_Y As Integer, ByRef E_SUBRC As Integer, ByRef E_T_DELTA As RRS_NET_S_DELTATable, ByRef E_T_GRID_CHA As RSR_NET_GRID_CHA_STable, ByRef E_T_GRID_CHAVL As RSR_NET_GRID_CHAVL_STable, ByRef E_T_GRID_DATA As RSR_NET_GRID_DATA_STable, ByRef E_T_GRID_ERROR As RSR_NET_GRID_ERROR_STable, ByRef E_T_GRID_FORMAT As RSR_NET_GRID_FORMAT_STable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_RANGES As RRX_RANGESTable, ByRef E_T_SYMBOLS As RSR_XLS_SYMBOLSTable, ByRef E_T_TEXT As RRX_TEXTTable, ByRef E_T_TEXT_SYMBOLS As RRX_TXT_SYMBOLSTable, ByRef I_T_STATISTIC_INFO As RSSTA_S_EVENTINPUTTable)
            Dim lFunction As RfcFunction = CreateFunction("RSR_NET_RESULTSET_GET_S")
            SetValue(lFunction, "I_APPLICATION_NAME", I_APPLICATION_NAME)
            SetValue(lFunction, "I_DATA_PROVIDER_NAME", I_DATA_PROVIDER_NAME)
            ' I_WITH_BUFFER is a String passed through unchanged; its accepted values are decided
            ' remotely. The mass call carries a WITH_BUFFER field per provider instead.
            SetValue(lFunction, "I_WITH_BUFFER", I_WITH_BUFFER)
            SetTable(lFunction, "E_T_DELTA", E_T_DELTA)
            SetTable(lFunction, "E_T_GRID_CHA", E_T_GRID_CHA)
            SetTable(lFunction, "E_T_GRID_CHAVL", E_T_GRID_CHAVL)
            SetTable(lFunction, "E_T_GRID_DATA", E_T_GRID_DATA)
            SetTable(lFunction, "E_T_GRID_ERROR", E_T_GRID_ERROR)
            SetTable(lFunction, "E_T_GRID_FORMAT", E_T_GRID_FORMAT)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            SetTable(lFunction, "E_T_RANGES", E_T_RANGES)
            SetTable(lFunction, "E_T_SYMBOLS", E_T_SYMBOLS)
            SetTable(lFunction, "E_T_TEXT", E_T_TEXT)
            SetTable(lFunction, "E_T_TEXT_SYMBOLS", E_T_TEXT_SYMBOLS)
            SetTable(lFunction, "I_T_STATISTIC_INFO", I_T_STATISTIC_INFO)
            Invoke(lFunction)
            ' Same scalar outputs as Rsr_Net_Resultset_Get, each assigned only after Invoke
            ' returns.
            E_EDITABLE = lFunction.GetInt("E_EDITABLE")
            E_MAX_X = lFunction.GetInt("E_MAX_X")
            E_MAX_Y = lFunction.GetInt("E_MAX_Y")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            ' E_T_DELTA rows include DATAPROVIDER. Because the type matches, they can be passed as
            ' I_T_DELTA to Rsr_Net_Buffer unchanged.
            GetTable(lFunction, "E_T_DELTA", E_T_DELTA)
            GetTable(lFunction, "E_T_GRID_CHA", E_T_GRID_CHA)
            GetTable(lFunction, "E_T_GRID_CHAVL", E_T_GRID_CHAVL)
            GetTable(lFunction, "E_T_GRID_DATA", E_T_GRID_DATA)
            GetTable(lFunction, "E_T_GRID_ERROR", E_T_GRID_ERROR)
            GetTable(lFunction, "E_T_GRID_FORMAT", E_T_GRID_FORMAT)
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "E_T_RANGES", E_T_RANGES)
            GetTable(lFunction, "E_T_SYMBOLS", E_T_SYMBOLS)
            GetTable(lFunction, "E_T_TEXT", E_T_TEXT)
            GetTable(lFunction, "E_T_TEXT_SYMBOLS", E_T_TEXT_SYMBOLS)
            GetTable(lFunction, "I_T_STATISTIC_INFO", I_T_STATISTIC_INFO)
        End Sub

        ''' <summary>
        ''' Calls RSR_NET_RESULTSET_GET_MASS to cover many data providers in one round trip, listed
        ''' in C_T_DATA_PROVIDERS. Every returned row type is a _MASS type that puts a DATAPROVIDER
        ''' column before the fields of its single-provider counterpart. A caller separates one
        ''' provider's cells by filtering each table on that column. Only E_SUBRC comes back as a
        ''' scalar.
        ''' </summary>
        Public Sub Rsr_Net_Resultset_Get_Mass(ByVal I_APPLICATION_NAME As String, ByRef E_SUBRC As Integer, ByRef C_T_DATA_PROVIDERS As RSR_NET_S_DPTable, ByRef E_T_DELTA As RRS_NET_S_DELTATable, ByRef E_T_GRID_CHA As RSR_NET_GRID_CHA_MASSTable, ByRef E_T_GRID_CHAVL As RSR_NET_GRID_CHAVL_MASSTable, ByRef E_T_GRID_DATA As RSR_NET_GRID_DATA_MASSTable, ByRef E_T_GRID_ERROR As RSR_NET_GRID_ERROR_MASSTable, ByRef E_T_GRID_FORMAT As RSR_NET_GRID_FORMAT_MASSTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_RANGES As RRX_RANGES_MASSTable, ByRef E_T_SYMBOLS As RSR_XLS_SYMBOLS_MASSTable, ByRef E_T_TEXT As RRX_TEXT_MASSTable, ByRef E_T_TEXT_SYMBOLS As RRX_TXT_SYMBOLS_MASSTable, ByRef I_T_STATISTIC_INFO As RSSTA_S_EVENTINPUTTable)
            Dim lFunction As RfcFunction = CreateFunction("RSR_NET_RESULTSET_GET_MASS")
            SetValue(lFunction, "I_APPLICATION_NAME", I_APPLICATION_NAME)
            ' C_T_DATA_PROVIDERS is both request and reply: it is sent before Invoke and read
            ' again after. Its rows hold MAX_X, MAX_Y and EDITABLE, which the single-provider
            ' calls return as scalars.
            SetTable(lFunction, "C_T_DATA_PROVIDERS", C_T_DATA_PROVIDERS)
            SetTable(lFunction, "E_T_DELTA", E_T_DELTA)
            SetTable(lFunction, "E_T_GRID_CHA", E_T_GRID_CHA)
            SetTable(lFunction, "E_T_GRID_CHAVL", E_T_GRID_CHAVL)
            SetTable(lFunction, "E_T_GRID_DATA", E_T_GRID_DATA)
            SetTable(lFunction, "E_T_GRID_ERROR", E_T_GRID_ERROR)
            SetTable(lFunction, "E_T_GRID_FORMAT", E_T_GRID_FORMAT)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            SetTable(lFunction, "E_T_RANGES", E_T_RANGES)
            SetTable(lFunction, "E_T_SYMBOLS", E_T_SYMBOLS)
            SetTable(lFunction, "E_T_TEXT", E_T_TEXT)
            SetTable(lFunction, "E_T_TEXT_SYMBOLS", E_T_TEXT_SYMBOLS)
            SetTable(lFunction, "I_T_STATISTIC_INFO", I_T_STATISTIC_INFO)
            Invoke(lFunction)
            ' One E_SUBRC covers the whole batch. E_T_MESSAGE rows have no DATAPROVIDER column, so
            ' a message cannot be tied to a provider from the row alone; E_T_GRID_ERROR rows can.
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "C_T_DATA_PROVIDERS", C_T_DATA_PROVIDERS)
            GetTable(lFunction, "E_T_DELTA", E_T_DELTA)
            GetTable(lFunction, "E_T_GRID_CHA", E_T_GRID_CHA)
            GetTable(lFunction, "E_T_GRID_CHAVL", E_T_GRID_CHAVL)
            GetTable(lFunction, "E_T_GRID_DATA", E_T_GRID_DATA)
            GetTable(lFunction, "E_T_GRID_ERROR", E_T_GRID_ERROR)
            GetTable(lFunction, "E_T_GRID_FORMAT", E_T_GRID_FORMAT)
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "E_T_RANGES", E_T_RANGES)
            GetTable(lFunction, "E_T_SYMBOLS", E_T_SYMBOLS)
            GetTable(lFunction, "E_T_TEXT", E_T_TEXT)
            GetTable(lFunction, "E_T_TEXT_SYMBOLS", E_T_TEXT_SYMBOLS)
            GetTable(lFunction, "I_T_STATISTIC_INFO", I_T_STATISTIC_INFO)
        End Sub

    End Class

    ''' <summary>Proxy of function group RSR_XLS_RFC for the command interface with the request and reply as strings.</summary>
    Public Class BExGeneratedRSR_XLS_RFC_2
        Inherits BExGeneratedFunctionGroup

        ''' <summary>
        ''' Second proxy of RSR_NET_INTERFACE with a narrower signature. I_INPUT_LENGTH,
        ''' E_OUTPUT_LENGTH, E_T_RAW and I_T_RAW are neither set nor read, so only the request
        ''' string, C_T_BINARY and the statistics table travel. The class a caller instantiates
        ''' decides which signature it gets.
        ''' </summary>
        Public Sub Rsr_Net_Interface(ByVal I_INPUT As String, ByVal I_STATISTIC_CLOSE As String, ByRef E_OUTPUT As String, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef C_T_BINARY As RSRWBSTORETable, ByRef I_T_STATISTIC_INFO As RSSTA_S_EVENTINPUTTable)
            Dim lFunction As RfcFunction = CreateFunction("RSR_NET_INTERFACE")
            SetValue(lFunction, "I_INPUT", I_INPUT)
            SetValue(lFunction, "I_STATISTIC_CLOSE", I_STATISTIC_CLOSE)
            ' E_T_MESSAGE is not sent here either; it is only filled from the reply.
            SetTable(lFunction, "C_T_BINARY", C_T_BINARY)
            SetTable(lFunction, "I_T_STATISTIC_INFO", I_T_STATISTIC_INFO)
            Invoke(lFunction)
            E_OUTPUT = lFunction.GetString("E_OUTPUT")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "C_T_BINARY", C_T_BINARY)
            GetTable(lFunction, "I_T_STATISTIC_INFO", I_T_STATISTIC_INFO)
        End Sub

    End Class

    ''' <summary>
    ''' Message row used by every method in this namespace. MSGTY, MSGID, MSGNO and MESSAGE start as
    ''' empty strings, so a new row never holds Nothing in them; MSGNO is text, not a number.
    ''' </summary>
    Public Class BICS_PROV_S_MESSAGE
        Public Property MSGTY As String = ""
        Public Property MSGID As String = ""
        Public Property MSGNO As String = ""
        Public Property MESSAGE As String = ""
    End Class

    ''' <summary>
    ''' Each table class adds no members to BExTable(Of T). It only gives one RFC table parameter a
    ''' distinct named type, matching the typed ByRef arguments above.
    ''' </summary>
    Public Class BICS_PROV_T_MESSAGE
        Inherits BExTable(Of BICS_PROV_S_MESSAGE)
    End Class

    ''' <summary>
    ''' Row type of I_T_STATISTIC_INFO, which every method of both proxy classes in this namespace
    ''' sends and reads back.
    ''' </summary>
    Public Class RSSTA_S_EVENTINPUT
        Public Property EVENTID As String = ""
        Public Property HANDLE As String = ""
        Public Property UNAME As String = ""
    End Class

    Public Class RSSTA_S_EVENTINPUTTable
        Inherits BExTable(Of RSSTA_S_EVENTINPUT)
    End Class

    ''' <summary>
    ''' Row of C_T_BINARY. Clustd has no initializer, unlike the string fields elsewhere, so a new
    ''' row holds Nothing until it is assigned.
    ''' </summary>
    Public Class RSRWBSTORE
        Public Property Clustd As Byte()
    End Class

    Public Class RSRWBSTORETable
        Inherits BExTable(Of RSRWBSTORE)
    End Class

    ''' <summary>
    ''' Row of E_T_RAW and I_T_RAW, used only by the first Rsr_Net_Interface; Raw likewise starts as
    ''' Nothing.
    ''' </summary>
    Public Class RSR_XLS_RAW
        Public Property Raw As Byte()
    End Class

    Public Class RSR_XLS_RAWTable
        Inherits BExTable(Of RSR_XLS_RAW)
    End Class

    ''' <summary>
    ''' All four fields are strings, so ROW and COL must be parsed before any arithmetic on
    ''' positions.
    ''' </summary>
    Public Class RRS_NET_S_DELTA
        Public Property DATAPROVIDER As String = ""
        Public Property ROW As String = ""
        Public Property COL As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RRS_NET_S_DELTATable
        Inherits BExTable(Of RRS_NET_S_DELTA)
    End Class

    ''' <summary>
    ''' One cell of the flat grid returned by Rsr_Net_Resultset_Get.
    ''' </summary>
    Public Class RRX_XLS_GRID
        Public Property ROW As String = ""
        Public Property COL As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RRX_XLS_GRIDTable
        Inherits BExTable(Of RRX_XLS_GRID)
    End Class

    ''' <summary>
    ''' Row of E_T_RANGES: a NAME with a FROM and a TO position, all held as strings.
    ''' </summary>
    Public Class RRX_RANGES
        Public Property NAME As String = ""
        Public Property ROW_FROM As String = ""
        Public Property COL_FROM As String = ""
        Public Property ROW_TO As String = ""
        Public Property COL_TO As String = ""
    End Class

    Public Class RRX_RANGESTable
        Inherits BExTable(Of RRX_RANGES)
    End Class

    Public Class RSR_XLS_SYMBOLS
        Public Property ROW As String = ""
        Public Property COL As String = ""
        Public Property SYMBOL As String = ""
    End Class

    Public Class RSR_XLS_SYMBOLSTable
        Inherits BExTable(Of RSR_XLS_SYMBOLS)
    End Class

    Public Class RRX_TEXT
        Public Property NAME As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RRX_TEXTTable
        Inherits BExTable(Of RRX_TEXT)
    End Class

    Public Class RRX_TXT_SYMBOLS
        Public Property SYMBOL As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RRX_TXT_SYMBOLSTable
        Inherits BExTable(Of RRX_TXT_SYMBOLS)
    End Class

    ''' <summary>
    ''' The _S row types are keyed by ROW and COL only. Each _MASS type below repeats the same
    ''' fields after a leading DATAPROVIDER, so one mass table mixes every provider's rows.
    ''' </summary>
    Public Class RSR_NET_GRID_CHA_S
        Public Property ROW As String = ""
        Public Property COL As String = ""
        Public Property IOBJNM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSR_NET_GRID_CHA_STable
        Inherits BExTable(Of RSR_NET_GRID_CHA_S)
    End Class

    Public Class RSR_NET_GRID_CHAVL_S
        Public Property ROW As String = ""
        Public Property COL As String = ""
        Public Property IOBJNM As String = ""
        Public Property CHAVL As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RSR_NET_GRID_CHAVL_STable
        Inherits BExTable(Of RSR_NET_GRID_CHAVL_S)
    End Class

    Public Class RSR_NET_GRID_DATA_S
        Public Property ROW As String = ""
        Public Property COL As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RSR_NET_GRID_DATA_STable
        Inherits BExTable(Of RSR_NET_GRID_DATA_S)
    End Class

    Public Class RSR_NET_GRID_ERROR_S
        Public Property ROW As String = ""
        Public Property COL As String = ""
        Public Property MESSAGE As String = ""
    End Class

    Public Class RSR_NET_GRID_ERROR_STable
        Inherits BExTable(Of RSR_NET_GRID_ERROR_S)
    End Class

    Public Class RSR_NET_GRID_FORMAT_S
        Public Property ROW As String = ""
        Public Property COL As String = ""
        Public Property FORMAT As String = ""
    End Class

    Public Class RSR_NET_GRID_FORMAT_STable
        Inherits BExTable(Of RSR_NET_GRID_FORMAT_S)
    End Class

    ''' <summary>
    ''' Mass counterpart of RSR_NET_GRID_CHA_S; the other _MASS types follow the same pattern.
    ''' </summary>
    Public Class RSR_NET_GRID_CHA_MASS
        Public Property DATAPROVIDER As String = ""
        Public Property ROW As String = ""
        Public Property COL As String = ""
        Public Property IOBJNM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSR_NET_GRID_CHA_MASSTable
        Inherits BExTable(Of RSR_NET_GRID_CHA_MASS)
    End Class

    Public Class RSR_NET_GRID_CHAVL_MASS
        Public Property DATAPROVIDER As String = ""
        Public Property ROW As String = ""
        Public Property COL As String = ""
        Public Property IOBJNM As String = ""
        Public Property CHAVL As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RSR_NET_GRID_CHAVL_MASSTable
        Inherits BExTable(Of RSR_NET_GRID_CHAVL_MASS)
    End Class

    Public Class RSR_NET_GRID_DATA_MASS
        Public Property DATAPROVIDER As String = ""
        Public Property ROW As String = ""
        Public Property COL As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RSR_NET_GRID_DATA_MASSTable
        Inherits BExTable(Of RSR_NET_GRID_DATA_MASS)
    End Class

    Public Class RSR_NET_GRID_ERROR_MASS
        Public Property DATAPROVIDER As String = ""
        Public Property ROW As String = ""
        Public Property COL As String = ""
        Public Property MESSAGE As String = ""
    End Class

    Public Class RSR_NET_GRID_ERROR_MASSTable
        Inherits BExTable(Of RSR_NET_GRID_ERROR_MASS)
    End Class

    Public Class RSR_NET_GRID_FORMAT_MASS
        Public Property DATAPROVIDER As String = ""
        Public Property ROW As String = ""
        Public Property COL As String = ""
        Public Property FORMAT As String = ""
    End Class

    Public Class RSR_NET_GRID_FORMAT_MASSTable
        Inherits BExTable(Of RSR_NET_GRID_FORMAT_MASS)
    End Class

    ''' <summary>
    ''' Request and reply row of C_T_DATA_PROVIDERS. MAX_X, MAX_Y and EDITABLE are Strings here,
    ''' while the single-provider calls return them as Integers, so a value such as "12" needs
    ''' parsing before it can be compared with a ROW or COL.
    ''' </summary>
    Public Class RSR_NET_S_DP
        Public Property DATAPROVIDER As String = ""
        Public Property WITH_BUFFER As String = ""
        Public Property MAX_X As String = ""
        Public Property MAX_Y As String = ""
        Public Property EDITABLE As String = ""
    End Class

    Public Class RSR_NET_S_DPTable
        Inherits BExTable(Of RSR_NET_S_DP)
    End Class

    ''' <summary>
    ''' Mass counterpart of RRX_RANGES, with DATAPROVIDER added ahead of NAME.
    ''' </summary>
    Public Class RRX_RANGES_MASS
        Public Property DATAPROVIDER As String = ""
        Public Property NAME As String = ""
        Public Property ROW_FROM As String = ""
        Public Property COL_FROM As String = ""
        Public Property ROW_TO As String = ""
        Public Property COL_TO As String = ""
    End Class

    Public Class RRX_RANGES_MASSTable
        Inherits BExTable(Of RRX_RANGES_MASS)
    End Class

    ''' <summary>
    ''' Mass counterpart of RSR_XLS_SYMBOLS.
    ''' </summary>
    Public Class RSR_XLS_SYMBOLS_MASS
        Public Property DATAPROVIDER As String = ""
        Public Property ROW As String = ""
        Public Property COL As String = ""
        Public Property SYMBOL As String = ""
    End Class

    Public Class RSR_XLS_SYMBOLS_MASSTable
        Inherits BExTable(Of RSR_XLS_SYMBOLS_MASS)
    End Class

    ''' <summary>
    ''' Mass counterpart of RRX_TEXT.
    ''' </summary>
    Public Class RRX_TEXT_MASS
        Public Property DATAPROVIDER As String = ""
        Public Property NAME As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RRX_TEXT_MASSTable
        Inherits BExTable(Of RRX_TEXT_MASS)
    End Class

    ''' <summary>
    ''' Mass counterpart of RRX_TXT_SYMBOLS.
    ''' </summary>
    Public Class RRX_TXT_SYMBOLS_MASS
        Public Property DATAPROVIDER As String = ""
        Public Property SYMBOL As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RRX_TXT_SYMBOLS_MASSTable
        Inherits BExTable(Of RRX_TXT_SYMBOLS_MASS)
    End Class

End Namespace
