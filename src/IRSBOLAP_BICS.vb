' Declares a connection-bound contract with an InitPrepare step and one statistics call that takes
' three tables ByVal.
Imports com.sap.bi.et.Common

Public Interface IRSBOLAP_BICS
	Property SAPConnection() As BExSAPConnection
       Sub RSBOLAP_BICS_GET_OLAP_STATISTI(ByVal etMessage As RSBOLAP_BICS.BICS_PROV_MESSAGETable, ByVal etDataManager As RSBOLAP_BICS.RSDDSTATDMTable, ByVal etOlap As RSBOLAP_BICS.RSSTA_S_STATOLAPTable)
       Sub InitPrepare()
   End Interface
