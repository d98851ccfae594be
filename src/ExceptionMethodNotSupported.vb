''' <summary>
''' Exception carrying a method name and function group, constructible only inside its own assembly.
''' </summary>
Public Class ExceptionMethodNotSupported
    Inherits Exception

    Private pMethod As String
    Private pFunctionGroup As String

    Friend Sub New(ByVal iMethod As String, ByVal iFunctionGroup As String)
        pMethod = iMethod
        pFunctionGroup = iFunctionGroup
    End Sub
End Class
