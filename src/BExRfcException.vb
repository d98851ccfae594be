''' <summary>
''' Carries a backend error code and group besides the message. RSFEC_DATA_WRITE in BExCheckFrontend
''' catches this type and logs only the message.
''' </summary>
Public Class BExRfcException
    Inherits Exception

    ''' <summary>
    ''' These stay empty and 0 when the one-argument constructor is used.
    ''' </summary>
    Private lErrorCode As String = ""
    Private lErrorGroup As Integer = 0

    'See also SYST-KRETCODE in SE80
    Sub New(ByVal iMessage As String)
        MyBase.New(iMessage)
    End Sub

    'See also SYST-KRETCODE in SE80
    Sub New(ByVal iMessage As String, ByVal iErrorCode As String, ByVal iErrorGroup As Integer)
        MyBase.New(iMessage)
        lErrorCode = iErrorCode
        lErrorGroup = iErrorGroup
    End Sub

    'See also SYST-KRETCODE in SE80
    Public ReadOnly Property ErrorCode() As String
        Get
            Return lErrorCode
        End Get
    End Property

    'See also SYST-KRETCODE in SE80
    Public ReadOnly Property ErrorGroup() As Integer
        Get
            Return lErrorGroup
        End Get
    End Property
End Class
