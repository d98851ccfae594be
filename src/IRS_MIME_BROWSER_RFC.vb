' Declares two remote operations that share the RSER_X_MIME_URLTable type, so file or folder lists
' from RS_BEX_MIME_GET_FOLDERS_FILES can be passed as cTMimes to RS_BEX_GET_MIMES.
Imports BExCommon.GlobalFunctions
Imports com.sap.bi.et.Communication.RS_MIME_BROWSER

Public Interface IRS_MIME_BROWSER_RFC

    Property SAPConnection() As BExSAPConnection

    Sub RS_BEX_MIME_GET_FOLDERS_FILES(ByVal iCheckAuthority As Boolean, _
                                      ByVal iFolderName As String, _
                                      ByRef eTFiles As RSER_X_MIME_URLTable, _
                                      ByRef eTFolders As RSER_X_MIME_URLTable, _
                                      ByRef eMaxMsgType As String, _
                                      ByRef eTMessages As BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' cTMimes is ByRef, so the table the caller passes may be altered or replaced by the call.
    ''' </summary>
    Sub RS_BEX_GET_MIMES(ByRef cTMimes As RSER_X_MIME_URLTable, _
                         ByRef eTMimeData As RSER_X_MIME_DATATable, _
                         ByRef eMaxMsgType As String, _
                         ByRef eTMessages As BICS_PROV_T_MESSAGE)

    Sub InitPrepare()
End Interface
