''' <summary>
''' Event data that carries the backend connection affected by the event.
''' </summary>
Public Class BExCommunicationEventArgs
    Public Connection As BExSAPConnection

    Public Sub New(ByVal iConnection As BExSAPConnection)
        Connection = iConnection
    End Sub


End Class
