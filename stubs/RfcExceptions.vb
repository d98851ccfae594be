' Stand-in for the RFC connector (SAP.Middleware.Connector): the exception types a caller can
' meet, all derived from RfcBaseException; errors raised by the partner (ABAP, logon, missing
' function ...) from RfcAbapBaseException below it.
Namespace SAP.Middleware.Connector

    Public Class RfcBaseException
        Inherits Exception
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcCommunicationException
        Inherits RfcBaseException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcCommunicationCanceledException
        Inherits RfcCommunicationException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcInvalidParameterException
        Inherits RfcBaseException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcInvalidStateException
        Inherits RfcBaseException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcPassportException
        Inherits RfcBaseException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcSerializationException
        Inherits RfcBaseException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcTypeConversionException
        Inherits RfcBaseException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcAbapBaseException
        Inherits RfcBaseException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcAbapException
        Inherits RfcAbapBaseException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    ''' <summary>A classic ABAP exception raised by a function module; Message holds its name.</summary>
    Public Class RfcAbapClassicException
        Inherits RfcAbapException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcAbapClassException
        Inherits RfcAbapException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcAbapMessageException
        Inherits RfcAbapException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcAbapBackgroundRfcException
        Inherits RfcAbapBaseException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcAbapRuntimeException
        Inherits RfcAbapBaseException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcLogonException
        Inherits RfcAbapRuntimeException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcFunctionNotFoundException
        Inherits RfcAbapRuntimeException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcConfigurationException
        Inherits RfcAbapRuntimeException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcInvalidCodepageException
        Inherits RfcAbapRuntimeException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcInvalidServerFunctionException
        Inherits RfcAbapRuntimeException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcResourceException
        Inherits RfcAbapRuntimeException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcServerApplicationException
        Inherits RfcAbapRuntimeException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcServerAuthenticationException
        Inherits RfcAbapRuntimeException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcServerAuthorizationException
        Inherits RfcAbapRuntimeException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

    Public Class RfcUnsupportedPartnerException
        Inherits RfcAbapRuntimeException
        Public Sub New(ByVal iMessage As String)
            MyBase.New(iMessage)
        End Sub
    End Class

End Namespace
