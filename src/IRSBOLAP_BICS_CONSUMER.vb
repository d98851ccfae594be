' Declares a connection-bound contract for getting a view definition, either as raw bytes through
' a Sub or as an XmlDocument through a Function. System.Xml is imported for that return type.
Imports com.sap.bi.et.Common
Imports System.Xml

Public Interface IRSBOLAP_BICS_CONSUMER
	Property SAPConnection() As BExSAPConnection
       Sub InitPrepare()
       Sub BICS_CONS_GET_VIEW_DEFINITION(ByVal iApplySampleVariables As String, ByRef eDefinition As Byte(), ByRef eMaxMessageType As String, ByRef eHasInputVariables As String, ByRef eRequiresVariableInput As String, ByRef etMessage As RSBOLAP_BICS_CONSUMER.BICS_PROV_MESSAGETable, ByRef itServiceDescProperties As RSBOLAP_BICS_CONSUMER.RSBOLAP_S_NAME_VALUETable, ByRef itStatisticInfo As RSBOLAP_BICS_CONSUMER.RSSTA_S_EVENTINPUTTable)
       ''' <summary>
       ''' The trailing Optional ByRef Booleans default to False, so callers may omit them; the Sub
       ''' above returns the same flags as Strings instead.
       ''' </summary>
       Function BICS_GET_Serialized_Queryview(ByVal iQueryname As String, ByVal iType As String, ByRef eMaxMessageType As String, ByRef etMessage As RSBOLAP_BICS_CONSUMER.BICS_PROV_MESSAGETable, Optional ByVal iReplaceMustVariables As Boolean = True, Optional ByRef eHasInputVariables As Boolean = False, Optional ByRef eRequiresVariableInput As Boolean = False) As XmlDocument
   End Interface
