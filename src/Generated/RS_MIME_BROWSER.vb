Imports SAP.Middleware.Connector

Namespace RS_MIME_BROWSER

    ''' <summary>Proxy of function group RS_MIME_BROWSER (MIME repository folders, files and contents).</summary>
    Public Class BExGeneratedRS_MIME_BROWSER
        Inherits BExGeneratedFunctionGroup

        ''' <summary>
        ''' Calls RS_BEX_GET_MIMES, which has no scalar inputs. C_T_MIMES is sent before Invoke and
        ''' read back after it, so one table serves as both request and result.
        ''' </summary>
        Public Sub RS_BEX_GET_MIMES(ByRef E_MAX_MSG_TYPE As String, ByRef C_T_MIMES As RSER_X_MIME_URLTable, ByRef E_T_MESSAGES As BICS_PROV_T_MESSAGE, ByRef E_T_MIME_DATA As RSER_X_MIME_DATATable)
            Dim lFunction As RfcFunction = CreateFunction("RS_BEX_GET_MIMES")
            SetTable(lFunction, "C_T_MIMES", C_T_MIMES)
            SetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
            SetTable(lFunction, "E_T_MIME_DATA", E_T_MIME_DATA)
            Invoke(lFunction)
            E_MAX_MSG_TYPE = lFunction.GetString("E_MAX_MSG_TYPE")
            GetTable(lFunction, "C_T_MIMES", C_T_MIMES)
            GetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
            GetTable(lFunction, "E_T_MIME_DATA", E_T_MIME_DATA)
        End Sub

        ''' <summary>
        ''' Calls RS_BEX_MIME_GET_FOLDERS_FILES. E_T_FILES and E_T_FOLDERS have the same type as
        ''' C_T_MIMES, so a listing returned here can be passed straight to RS_BEX_GET_MIMES.
        ''' </summary>
        Public Sub RS_BEX_MIME_GET_FOLDERS_FILES(ByVal I_CHECK_AUTHORITY As String, ByVal I_FOLDER_NAME As String, ByRef E_MAX_MSG_TYPE As String, ByRef E_T_FILES As RSER_X_MIME_URLTable, ByRef E_T_FOLDERS As RSER_X_MIME_URLTable, ByRef E_T_MESSAGES As BICS_PROV_T_MESSAGE)
            Dim lFunction As RfcFunction = CreateFunction("RS_BEX_MIME_GET_FOLDERS_FILES")
            ' I_CHECK_AUTHORITY and I_FOLDER_NAME are Strings sent exactly as given. Nothing here
            ' checks or converts them.
            SetValue(lFunction, "I_CHECK_AUTHORITY", I_CHECK_AUTHORITY)
            SetValue(lFunction, "I_FOLDER_NAME", I_FOLDER_NAME)
            SetTable(lFunction, "E_T_FILES", E_T_FILES)
            SetTable(lFunction, "E_T_FOLDERS", E_T_FOLDERS)
            SetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
            Invoke(lFunction)
            E_MAX_MSG_TYPE = lFunction.GetString("E_MAX_MSG_TYPE")
            GetTable(lFunction, "E_T_FILES", E_T_FILES)
            GetTable(lFunction, "E_T_FOLDERS", E_T_FOLDERS)
            GetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
        End Sub

    End Class

    Public Class RSER_X_MIME_URL
        Public Property URL As String = ""
        Public Property NAME As String = ""
        Public Property MIMETYPE As String = ""
    End Class

    Public Class RSER_X_MIME_URLTable
        Inherits BExTable(Of RSER_X_MIME_URL)
    End Class

    ''' <summary>
    ''' Each row of E_T_MIME_DATA carries the URL it belongs to next to one LINE string. That lets
    ''' data for several requested entries be kept apart.
    ''' </summary>
    Public Class RSER_X_MIME_DATA
        Public Property URL As String = ""
        Public Property LINE As String = ""
    End Class

    Public Class RSER_X_MIME_DATATable
        Inherits BExTable(Of RSER_X_MIME_DATA)
    End Class

    ''' <summary>
    ''' Redeclared here with the same fields as in RS_BEX_REPORT, so it is a separate type within
    ''' this namespace.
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
