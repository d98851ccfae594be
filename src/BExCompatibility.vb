''' <summary>
''' Shares a single operator table across the whole process through one shared field.
''' </summary>
Public Class BExCompatibility

    Public Shared OperatorTable As New com.sap.bi.et.Communication.RZX0.RSZ_X_TREECONTENTTable

End Class
