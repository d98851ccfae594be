Imports com.sap.bi.et.Communication.RS_MIME_BROWSER

''' <summary>
''' erp RFCs for the functionmodule RS_MIME_BROWSER
''' </summary>
Public Class RS_MIME_BROWSER_RFCrfc
	' defines the interface methods
	Implements IRS_MIME_BROWSER_RFC

	''' <summary>
	''' Represents the nco connection to the erp sytem used to access the fm
	''' </summary>
	Private Shared mConnection As BExSAPConnection

	''' <summary>
	'''  The FUGR wrapper class
	''' </summary>
	Private Shared mFUGR As New BExGeneratedRS_MIME_BROWSER

	''' <summary>
	''' Provides access to the function group which implements the FMs
	''' </summary>
	''' <value>mFUGR</value>
	''' <returns>mFUGR</returns>
	Private Function pFUGR() As BExGeneratedRS_MIME_BROWSER
		' Both mFUGR and mConnection are Shared, so a connection set through one instance is
		' the one every instance returns and calls with.
		Return mFUGR
	End Function

	''' <summary>
	''' Represents the nco connection to the erp sytem used to access the fm
	''' </summary>
	''' <value>value</value>
	''' <returns>mConnection</returns>
	Public Property SAPConnection() As BExSAPConnection Implements IRS_MIME_BROWSER_RFC.SAPConnection
		Get
			Return mConnection
		End Get
		Set(ByVal value As BExSAPConnection)
			mConnection = value
			' remove or change the connection
			If value Is Nothing Then
				mFUGR.NCoDestination = Nothing
			Else
				' The destination is taken from the connection at assignment time; set the
				' property again if that connection's destination changes.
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
	Public Sub InitPrepare() Implements IRS_MIME_BROWSER_RFC.InitPrepare
		Prepare()
	End Sub
	''' <summary>empty implementation to achieve compatibility with BICS_PROV_RFCRFCX</summary>
	''' <remarks>
	''' This function makes no remote function call. This shared function is implemented 
	''' in order to make the class BICS_PROV_RFCRFC compatible to the class BICS_PROV_RFCRFCX 
	''' since NW_RFC is defined as Class  NW_RFCX in the interface.
	''' </remarks>
	Public Shared Sub Prepare()
		Dim lDummy As New BICS_PROV_T_MESSAGE
		' simulate the Prepare that clears the message table.
		lDummy.Clear()
	End Sub


	''' <summary>
	''' wrapped RFC
	''' </summary>
	Public Sub RS_BEX_GET_MIMES(ByRef cTMimes As RSER_X_MIME_URLTable, _
                                   ByRef eTMimeData As RSER_X_MIME_DATATable, _
                                   ByRef eMaxMsgType As String, _
                                   ByRef eTMessages As BICS_PROV_T_MESSAGE) Implements IRS_MIME_BROWSER_RFC.RS_BEX_GET_MIMES
		' cTMimes is both sent and returned; a missing list becomes an empty one, and the
		' caller's reference then points at that table.
		If cTMimes Is Nothing Then cTMimes = New RSER_X_MIME_URLTable
		' Any content table the caller passed in is discarded.
		eTMimeData = New RSER_X_MIME_DATATable
		If eTMessages Is Nothing Then eTMessages = New BICS_PROV_T_MESSAGE
		Try
			' Order follows the generated signature, not this method's.
			pFUGR.RS_BEX_GET_MIMES(eMaxMsgType, _
									cTMimes, _
									eTMessages, _
									eTMimeData)
		Catch lExc As Exception
			Call BExRfcErrorHandling.ThrowBExRfcException(lExc)
		End Try
	End Sub


	''' <summary>
	''' wrapped RFC
	''' </summary>
       Public Sub RS_BEX_MIME_GET_FOLDERS_FILES(ByVal iCheckAuthority As Boolean, _
                                         ByVal iFolderName As String, _
                                         ByRef eTFiles As RSER_X_MIME_URLTable, _
                                         ByRef eTFolders As RSER_X_MIME_URLTable, _
                                         ByRef eMaxMsgType As String, _
                                         ByRef eTMessages As BICS_PROV_T_MESSAGE) Implements IRS_MIME_BROWSER_RFC.RS_BEX_MIME_GET_FOLDERS_FILES
           ' File and folder lists always start as new tables.
           eTFiles = New RSER_X_MIME_URLTable
           eTFolders = New RSER_X_MIME_URLTable
           If eTMessages Is Nothing Then eTMessages = New BICS_PROV_T_MESSAGE
           Try
               ' True becomes the flag "X" and False a blank; the folder name is passed as given.
               pFUGR.RS_BEX_MIME_GET_FOLDERS_FILES(IIf(iCheckAuthority, "X", ""), _
                      iFolderName, _
                      eMaxMsgType, _
                      eTFiles, _
                      eTFolders, _
                      eTMessages)

           Catch lExc As Exception
               Call BExRfcErrorHandling.ThrowBExRfcException(lExc)
           End Try
       End Sub


End Class
