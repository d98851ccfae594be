Imports SAP.Middleware.Connector

Namespace RSBOLAP_BICS_CONSUMER

    ''' <summary>Proxy of function group RSBOLAP_BICS_CONSUMER (query view definitions).</summary>
    Public Class BExGeneratedRSBOLAP_BICS_CONSUMER
        Inherits BExGeneratedFunctionGroup

        ''' <summary>
        ''' Sends the sample-variables flag and three tables, then reads the definition as a byte
        ''' array plus three flag strings. E_DEFINITION is never sent; it is simply replaced by what
        ''' GetByteArray returns, so its incoming value is ignored. E_T_MESSAGE is sent before the
        ''' call as well as read after it, so rows left over from an earlier call go out with the
        ''' request.
        ''' </summary>
        Public Sub BICS_CONS_GET_VIEW_DEFINITION(ByVal I_APPLY_SAMPLE_VARIABLES As String, ByRef E_DEFINITION As Byte(), ByRef E_HAS_INPUT_VARIABLES As String, ByRef E_MAX_MSG_TYPE As String, ByRef E_REQUIRES_VARIABLE_INPUT As String, ByRef E_T_MESSAGE As BICS_PROV_MESSAGETable, ByRef I_T_SERVICE_DESC_PROPERTIES As RSBOLAP_S_NAME_VALUETable, ByRef I_T_STATISTIC_INFO As RSSTA_S_EVENTINPUTTable)
            Dim lFunction As RfcFunction = CreateFunction("BICS_CONS_GET_VIEW_DEFINITION")
            SetValue(lFunction, "I_APPLY_SAMPLE_VARIABLES", I_APPLY_SAMPLE_VARIABLES)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            SetTable(lFunction, "I_T_SERVICE_DESC_PROPERTIES", I_T_SERVICE_DESC_PROPERTIES)
            SetTable(lFunction, "I_T_STATISTIC_INFO", I_T_STATISTIC_INFO)
            Invoke(lFunction)
            E_DEFINITION = lFunction.GetByteArray("E_DEFINITION")
            E_HAS_INPUT_VARIABLES = lFunction.GetString("E_HAS_INPUT_VARIABLES")
            E_MAX_MSG_TYPE = lFunction.GetString("E_MAX_MSG_TYPE")
            E_REQUIRES_VARIABLE_INPUT = lFunction.GetString("E_REQUIRES_VARIABLE_INPUT")
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "I_T_SERVICE_DESC_PROPERTIES", I_T_SERVICE_DESC_PROPERTIES)
            GetTable(lFunction, "I_T_STATISTIC_INFO", I_T_STATISTIC_INFO)
        End Sub

    End Class

    ''' <summary>
    ''' Same fields as BICS_PROV_MESSAGE in RSBOLAP_BICS, yet a separate type because it lives in a
    ''' different namespace.
    ''' </summary>
    Public Class BICS_PROV_MESSAGE
        Public Property MSGTY As String = ""
        Public Property MSGID As String = ""
        Public Property MSGNO As String = ""
        Public Property MESSAGE As String = ""
    End Class

    Public Class BICS_PROV_MESSAGETable
        Inherits BExTable(Of BICS_PROV_MESSAGE)
    End Class

    ''' <summary>
    ''' One name/value pair of I_T_SERVICE_DESC_PROPERTIES. Both parts are strings that default to
    ''' empty.
    ''' </summary>
    Public Class RSBOLAP_S_NAME_VALUE
        Public Property NAME As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RSBOLAP_S_NAME_VALUETable
        Inherits BExTable(Of RSBOLAP_S_NAME_VALUE)
    End Class

    ''' <summary>
    ''' Duplicate of RSSTA_S_EVENTINPUT in RSBOLAP_BICS. A table filled for one method cannot be
    ''' passed to the other without copying its rows into that namespace's table type.
    ''' </summary>
    Public Class RSSTA_S_EVENTINPUT
        Public Property EVENTID As String = ""
        Public Property HANDLE As String = ""
        Public Property UNAME As String = ""
    End Class

    Public Class RSSTA_S_EVENTINPUTTable
        Inherits BExTable(Of RSSTA_S_EVENTINPUT)
    End Class

End Namespace
