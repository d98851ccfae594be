Imports SAP.Middleware.Connector

Namespace RSBOLAP_BICS

    ''' <summary>Proxy of function group RSBOLAP_BICS (OLAP statistics).</summary>
    Public Class BExGeneratedRSBOLAP_BICS
        Inherits BExGeneratedFunctionGroup

        ''' <summary>
        ''' All four tables, including I_T_STATISTIC_INFO, go through SetTable before Invoke and
        ''' GetTable after it, so each acts as both input and output. The remote name is exactly 30
        ''' characters, the ABAP limit for function module names, and it is the lookup key, so it
        ''' must stay spelled as it is.
        ''' </summary>
        Public Sub RSBOLAP_BICS_GET_OLAP_STATISTI(ByRef E_T_DATA_MANAGER As RSDDSTATDMTable, ByRef E_T_MESSAGE As BICS_PROV_MESSAGETable, ByRef E_T_OLAP As RSSTA_S_STATOLAPTable, ByRef I_T_STATISTIC_INFO As RSSTA_S_EVENTINPUTTable)
            Dim lFunction As RfcFunction = CreateFunction("RSBOLAP_BICS_GET_OLAP_STATISTI")
            SetTable(lFunction, "E_T_DATA_MANAGER", E_T_DATA_MANAGER)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            SetTable(lFunction, "E_T_OLAP", E_T_OLAP)
            SetTable(lFunction, "I_T_STATISTIC_INFO", I_T_STATISTIC_INFO)
            Invoke(lFunction)
            GetTable(lFunction, "E_T_DATA_MANAGER", E_T_DATA_MANAGER)
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "E_T_OLAP", E_T_OLAP)
            GetTable(lFunction, "I_T_STATISTIC_INFO", I_T_STATISTIC_INFO)
        End Sub

    End Class

    ''' <summary>
    ''' Every column here is a String with an empty default, so numeric-looking columns such as
    ''' DBSEL or TIMEDM arrive as text and must be parsed by the caller.
    ''' </summary>
    Public Class RSDDSTATDM
        Public Property INFOCUBE As String = ""
        Public Property DBSEL As String = ""
        Public Property DBTRANS As String = ""
        Public Property TIMEDM As String = ""
    End Class

    Public Class RSDDSTATDMTable
        Inherits BExTable(Of RSDDSTATDM)
    End Class

    ''' <summary>
    ''' This class and RSSTA_S_EVENTINPUT share names and fields with types in RSBOLAP_BICS_CONSUMER
    ''' but sit in another namespace. They are therefore distinct types, and rows must be copied
    ''' field by field to move between the two.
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

    Public Class RSSTA_S_STATOLAP
        Public Property HANDLE As String = ""
        Public Property EVENTID As String = ""
        Public Property INFOCUBE As String = ""
        Public Property EVTIME As String = ""
    End Class

    Public Class RSSTA_S_STATOLAPTable
        Inherits BExTable(Of RSSTA_S_STATOLAP)
    End Class

    Public Class RSSTA_S_EVENTINPUT
        Public Property EVENTID As String = ""
        Public Property HANDLE As String = ""
        Public Property UNAME As String = ""
    End Class

    Public Class RSSTA_S_EVENTINPUTTable
        Inherits BExTable(Of RSSTA_S_EVENTINPUT)
    End Class

End Namespace
