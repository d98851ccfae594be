Imports SAP.Middleware.Connector

''' <summary>
''' Allows an automatic re-logon
''' </summary>
''' <remarks>Just for internal use of RfcClient communications!!!</remarks>
Public Class BExRfcConfigParameters
    Inherits RfcConfigParameters

    Private lTicket As String

    '''<summary>
    ''' Delegate of UpdateSSO2Ticket. 
    ''' This method gets called whenever 
    ''' the connection or authentication fails. 
    ''' Updating the MYSAPSSO2 property requires 
    ''' interaction with existing SAP software 
    ''' and is not advised. 
    ''' </summary>
    Public Overrides Sub UpdateSSO2Ticket()
        ' Only call types 1 and 2 fetch a new ticket from CommunicationFactory. For any other
        ' type, MYSAPSSO2 keeps its current value.
        If CommunicationFactory.GetCallType = 1 Or CommunicationFactory.GetCallType = 2 Then
            lTicket = CommunicationFactory.GetTicket
            ' An empty ticket is not written, so the previous ticket stays in place.
            If lTicket <> "" Then
                Me("MYSAPSSO2") = lTicket
            End If
        End If
    End Sub

End Class
