Imports SAP.Middleware.Connector

''' <summary>
''' The session the logon code opens: the connector asks it for the current session, so the
''' stateful context RfcSessionManager.BeginContext opens belongs to the session set here.
''' </summary>
Public Class BExRfcSessionProvider
    Implements ISessionProvider

    Private mSessionId As String

    Public Sub New()
    End Sub

    ''' <summary>A new session id.</summary>
    Public Function CreateSession() As String
        Return Guid.NewGuid().ToString("N")
    End Function

    ''' <summary>Makes the session the current one.</summary>
    Public Sub SetSession(ByVal iSessionId As String)
        mSessionId = iSessionId
    End Sub

    Public Function GetCurrentSession() As String Implements ISessionProvider.GetCurrentSession
        Return mSessionId
    End Function

End Class
