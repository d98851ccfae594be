''' <summary>
''' Represents the runtime exceptions that occur in 
''' Remote Function Calls
''' </summary>
Public Class BExRfcRuntimeException
    Inherits Exception

    ''' <summary>
    ''' Same shape as BExRfcException but not derived from it, so a Catch for BExRfcException, as in
    ''' RSFEC_DATA_WRITE, does not catch this type. Code and group stay empty and 0 unless the
    ''' three-argument constructor is used.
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
