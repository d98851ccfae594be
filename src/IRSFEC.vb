' Declares a connection-bound contract for writing a data table and getting back an Integer status
' ByRef.
Imports com.sap.bi.et.Common
Public Interface IRSFEC
	Property SAPConnection() As BExSAPConnection
	Sub InitPrepare()
       Sub RSFEC_DATA_WRITE(ByRef E_SUBRC As Integer, ByRef i_t_DATA As RSFEC.RSFECTable)
End Interface
