' Forwards RSFEC_DATA_WRITE, with its data table and result code, to one shared BExGeneratedRSFEC
' proxy, whose destination the SAPConnection setter copies from the connection, and routes any
' exception to BExRfcErrorHandling.ThrowBExRfcException.
Imports com.sap.bi.et.Communication.RSFEC
Imports System
Imports System.Runtime.InteropServices
Imports com.sap.bi.et

Public Class RSFECrfc
    Implements IRSFEC
#Region " Connection Handling "

    Private Shared mConnection As BExSAPConnection
    Private Shared mFUGR As New BExGeneratedRSFEC
    Private Function pFUGR() As BExGeneratedRSFEC
        Return mFUGR
    End Function

    Public Property SAPConnection() As BExSAPConnection Implements IRSFEC.SAPConnection
        Set(ByVal Value As BExSAPConnection)
            mConnection = Value

            If Value Is Nothing Then mFUGR.NCoDestination = Nothing _
              Else mFUGR.NCoDestination = mConnection.NCoDestination
        End Set

        Get
            Return mConnection
        End Get
    End Property


#End Region

    ''' <summary>
    ''' Calls the shared Prepare, which does nothing.
    ''' </summary>
    Public Sub InitPrepare() Implements IRSFEC.InitPrepare
        Prepare()
    End Sub

    Public Shared Sub Prepare()
        ' Stub
    End Sub

    '
    ' Integrates RFCs for all available BAPIs
    '
    Public Sub RSFEC_DATA_WRITE(ByRef E_SUBRC As Integer, ByRef I_T_DATA As RSFECTable) Implements IRSFEC.RSFEC_DATA_WRITE
        ' A Nothing table is replaced with an empty one and returned to the caller through ByRef,
        ' so the proxy is sent zero rows rather than null.
        If I_T_DATA Is Nothing Then
            I_T_DATA = New RSFECTable
        End If
        Try
            ' E_SUBRC is not inspected here; only an exception is routed to the error handler.
            pFUGR.RSFEC_DATA_WRITE(E_SUBRC, I_T_DATA)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

End Class 'RSFECrfc
