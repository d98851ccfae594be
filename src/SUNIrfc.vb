' Wraps one generated function-group object behind the ISUNI interface. Every instance shares that
' object and the connection; Init creates the object once, and the constructor runs it, so the
' SAPConnection setter always finds it. Setting the connection copies its NCo destination onto the
' shared object. FUNCTION_EXISTS forwards the call and turns connector errors into BEx exceptions,
' while tickets are stored by index and returned according to which call flag is set.
Option Strict Off

Imports com.sap.bi.et.Communication.SUNI
Imports SAP.Middleware.Connector

Public Enum Application As Integer
    ANA = 0
    QD = 1
    RD = 2
    WAD = 3
    OS = 4
    SEL = 5
End Enum

Public Class SUNIrfc
    Implements ISUNI

#Region "Private Members"

    ''' <summary>
    ''' Shared, so a connection set through any one instance applies to all of them.
    ''' </summary>
    Private Shared mFUGR As BExGeneratedSUNI
    Private Shared mConnection As BExSAPConnection

#End Region

#Region "Private Functions"

    Private Function pFUGR() As BExGeneratedSUNI
        Return mFUGR
    End Function

#End Region

#Region "Property"

    Public Property SAPConnection() As BExSAPConnection Implements ISUNI.SAPConnection
        Get
            Return mConnection
        End Get
        Set(ByVal Value As BExSAPConnection)

            mConnection = Value

            If Value Is Nothing Then
                mFUGR.NCoDestination = Nothing
            Else
                mFUGR.NCoDestination = mConnection.NCoDestination
            End If

        End Set
    End Property

#End Region

#Region "Constructor"

    Friend Sub New()

        Init()

    End Sub

#End Region

#Region "Shared Methods"

    Friend Shared Sub Init()

        ' Locking on the type keeps two constructors running at once from each creating a
        ' generated object.
        SyncLock GetType(SUNIrfc)
            If mFUGR Is Nothing Then
                mFUGR = New BExGeneratedSUNI
            End If
        End SyncLock

    End Sub

#End Region

#Region "Methods"

    Function FUNCTION_EXISTS(ByVal iFuncName As String) As Boolean Implements ISUNI.FUNCTION_EXISTS

        Dim err1 As String
        Dim err2 As String
        Dim err3 As String
        Dim err4 As String

        Try
            FUNCTION_EXISTS = Me.pFUGR.FUNCTION_EXISTS(iFuncName, err1, err2, err3, err4)
            If Not FUNCTION_EXISTS Then
                System.Diagnostics.Trace.WriteLine("SUNIrfc.FUNCTION_EXISTS: " & iFuncName & " does not exists")
                System.Diagnostics.Trace.Flush()
            End If
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("SUNIrfc.FUNCTION_EXISTS: " & ex.Message & vbCr & ex.StackTrace)
            System.Diagnostics.Trace.Flush()
            ' ThrowBExRfcException throws on every path, so the caller gets a BEx exception or the
            ' original one, never False.
            BExRfcErrorHandling.ThrowBExRfcException(ex)
            Return False
        End Try

    End Function

    '2 tickets for passport authentication
    'tickets need to be transmitted from WAD during workbook opening and refresh
    Sub SetTicket(ByVal iTicket As String, _
                  ByVal iIndex As Integer) Implements ISUNI.SetTicket
        ' Any index other than 1 or 2 is ignored.
        If iIndex = 1 Then
            pFUGR.FirstTicket = iTicket
        ElseIf iIndex = 2 Then
            pFUGR.SecondTicket = iTicket
        End If
    End Sub

    Function GetTicket() As String Implements ISUNI.GetTicket
        ' A metadata call wins over a function call; with neither flag set the function returns
        ' Nothing.
        If pFUGR.MetaDataCall Then
            Return pFUGR.FirstTicket
        ElseIf pFUGR.FunctionCall Then
            Return pFUGR.SecondTicket
        End If
    End Function

    Function GetCallType() As Integer Implements ISUNI.GetCallType
        ' Same order as GetTicket, returning 1 or 2, and 0 when neither flag is set.
        If pFUGR.MetaDataCall Then
            Return 1
        ElseIf pFUGR.FunctionCall Then
            Return 2
        End If
    End Function

#End Region

End Class
