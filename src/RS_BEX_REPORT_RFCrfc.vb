Imports com.sap.bi.et.Communication.RS_BEX_REPORT

''' <summary>
''' erp RFCs for the functionmodule RS_BEX_REPORT
''' </summary>
Public Class RS_BEX_REPORT_RFCrfc
	' defines the interface methods
	Implements IRS_BEX_REPORT_RFC

	''' <summary>
	''' Represents the nco connection to the erp sytem used to access the fm
	''' </summary>
	Private mConnection As BExSAPConnection

	''' <summary>
	'''  The FUGR wrapper class
	''' </summary>
	Private mFUGR As New BExGeneratedRS_BEX_REPORT

	''' <summary>
	''' Provides access to the function group which implements the FMs
	''' </summary>
	''' <value>mFUGR</value>
	''' <returns>mFUGR</returns>
	Private Function pFUGR() As BExGeneratedRS_BEX_REPORT
		' Each instance has its own wrapper, so it calls the destination of its own connection.
		Return mFUGR
	End Function

	''' <summary>
	''' Represents the nco connection to the erp sytem used to access the fm
	''' </summary>
	''' <value>value</value>
	''' <returns>mConnection</returns>
	Public Property SAPConnection() As BExSAPConnection Implements IRS_BEX_REPORT_RFC.SAPConnection
		Get
			Return mConnection
		End Get
		Set(ByVal value As BExSAPConnection)
			mConnection = value
			' remove or change the connection
			If value Is Nothing Then
				mFUGR.NCoDestination = Nothing
			Else
				' The destination is read from the connection at this moment; if that
				' connection later changes destination, set this property again.
				mFUGR.NCoDestination = mConnection.NCoDestination
			End If
		End Set
	End Property


	''' <summary>redirect implementation for NetWeaver DataProviders</summary>
	''' <remarks>
	''' This function makes no remote function call. This shared function is implemented 
	''' in order to make the class BICS_PROV_RFCRFC compatible to the class BICS_PROV_RFCRFCX 
	''' since NW_RFC is defined as Class  NW_RFCX in the interface.
	''' </remarks>
	Public Sub InitPrepare() Implements IRS_BEX_REPORT_RFC.InitPrepare
		Prepare()
	End Sub
	''' <summary>empty implementation to achieve compatibility with BICS_PROV_RFCRFCX</summary>
	''' <remarks>
	''' This function makes no remote function call. This shared function is implemented 
	''' in order to make the class BICS_PROV_RFCRFC compatible to the class BICS_PROV_RFCRFCX 
	''' since NW_RFC is defined as Class  NW_RFCX in the interface.
	''' </remarks>
	Public Shared Sub Prepare()
		' Only a local table is created and cleared; nothing is stored and no remote call is
		' made.
		Dim lDummy As New BICS_PROV_T_MESSAGE
		' simulate the Prepare that clears the message table.
		lDummy.Clear()
	End Sub


	''' <summary>
	''' wrapped RFC
	''' </summary>
	Public Sub RS_BEX_REPORT_LOAD_RFC(ByVal iParamsIn As RSER_IPAR_OBJGET, _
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
                                   ByRef eMaxMsgType As String) Implements IRS_BEX_REPORT_RFC.RS_BEX_REPORT_LOAD_RFC
		' A missing input structure becomes an empty one so the generated call always receives
		' an object.
		If iParamsIn Is Nothing Then iParamsIn = New RSER_IPAR_OBJGET
		' Output structures other than the message table are always replaced, discarding
		' whatever the caller passed in.
		eReportHeader = New RSER_X_HEADER
		eReportText = New RSER_X_TEXT
		eErptTexts = New RSER_X_ERPTTEXTSTable
		eDataProvXRef = New RSER_X_ERPTXREFTable
		eParamsOut = New RSER_EPAR_OBJGET
		' An existing message table is handed on as is rather than replaced.
		If eTMessages Is Nothing Then eTMessages = New BICS_PROV_T_MESSAGE
		Try
			' Arguments follow the generated method's parameter order, not this method's.
			' Several are Strings, so a swapped pair would still compile.
			pFUGR.RS_BEX_REPORT_LOAD_RFC(iParamsIn, _
									eMaxMsgType, _
                                       eReportDesignXML, _
									eReportHeader, _
                                       eReportRuntimeXML, _
									eReportText, _
									eReportVersion, _
									eParamsOut, _
									eSubrc, _
									eErptTexts, _
									eTMessages, _
									eDataProvXRef)
		Catch lExc As Exception
			Call BExRfcErrorHandling.ThrowBExRfcException(lExc)
		End Try
	End Sub

	''' <summary>
	''' wrapped RFC
	''' </summary>
	Public Sub RS_BEX_REPORT_SAVE_RFC(ByVal iReportDesignXML As String, _
                                 ByVal iReportRuntimeXML As String, _
                                 ByVal iReportHeader As RSER_X_HEADER, _
                                 ByVal iText As RSER_X_TEXT, _
                                 ByVal iErptTexts As RSER_X_ERPTTEXTSTable, _
                                 ByVal iParamsIn As RSER_IPAR_OBJSET, _
                                 ByVal iReportVersion As String, _
                                 ByRef eSubrc As Integer, _
                                 ByRef eMaxMsgType As String, _
                                 ByRef eTMessages As BICS_PROV_T_MESSAGE, _
                                 ByRef eDataProvXRef As RSER_X_ERPTXREFTable) Implements IRS_BEX_REPORT_RFC.RS_BEX_REPORT_SAVE_RFC
		' Null structures become empty ones; the XML and version strings are passed as given,
		' including Nothing.
		If iReportHeader Is Nothing Then iReportHeader = New RSER_X_HEADER
		If iText Is Nothing Then iText = New RSER_X_TEXT
		If iErptTexts Is Nothing Then iErptTexts = New RSER_X_ERPTTEXTSTable
		If iParamsIn Is Nothing Then iParamsIn = New RSER_IPAR_OBJSET
		If eTMessages Is Nothing Then eTMessages = New BICS_PROV_T_MESSAGE
		Try
			pFUGR.RS_BEX_REPORT_SAVE_RFC(iReportDesignXML, _
			iReportHeader, _
               iReportRuntimeXML, _
			iReportVersion, _
			iParamsIn, _
			iText, _
			eMaxMsgType, _
			eSubrc, _
			eTMessages, _
			iErptTexts, _
			eDataProvXRef)
		Catch lExc As Exception
			Call BExRfcErrorHandling.ThrowBExRfcException(lExc)
		End Try
	End Sub


	''' <summary>
	''' wrapped RFC
	''' </summary>
       Public Sub RS_BEX_REPORT_BICS_XML_GET(ByVal iApplySampleVariables As String, _
                                      ByRef eDefinition() As Byte, _
                                      ByRef eMaxMessageType As String, _
                                      ByRef eHasInputVariables As String, _
                                      ByRef eRequiresVariableInput As String, _
                                      ByRef etMessage As BICS_PROV_T_MESSAGE, _
                                      ByRef itServiceDescProperties As RSER_X_QUERY_NAMETable) Implements IRS_BEX_REPORT_RFC.RS_BEX_REPORT_BICS_XML_GET
           If etMessage Is Nothing Then etMessage = New BICS_PROV_T_MESSAGE
           If itServiceDescProperties Is Nothing Then itServiceDescProperties = New RSER_X_QUERY_NAMETable
           Try
               ' eHasInputVariables comes before eMaxMessageType here, the reverse of this
               ' method's order, and both are Strings.
               pFUGR.RS_BEX_REPORT_BICS_XML_GET(iApplySampleVariables, _
               eDefinition, _
               eHasInputVariables, _
               eMaxMessageType, _
               eRequiresVariableInput, _
               etMessage, _
               itServiceDescProperties)
           Catch lExc As Exception
               Call BExRfcErrorHandling.ThrowBExRfcException(lExc)
           End Try
       End Sub

       ''' <summary>
       ''' Makes RFC call 'RS_BEX_REPORT_BICS_XML_GET'. The definition is serialized to a XmlDocument
       ''' </summary>
       ''' <param name="iQueryname">Technical name of the view or query </param>
       ''' <param name="iType">Type, 'QUERY' or 'VIEW'</param>
       ''' <param name="etMessage">RFC return message</param>
       ''' <returns>Definition of query in XML definitions.</returns>
       Public Function GET_Serialized_Queryview(ByVal iQueryname As String, _
                                        ByVal iType As String, _
                                        ByRef eMaxMessageType As String, _
                                        ByRef etMessage As BICS_PROV_T_MESSAGE, _
                                        ByVal iReplaceMustVariables As Boolean) As System.Xml.XmlDocument Implements IRS_BEX_REPORT_RFC.GET_Serialized_Queryview

           Dim lITServiceDescProperties As New RSER_X_QUERY_NAMETable
           Dim lQueryNameEntry As New RSER_X_QUERY_NAME
           Dim lDefinition() As Byte
           Dim lReturnValue As New Xml.XmlDocument

           If etMessage Is Nothing Then etMessage = New BICS_PROV_T_MESSAGE
           ' NAME carries the type, 'QUERY' or 'VIEW', and VALUE the technical name; the list
           ' holds only this entry.
           lQueryNameEntry.NAME = iType
           lQueryNameEntry.VALUE = iQueryname
           lITServiceDescProperties.Add(lQueryNameEntry)
           ' call RFC


           Try
               ' True becomes the flag "X" and False a blank. The two literal "" arguments fill
               ' ByRef slots, so the has-input-variables and requires-variable-input results are
               ' discarded.
               pFUGR.RS_BEX_REPORT_BICS_XML_GET(IIf(iReplaceMustVariables, "X", ""), lDefinition, "", eMaxMessageType, "", etMessage, lITServiceDescProperties)
           Catch lex As Exception
               Call BExRfcErrorHandling.ThrowBExRfcException(lex)
           End Try

           Dim lMemoryStream As IO.MemoryStream

           ' Three outcomes: Nothing returns an empty XmlDocument with no root, zero bytes return
           ' Nothing, any other content is parsed.
           If lDefinition IsNot Nothing Then
               If lDefinition.Length > 0 Then
                   lMemoryStream = New IO.MemoryStream(lDefinition)
                   ' Load reads the encoding from the bytes and throws XmlException on malformed
                   ' content, outside the shared error handler.
                   lReturnValue.Load(lMemoryStream)
               Else
                   lReturnValue = Nothing
               End If
           End If

           Return lReturnValue

       End Function


End Class
