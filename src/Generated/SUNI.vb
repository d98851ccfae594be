Imports SAP.Middleware.Connector

Namespace SUNI

    ''' <summary>Proxy of function group SUNI (function existence check, logon tickets).</summary>
    Public Class BExGeneratedSUNI
        Inherits BExGeneratedFunctionGroup

        Private Const cFunctionNotExist As String = "FUNCTION_NOT_EXIST"

        Private Shared mFirstTicket As String
        Private Shared mSecondTicket As String

        ''' <summary>The ticket used while a function's metadata is looked up.</summary>
        Public Property FirstTicket() As String
            Get
                Return mFirstTicket
            End Get
            Set(ByVal value As String)
                mFirstTicket = value
            End Set
        End Property

        ''' <summary>The ticket used while a function runs.</summary>
        Public Property SecondTicket() As String
            Get
                Return mSecondTicket
            End Get
            Set(ByVal value As String)
                mSecondTicket = value
            End Set
        End Property

        ''' <summary>True when the function exists; False when the back end raises FUNCTION_NOT_EXIST.</summary>
        Public Function FUNCTION_EXISTS(ByVal FUNCNAME As String, ByRef ERR1 As String, ByRef ERR2 As String, ByRef ERR3 As String, ByRef ERR4 As String) As Boolean
            Dim lFunction As RfcFunction = CreateFunction("FUNCTION_EXISTS")
            SetValue(lFunction, "FUNCNAME", FUNCNAME)
            Try
                Invoke(lFunction)
            Catch ex As RfcAbapClassicException When ex.Message = cFunctionNotExist
                Return False
            End Try
            ERR1 = lFunction.GetString("ERR1")
            ERR2 = lFunction.GetString("ERR2")
            ERR3 = lFunction.GetString("ERR3")
            ERR4 = lFunction.GetString("ERR4")
            Return True
        End Function

    End Class

End Namespace
