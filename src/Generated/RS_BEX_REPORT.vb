Imports SAP.Middleware.Connector

Namespace RS_BEX_REPORT

    ''' <summary>Proxy of function group RS_BEX_REPORT (loading, saving and serializing reports and query views).</summary>
    Public Class BExGeneratedRS_BEX_REPORT
        Inherits BExGeneratedFunctionGroup

        ''' <summary>
        ''' Calls the remote function RS_BEX_REPORT_LOAD_RFC with I_S_PARAMS as its only input.
        ''' Every other argument is a result. Each ByRef string, integer and structure is assigned
        ''' after the call, so whatever the caller passed in for them is discarded and replaced.
        ''' </summary>
        Public Sub RS_BEX_REPORT_LOAD_RFC(ByVal I_S_PARAMS As RSER_IPAR_OBJGET, ByRef E_MAX_MSG_TYPE As String, ByRef E_REPORT_DESIGN_XML As String, ByRef E_REPORT_HEADER As RSER_X_HEADER, ByRef E_REPORT_RUNTIME_XML As String, ByRef E_REPORT_TEXT As RSER_X_TEXT, ByRef E_REPORT_VERSION As String, ByRef E_S_PARAMS As RSER_EPAR_OBJGET, ByRef E_SUBRC As Integer, ByRef E_T_ERPT_TEXTS As RSER_X_ERPTTEXTSTable, ByRef E_T_MESSAGES As BICS_PROV_T_MESSAGE, ByRef E_T_XREF As RSER_X_ERPTXREFTable)
            Dim lFunction As RfcFunction = CreateFunction("RS_BEX_REPORT_LOAD_RFC")
            SetStructure(lFunction, "I_S_PARAMS", I_S_PARAMS)
            ' The three result tables also go through SetTable before Invoke, not only GetTable
            ' after it. So each one is handed to the function on the way out as well as read on
            ' the way back.
            SetTable(lFunction, "E_T_ERPT_TEXTS", E_T_ERPT_TEXTS)
            SetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
            SetTable(lFunction, "E_T_XREF", E_T_XREF)
            ' Every read below must come after this call, because the results exist only once the
            ' function has run. The parameter names are plain strings, so a misspelling shows up
            ' at run time rather than at compile time.
            Invoke(lFunction)
            E_MAX_MSG_TYPE = lFunction.GetString("E_MAX_MSG_TYPE")
            E_REPORT_DESIGN_XML = lFunction.GetString("E_REPORT_DESIGN_XML")
            E_REPORT_HEADER = GetStructure(Of RSER_X_HEADER)(lFunction, "E_REPORT_HEADER")
            E_REPORT_RUNTIME_XML = lFunction.GetString("E_REPORT_RUNTIME_XML")
            E_REPORT_TEXT = GetStructure(Of RSER_X_TEXT)(lFunction, "E_REPORT_TEXT")
            E_REPORT_VERSION = lFunction.GetString("E_REPORT_VERSION")
            E_S_PARAMS = GetStructure(Of RSER_EPAR_OBJGET)(lFunction, "E_S_PARAMS")
            ' E_SUBRC and E_MAX_MSG_TYPE are only copied out. Nothing in this method reacts to
            ' their values, so deciding what counts as failure is left to the caller.
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_ERPT_TEXTS", E_T_ERPT_TEXTS)
            GetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
            GetTable(lFunction, "E_T_XREF", E_T_XREF)
        End Sub

        ''' <summary>
        ''' Calls RS_BEX_REPORT_SAVE_RFC. The design XML, runtime XML, version, header, text and the
        ''' two I_T tables have the same types that RS_BEX_REPORT_LOAD_RFC returns, so loaded values
        ''' can be passed back unchanged. The parameter structure differs (RSER_IPAR_OBJSET here,
        ''' RSER_EPAR_OBJGET from the load), so OBJID must be copied field by field.
        ''' </summary>
        Public Sub RS_BEX_REPORT_SAVE_RFC(ByVal I_REPORT_DESIGN_XML As String, ByVal I_REPORT_HEADER As RSER_X_HEADER, ByVal I_REPORT_RUNTIME_XML As String, ByVal I_REPORT_VERSION As String, ByVal I_S_PARAMS As RSER_IPAR_OBJSET, ByVal I_TEXT As RSER_X_TEXT, ByRef E_MAX_MSG_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGES As BICS_PROV_T_MESSAGE, ByRef I_T_ERPT_TEXTS As RSER_X_ERPTTEXTSTable, ByRef I_T_XREF As RSER_X_ERPTXREFTable)
            Dim lFunction As RfcFunction = CreateFunction("RS_BEX_REPORT_SAVE_RFC")
            SetValue(lFunction, "I_REPORT_DESIGN_XML", I_REPORT_DESIGN_XML)
            SetStructure(lFunction, "I_REPORT_HEADER", I_REPORT_HEADER)
            SetValue(lFunction, "I_REPORT_RUNTIME_XML", I_REPORT_RUNTIME_XML)
            SetValue(lFunction, "I_REPORT_VERSION", I_REPORT_VERSION)
            SetStructure(lFunction, "I_S_PARAMS", I_S_PARAMS)
            SetStructure(lFunction, "I_TEXT", I_TEXT)
            ' The message table is sent before Invoke even though it carries results.
            SetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
            SetTable(lFunction, "I_T_ERPT_TEXTS", I_T_ERPT_TEXTS)
            SetTable(lFunction, "I_T_XREF", I_T_XREF)
            Invoke(lFunction)
            E_MAX_MSG_TYPE = lFunction.GetString("E_MAX_MSG_TYPE")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
            ' I_T_ERPT_TEXTS and I_T_XREF are ByRef and are passed to GetTable after the call. The
            ' caller should not assume they still hold exactly the rows it sent.
            GetTable(lFunction, "I_T_ERPT_TEXTS", I_T_ERPT_TEXTS)
            GetTable(lFunction, "I_T_XREF", I_T_XREF)
        End Sub

        ''' <summary>
        ''' Calls RS_BEX_REPORT_BICS_XML_GET. Unlike the two methods above, its message parameter is
        ''' named E_T_MESSAGE without a final S, and the strings given to SetTable and GetTable must
        ''' match that name exactly.
        ''' </summary>
        Public Sub RS_BEX_REPORT_BICS_XML_GET(ByVal I_APPLY_SAMPLE_VARIABLES As String, ByRef E_DEFINITION As Byte(), ByRef E_HAS_INPUT_VARIABLES As String, ByRef E_MAX_MSG_TYPE As String, ByRef E_REQUIRES_VARIABLE_INPUT As String, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef I_T_SERVICE_DESC_PROPERTIES As RSER_X_QUERY_NAMETable)
            Dim lFunction As RfcFunction = CreateFunction("RS_BEX_REPORT_BICS_XML_GET")
            SetValue(lFunction, "I_APPLY_SAMPLE_VARIABLES", I_APPLY_SAMPLE_VARIABLES)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            ' I_T_SERVICE_DESC_PROPERTIES carries NAME and VALUE rows. It is sent before Invoke
            ' and read back after it like the message table.
            SetTable(lFunction, "I_T_SERVICE_DESC_PROPERTIES", I_T_SERVICE_DESC_PROPERTIES)
            Invoke(lFunction)
            ' E_DEFINITION is read with GetByteArray, so it arrives as raw bytes and the caller
            ' chooses how to decode it. By contrast, E_REPORT_DESIGN_XML in the load method comes
            ' back as a String.
            E_DEFINITION = lFunction.GetByteArray("E_DEFINITION")
            E_HAS_INPUT_VARIABLES = lFunction.GetString("E_HAS_INPUT_VARIABLES")
            E_MAX_MSG_TYPE = lFunction.GetString("E_MAX_MSG_TYPE")
            E_REQUIRES_VARIABLE_INPUT = lFunction.GetString("E_REQUIRES_VARIABLE_INPUT")
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "I_T_SERVICE_DESC_PROPERTIES", I_T_SERVICE_DESC_PROPERTIES)
        End Sub

    End Class

    ''' <summary>
    ''' Input structure for the load call. Each property of each type in this namespace starts as an
    ''' empty string, so a field the caller never sets is sent as "" rather than Nothing.
    ''' </summary>
    Public Class RSER_IPAR_OBJGET
        Public Property OBJID As String = ""
        Public Property OBJVERS As String = ""
        Public Property LANGU As String = ""
    End Class

    ''' <summary>
    ''' Returned in E_S_PARAMS. It shares OBJID and OBJVERS with RSER_IPAR_OBJGET but is a separate
    ''' class, so it cannot be handed back as load input without copying fields.
    ''' </summary>
    Public Class RSER_EPAR_OBJGET
        Public Property OBJID As String = ""
        Public Property OBJVERS As String = ""
        Public Property NO_CHANGE As String = ""
    End Class

    ''' <summary>
    ''' Input structure of the save call. It has OBJID like the load input, but DEVCLASS and
    ''' OVERWRITE in place of OBJVERS and LANGU.
    ''' </summary>
    Public Class RSER_IPAR_OBJSET
        Public Property OBJID As String = ""
        Public Property DEVCLASS As String = ""
        Public Property OVERWRITE As String = ""
    End Class

    ''' <summary>
    ''' Header returned by the load call and sent by the save call. TIMESTAMP is a String, so it
    ''' passes through as text without being parsed.
    ''' </summary>
    Public Class RSER_X_HEADER
        Public Property OBJID As String = ""
        Public Property OWNER As String = ""
        Public Property CHANGED_BY As String = ""
        Public Property TIMESTAMP As String = ""
    End Class

    Public Class RSER_X_TEXT
        Public Property LANGU As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSER_X_ERPTTEXTS
        Public Property TEXTID As String = ""
        Public Property LANGU As String = ""
        Public Property TEXT As String = ""
    End Class

    ''' <summary>
    ''' The table classes here declare no members. Each one only names a BExTable of one row type,
    ''' so method signatures stay strongly typed.
    ''' </summary>
    Public Class RSER_X_ERPTTEXTSTable
        Inherits BExTable(Of RSER_X_ERPTTEXTS)
    End Class

    ''' <summary>
    ''' Row of the XREF tables used by both load and save.
    ''' </summary>
    Public Class RSER_X_ERPTXREF
        Public Property DATA_PROVIDER As String = ""
        Public Property OBJTYPE As String = ""
        Public Property COMPID As String = ""
        Public Property INFOCUBE As String = ""
    End Class

    Public Class RSER_X_ERPTXREFTable
        Inherits BExTable(Of RSER_X_ERPTXREF)
    End Class

    ''' <summary>
    ''' NAME and VALUE row for I_T_SERVICE_DESC_PROPERTIES.
    ''' </summary>
    Public Class RSER_X_QUERY_NAME
        Public Property NAME As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RSER_X_QUERY_NAMETable
        Inherits BExTable(Of RSER_X_QUERY_NAME)
    End Class

    ''' <summary>
    ''' The same name and fields are declared again in the RS_MIME_BROWSER namespace, which makes
    ''' the two distinct types. Message tables cannot be passed between the two groups' methods
    ''' without copying rows.
    ''' </summary>
    Public Class BICS_PROV_S_MESSAGE
        Public Property MSGTY As String = ""
        Public Property MSGID As String = ""
        Public Property MSGNO As String = ""
        Public Property MESSAGE As String = ""
    End Class

    Public Class BICS_PROV_T_MESSAGE
        Inherits BExTable(Of BICS_PROV_S_MESSAGE)
    End Class

End Namespace
