' Stand-in for the RFC connector (SAP.Middleware.Connector), which cannot be had here:
' the logon parameters of a destination, a string dictionary keyed by parameter name.
Namespace SAP.Middleware.Connector

    Public Class RfcConfigParameters
        Inherits Dictionary(Of String, String)

        ''' <summary>Called when a logon with a ticket (MYSAPSSO2) is refused; the logon is then tried once more.</summary>
        Public Overridable Sub UpdateSSO2Ticket()
        End Sub

        Friend Function Value(ByVal iName As String) As String
            If ContainsKey(iName) AndAlso Me(iName) IsNot Nothing Then Return Me(iName)
            Return ""
        End Function

    End Class

End Namespace
