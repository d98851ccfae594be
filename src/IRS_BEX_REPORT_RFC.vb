' Declares a report-oriented remote contract in which inputs are ByVal and only results are ByRef,
' so an implementation's writes to an input never reach the caller. Report load and save, a
' Byte-array definition fetch and one XmlDocument-returning Function share the SAPConnection
' property and InitPrepare.
Imports BExCommon.GlobalFunctions
Imports com.sap.bi.et.Communication.RS_BEX_REPORT
Imports System.Xml

Public Interface IRS_BEX_REPORT_RFC

    Property SAPConnection() As BExSAPConnection

    ''' <summary>
    ''' All request options arrive in the single ByVal iParams structure. The design and runtime XML
    ''' come back as separate strings.
    ''' </summary>
    Sub RS_BEX_REPORT_LOAD_RFC(ByVal iParams As RSER_IPAR_OBJGET, _
                                    ByRef eReportDesignXML As String, _
                          ByRef eReportRuntimeXML As String, _
                          ByRef eReportHeader As RSER_X_HEADER, _
                          ByRef eReportText As RSER_X_TEXT, _
                          ByRef eReportVersion As String, _
                          ByRef eErptTexts As RSER_X_ERPTTEXTSTable, _
                          ByRef eDataProvXRef As RSER_X_ERPTXREFTable, _
                          ByRef eSubrc As Integer, _
                          ByRef eParamsOut As RSER_EPAR_OBJGET, _
                          ByRef eTMessages As BICS_PROV_T_MESSAGE, _
                          ByRef eMaxMsgType As String)


    ''' <summary>
    ''' Takes as inputs the design XML, runtime XML, header, text and text-table types that
    ''' RS_BEX_REPORT_LOAD_RFC returns, so a loaded report can be passed straight back.
    ''' </summary>
    Sub RS_BEX_REPORT_SAVE_RFC(ByVal iReportDesignXML As String, _
                               ByVal iReportRuntimeXML As String, _
                     ByVal iReportHeader As RSER_X_HEADER, _
                     ByVal iText As RSER_X_TEXT, _
                     ByVal iErptTexts As RSER_X_ERPTTEXTSTable, _
                     ByVal iInParams As RSER_IPAR_OBJSET, _
                     ByVal iReportVersion As String, _
                     ByRef eSubrc As Integer, _
                     ByRef eMaxMsgType As String, _
                     ByRef eTMessages As BICS_PROV_T_MESSAGE, _
                     ByRef eDataProvXRef As RSER_X_ERPTXREFTable)


    ''' <summary>
    ''' Despite its i prefix, itServiceDescProperties is ByRef, so the call may replace it. Yes/no
    ''' answers such as eHasInputVariables are Strings.
    ''' </summary>
    Sub RS_BEX_REPORT_BICS_XML_GET(ByVal iApplySampleVariables As String, _
                                    ByRef eDefinition As Byte(), _
                                    ByRef eMaxMessageType As String, _
                                    ByRef eHasInputVariables As String, _
                                    ByRef eRequiresVariableInput As String, _
                                    ByRef etMessage As BICS_PROV_T_MESSAGE, _
                                    ByRef itServiceDescProperties As RSER_X_QUERY_NAMETable)

    ''' <summary>
    ''' The only Function in these interfaces. Its flag iReplaceMustVariables is a Boolean, unlike
    ''' the String flags elsewhere.
    ''' </summary>
    Function GET_Serialized_Queryview(ByVal iQueryname As String, _
                                      ByVal iType As String, _
                                      ByRef eMaxMessageType As String, _
                                      ByRef etMessage As BICS_PROV_T_MESSAGE, _
                                      ByVal iReplaceMustVariables As Boolean) As XmlDocument

    Sub InitPrepare()

End Interface
