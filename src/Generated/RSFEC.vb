Imports SAP.Middleware.Connector

Namespace RSFEC

    ''' <summary>Proxy of function group RSFEC (frontend check data).</summary>
    Public Class BExGeneratedRSFEC
        Inherits BExGeneratedFunctionGroup

        ''' <summary>
        ''' I_T_DATA is sent before Invoke and passed to GetTable after it. E_SUBRC, read with
        ''' GetInt once the call returns, is the only scalar the remote side hands back here.
        ''' </summary>
        Public Sub RSFEC_DATA_WRITE(ByRef E_SUBRC As Integer, ByRef I_T_DATA As RSFECTable)
            Dim lFunction As RfcFunction = CreateFunction("RSFEC_DATA_WRITE")
            SetTable(lFunction, "I_T_DATA", I_T_DATA)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "I_T_DATA", I_T_DATA)
        End Sub

    End Class

    ''' <summary>
    ''' Every column, including FILESIZE and the date fields, is a String defaulting to empty, so
    ''' the caller formats sizes and dates as text itself.
    ''' </summary>
    Public Class RSFEC
        Public Property CHECKDATE As String = ""
        Public Property HOSTNAME As String = ""
        Public Property TYPE As String = ""
        Public Property FILENAME As String = ""
        Public Property FILEVERSION As String = ""
        Public Property FILESIZE As String = ""
        Public Property FILEDATE As String = ""
        Public Property FILEPATH As String = ""
    End Class

    Public Class RSFECTable
        Inherits BExTable(Of RSFEC)
    End Class

End Namespace
