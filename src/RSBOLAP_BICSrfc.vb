' Forwards a request for OLAP statistics to one shared BExGeneratedRSBOLAP_BICS proxy, whose
' destination is set from the connection by the SAPConnection setter, and routes any exception to
' BExRfcErrorHandling.ThrowBExRfcException.
Imports com.sap.bi.et.Communication.RSBOLAP_BICS

Friend Class RSBOLAP_BICSrfc
    Implements IRSBOLAP_BICS

#Region " Connection Handling "

    Private Shared mConnection As BExSAPConnection
    Private Shared mFUGR As New BExGeneratedRSBOLAP_BICS
    Private Function pFUGR() As BExGeneratedRSBOLAP_BICS
        Return mFUGR
    End Function

    Public Property SAPConnection() As BExSAPConnection Implements IRSBOLAP_BICS.SAPConnection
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

    Public Sub InitPrepare() Implements IRSBOLAP_BICS.InitPrepare

    End Sub

    Public Shared Sub Prepare()
    End Sub
    Public Sub RSBOLAP_BICS_GET_OLAP_STATISTI(ByVal etMessage As BICS_PROV_MESSAGETable, ByVal etDataManager As RSDDSTATDMTable, ByVal etOlap As RSSTA_S_STATOLAPTable) Implements IRSBOLAP_BICS.RSBOLAP_BICS_GET_OLAP_STATISTI
        Try
            ' The tables are ByVal and are not replaced when Nothing, so the caller sees results
            ' only as changes to the table objects it passed in. The proxy takes the data manager
            ' table before the message table, and its last argument is always Nothing.
            pFUGR.RSBOLAP_BICS_GET_OLAP_STATISTI(etDataManager, etMessage, etOlap, Nothing)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub

End Class
