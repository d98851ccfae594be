' Asks a backend, through remote function calls, to build web addresses for reporting objects, and
' optionally opens them in the default browser. Each public Construct method passes its inputs to
' a private InBackend method. That method calls RSWAD_URL_GET with an action code from
' GET_URL_ACTION, catches BExRfcException and returns Nothing on such a failure. The Launch and
' Export methods call a Construct method and open the result only when it is non-empty. GetDocuUrl
' uses a separate call and keeps its answers in a shared Hashtable that lasts for the life of the
' process.
Imports com.sap.bi.et.common
Imports com.sap.bi.et.common.BExObjects
Public Class BExURLServices

    ''' <summary>
    ''' GetDocuUrl sends the member name in upper case as the topic, so renaming a member changes
    ''' the topic the backend receives: XLAGeneral is sent as "XLAGENERAL".
    ''' </summary>
    Public Enum BExTopic
        QDGeneral
        XLAGeneral
        XLASystemInfo
        XLAGlobalSettings
        XLAChaProperties
        XLAQueryProperties
        XLADesignButton
        XLAError
        XLAKyfProperties
        XLADesignNavPane
        XLADesignGrid
        XLADesignDropDown
        XLADesignCondition
        XLADesignException
        XLADesignFilter
        XLADesignText
        XLADesignRADIO
        XLADesignMessage
        XLADesignCheckbox
        XLADesignDataProv
        XLADesignWorkbook
        XLACondition
        RDesignerGeneral
        WADGeneral
        SELGeneral
        SELMainDialog
        SELSettingsDialog
        SELSearchView
    End Enum

    ''' <summary>
    ''' Action codes passed as the first argument of RSWAD_URL_GET. The backend chooses which kind
    ''' of address to build from this value.
    ''' </summary>
    Public Class GET_URL_ACTION
        Public Const cACTION_CONSTRUCT_START_URL As String = "CONSTRUCT_START_URL"
        Public Const cACTION_CONSTRUCT_START_URL_3x As String = "CONSTRUCT_START_URL_3x"
        Public Const cACTION_CONSTRUCT_BROADCAST_START_URL As String = "CONSTRUCT_BROADCAST_START_URL"
        Public Const cACTION_CONSTRUCT_EXPORT_INTO_PORTAL_URL As String = "CONSTRUCT_PORTAL_EXPORT_URL"
    End Class

    ''' <summary>
    ''' Wraps another exception under the fixed message "AbapException" and keeps the wrapped one as
    ''' the inner exception. The constructor is Friend, so only code in the same assembly can create
    ''' it.
    ''' </summary>
    Public Class CommunicationError
        Inherits Exception

        Friend Sub New(ByVal iException As System.Exception)
            MyBase.New("AbapException", iException)
        End Sub
    End Class


    Private Declare Function ShellExecute Lib "shell32" Alias "ShellExecuteA" (ByVal hWnd As Integer, ByVal iOperation As String, ByVal iFile As String, ByVal iParameters As String, ByVal iDirectory As String, ByVal iShowCmd As Short) As Integer
    'ShellExecute returns > 32 if successful

    Private Shared psDocuUrl As New Hashtable


    ''' <summary>
    ''' Unlike the other Construct methods, e_subrc defaults to -99 here, so a caller that omits it
    ''' passes -99 instead of 0.
    ''' </summary>
    Public Shared Function ConstructURL3x(Optional ByVal iService As UrlService = UrlService.HttpxBExDefault, _
                                            Optional ByVal iSuffix As String = "", _
                                            Optional ByRef e_subrc As Integer = -99, _
                                            Optional ByRef e_max_message_type As String = "", _
                                            Optional ByRef e_t_messages As RSWAD.BICS_PROV_T_MESSAGE = Nothing, _
                                            Optional ByRef e_exception As Exception = Nothing _
                                            ) As String

        ' The suffix goes to the backend unchanged; no leading "&" is stripped here.
        Return ConstructURL3xInBackend(iService, iSuffix, e_subrc, e_max_message_type, e_t_messages, e_exception)
    End Function

    Public Shared Function LaunchObjectInBrowser(ByVal iObjType As BExObjectType, _
                                                 ByVal iTechname As String, _
                                                 Optional ByVal iAdditionalQueryString As String = "", _
                                                 Optional ByRef e_subrc As Integer = Nothing, _
                                                 Optional ByRef e_max_message_type As String = "", _
                                                 Optional ByRef e_t_messages As RSWAD.BICS_PROV_T_MESSAGE = Nothing _
                                                 ) As Boolean

        Dim lURL As String
        ' If an RFC failure occurs, ConstructStartURL returns Nothing. In Visual Basic, Nothing
        ' compares equal to String.Empty, so the check below treats a failure and an empty answer
        ' the same way and returns False without starting a browser.
        lURL = ConstructStartURL(iObjType, iTechname, iAdditionalQueryString, e_subrc, e_max_message_type, e_t_messages)
        If lURL = Nothing OrElse lURL = String.Empty Then
            Return False
        Else
            Return LaunchWebBrowser(lURL)
        End If
    End Function

    Public Shared Function LaunchBroadcasterForObjectInBrowser(ByVal iObjType As BExObjectType, _
                                                               ByVal iTEchname As String, _
                                                               Optional ByVal iAdditionalQueryString As String = "", _
                                                               Optional ByRef e_subrc As Integer = Nothing, _
                                                               Optional ByRef e_max_message_type As String = "", _
                                                               Optional ByRef e_t_messages As RSWAD.BICS_PROV_T_MESSAGE = Nothing, _
                                                               Optional ByRef e_exception As Exception = Nothing _
                                                               ) As Boolean

        Dim lURL As String
        ' A call to ConstructBroadCastStartURL; Visual Basic names are case-insensitive. The
        ' e_exception argument lets the caller see the RFC exception behind a False result.
        lURL = ConstructBroadcastStartURL(iObjType, iTEchname, iAdditionalQueryString, e_subrc, e_max_message_type, e_t_messages, e_exception)
        If lURL = Nothing OrElse lURL = String.Empty Then
            Return False
        Else
            Return LaunchWebBrowser(lURL)
        End If
    End Function

    Public Shared Function ExportObjectIntoPortalContentDirectory(ByVal iObjType As BExObjectType, _
                                                               ByVal iTEchname As String, _
                                                               Optional ByVal iAdditionalQueryString As String = "", _
                                                               Optional ByRef e_subrc As Integer = Nothing, _
                                                               Optional ByRef e_max_message_type As String = "", _
                                                               Optional ByRef e_t_messages As RSWAD.BICS_PROV_T_MESSAGE = Nothing, _
                                                               Optional ByRef e_exception As Exception = Nothing _
                                                               ) As Boolean

        Dim lURL As String
        ' The portal export is also done by opening a URL in the browser. True only means the
        ' shell accepted the address; it says nothing about whether the export itself succeeded.
        lURL = ConstructExportObjectintoPortalContentDirectoryURL(iObjType, iTEchname, iAdditionalQueryString, e_subrc, e_max_message_type, e_t_messages, e_exception)
        If lURL = Nothing OrElse lURL = String.Empty Then
            Return False
        Else
            Return LaunchWebBrowser(lURL)
        End If
    End Function

    Public Shared Function ConstructStartURL(ByVal iObjType As BExObjectType, _
                                             ByVal iTechname As String, _
                                             Optional ByVal iAdditionalQueryString As String = "", _
                                             Optional ByRef e_subrc As Integer = Nothing, _
                                           Optional ByRef e_max_message_type As String = "", _
                                           Optional ByRef e_t_messages As RSWAD.BICS_PROV_T_MESSAGE = Nothing, _
                                           Optional ByRef e_exception As Exception = Nothing _
                                           ) As String

        ' Removes only one leading ampersand before the string is sent as the suffix: "&VAR=1"
        ' becomes "VAR=1", but "&&x" becomes "&x".
        If iAdditionalQueryString <> String.Empty AndAlso iAdditionalQueryString.StartsWith("&") Then
            System.Diagnostics.Trace.WriteLine("BExURLServices.ConstructStartURL: Invalid Query String: " & iAdditionalQueryString)
            iAdditionalQueryString = iAdditionalQueryString.Substring(1)
        End If
        Return ConstructStartURLInBackend(iObjType, iTechname, iAdditionalQueryString, e_subrc, e_max_message_type, e_t_messages, e_exception)
    End Function

    ''' <summary>
    ''' Passes the additional query string through without the leading-"&amp;" check that
    ''' ConstructStartURL and the portal export variant apply.
    ''' </summary>
    Public Shared Function ConstructBroadCastStartURL(ByVal iObjType As BExObjectType, _
                                             ByVal iTechname As String, _
                                             Optional ByVal iAdditionalQueryString As String = "", _
                                             Optional ByRef e_subrc As Integer = Nothing, _
                                           Optional ByRef e_max_message_type As String = "", _
                                           Optional ByRef e_t_messages As RSWAD.BICS_PROV_T_MESSAGE = Nothing, _
                                           Optional ByRef e_exception As Exception = Nothing _
                                           ) As String

        Return ConstructBroadCastStartURLInBackend(iObjType, iTechname, iAdditionalQueryString, e_subrc, e_max_message_type, e_t_messages, e_exception)
    End Function

    Public Shared Function ConstructExportObjectintoPortalContentDirectoryURL(ByVal iObjType As BExObjectType, _
                                             ByVal iTechname As String, _
                                             Optional ByVal iAdditionalQueryString As String = "", _
                                             Optional ByRef e_subrc As Integer = Nothing, _
                                           Optional ByRef e_max_message_type As String = "", _
                                           Optional ByRef e_t_messages As RSWAD.BICS_PROV_T_MESSAGE = Nothing, _
                                           Optional ByRef e_exception As Exception = Nothing _
                                           ) As String


        ' The same single-ampersand trimming as in ConstructStartURL, applied before the export
        ' request is built.
        If iAdditionalQueryString <> String.Empty AndAlso iAdditionalQueryString.StartsWith("&") Then
            System.Diagnostics.Trace.WriteLine("BExURLServices.ConstructStartURL: Invalid Query String: " & iAdditionalQueryString)
            iAdditionalQueryString = iAdditionalQueryString.Substring(1)
        End If
        Return ConstructExportObjectintoPortalContentDirectoryURLInBackend(iObjType, iTechname, iAdditionalQueryString, e_subrc, e_max_message_type, e_t_messages, e_exception)
    End Function


    ''' <summary>
    ''' Returns the documentation address for a topic. The backend is asked only on the first
    ''' request for that topic; later requests are answered from psDocuUrl. Message output from that
    ''' first call reaches e_t_messages, but e_max_message_type is never set here.
    ''' </summary>
    Public Shared Function GetDocuUrl(ByVal iTopic As BExTopic, _
                                      Optional ByRef e_max_message_type As String = "", _
                                      Optional ByRef e_t_messages As RSR_XLS_RFC.BICS_PROV_T_MESSAGE = Nothing _
                                      ) As String
        ' Request parameters are APPLICATION=SERVICES, CMD=DOCU_URL and the topic. Their
        ' serialized form comes from BExParameter.ToString.
        Dim lParameter As New BExParameter
        Dim lTopic As String
        Dim lUrl As String

        If Not psDocuUrl.Contains(iTopic) Then
            lTopic = iTopic.ToString.ToUpper
            lParameter.Add("APPLICATION", "SERVICES")
            lParameter.Add("CMD", "DOCU_URL")
            lParameter.Add("TOPIC", lTopic)
            Try
                ' An RFC failure propagates to the caller, and nothing is cached, so the next call
                ' for the same topic asks the backend again.
                CommunicationFactory.RSR_XLS_RFC.RSR_NET_INTERFACE(lParameter.ToString, lUrl, Nothing, e_t_messages, Nothing)
            Catch ex As BExRfcException
                Throw ex
            End Try
            ' An empty answer is replaced by a fixed fallback address. That fallback is then
            ' cached like any other answer, so the backend is not asked again for this topic.
            If lUrl = "" Then
                lUrl = "http://www.bi-vendor.example"
            End If
            ' Removes this industry parameter text wherever it occurs in the address before
            ' caching. Separators around it are left in place.
            lUrl = lUrl.Replace("IWB_INDUSTRY=SAP_BW", "")
            psDocuUrl.Add(iTopic, lUrl)
        End If
        Return CType(psDocuUrl.Item(iTopic), String)
    End Function

    ''' <summary>
    ''' Opens the address with the shell "open" verb, so the user's default handler for the URL is
    ''' used. A window handle of 0 means no owner window; a show command of 1 means a normally shown
    ''' window.
    ''' </summary>
    Private Shared Function LaunchWebBrowser(ByVal iUrl As String) As Boolean
        Dim lRetVal As Integer
        lRetVal = ShellExecute(0, "open", iUrl, String.Empty, String.Empty, 1)
        Return lRetVal > 32
    End Function

    ''' <summary>
    ''' Built from the connection's WebDynpro prefix on every read, with no caching. The redirect
    ''' target is percent-encoded because it is sent as a query parameter to the logon servlet.
    ''' </summary>
    Public Shared ReadOnly Property PlanningWorkbenchUrl() As String
        Get
            Return CommunicationFactory.SAPConnection.WebDynproUrlPrefix + "/logon/logonServlet?redirectURL=%2Fwebdynpro%2Fdispatcher%2Fsap.com%2Fbi%7Eplan%7Eworkbench1%2FModeler"
        End Get
    End Property

    ''' <summary>
    ''' Info class and technical name are sent empty, so the backend identifies the 3.x service from
    ''' the action code, the service name and the suffix alone.
    ''' </summary>
    Private Shared Function ConstructURL3xInBackend(ByVal iService As UrlService, _
                                                    ByVal iSuffix As String, _
                                                    Optional ByRef e_subrc As Integer = Nothing, _
                                                    Optional ByRef e_max_message_type As String = "", _
                                                    Optional ByRef e_t_messages As RSWAD.BICS_PROV_T_MESSAGE = Nothing, _
                                                    Optional ByRef e_exception As Exception = Nothing _
                                                        ) As String

        Const lACTION As String = BExURLServices.GET_URL_ACTION.cACTION_CONSTRUCT_START_URL_3x
        Dim lInfoclass As String = String.Empty
        Dim lTECHNAME As String = String.Empty
        Dim lSUFFIX As String = iSuffix
        Const lSERVICE As String = "CONSTRUCT_START_URL_3X"
        Const lOBJTYPE As String = ""
        Dim lURL As String = String.Empty


        ' Gives the remote call a message table to fill when the caller did not supply one. The
        ' new table is written back through ByRef, so the caller also receives it.
        If e_t_messages Is Nothing Then
            e_t_messages = New RSWAD.BICS_PROV_T_MESSAGE
        End If
        Try
            ' On success, returns the URL the call leaves in lURL, which may be empty. e_subrc and
            ' e_max_message_type carry the backend's status to the caller.
            CommunicationFactory.RSWAD.RSWAD_URL_GET(lACTION, lInfoclass, lTECHNAME, lSUFFIX, lSERVICE, lOBJTYPE, lURL, e_subrc, e_max_message_type, e_t_messages)
            Return lURL
        Catch myRfcException As com.sap.bi.et.Communication.BExRfcException
            System.Diagnostics.Trace.WriteLine("BExURLServices.ConstructBroadCastStartURLInBackend: " & myRfcException.Message)
            ' Nothing signals failure. Callers check for Nothing or empty before launching a
            ' browser, and the exception itself is handed back through e_exception.
            lURL = Nothing
            e_exception = myRfcException
            Return lURL
        End Try

    End Function

    Private Shared Function ConstructBroadCastStartURLInBackend(ByVal iObjType As BExObjectType, _
                                             ByVal iTechname As String, _
                                             Optional ByVal iAdditionalQueryString As String = "", _
                                             Optional ByRef e_subrc As Integer = Nothing, _
                                           Optional ByRef e_max_message_type As String = "", _
                                           Optional ByRef e_t_messages As RSWAD.BICS_PROV_T_MESSAGE = Nothing, _
                                           Optional ByRef e_exception As Exception = Nothing _
                                           ) As String

        Const lACTION As String = BExURLServices.GET_URL_ACTION.cACTION_CONSTRUCT_BROADCAST_START_URL
        ' The object type is converted to its string form and sent as the info class. The
        ' technical name identifies the object within that class.
        Dim lInfoclass As String = BExObjects.BExObjectConversions.ObjType2ObjTypeString(iObjType)
        Dim lTECHNAME As String = iTechname
        Dim lSUFFIX As String = String.Empty
        Const lSERVICE As String = "BROADCASTER_START"
        Const lOBJTYPE As String = ""
        Dim lURL As String = String.Empty


        If e_t_messages Is Nothing Then
            e_t_messages = New RSWAD.BICS_PROV_T_MESSAGE
        End If
        Try
            ' The caller's query string becomes the suffix, unchanged.
            lSUFFIX = iAdditionalQueryString
            ' Service BROADCASTER_START together with the broadcast action code selects the
            ' broadcaster start address.
            CommunicationFactory.RSWAD.RSWAD_URL_GET(lACTION, lInfoclass, lTECHNAME, lSUFFIX, lSERVICE, lOBJTYPE, lURL, e_subrc, e_max_message_type, e_t_messages)
            Return lURL
        Catch myRfcException As com.sap.bi.et.Communication.BExRfcException
            System.Diagnostics.Trace.WriteLine("BExURLServices.ConstructBroadCastStartURLInBackend: " & myRfcException.Message)
            lURL = Nothing
            e_exception = myRfcException
            Return lURL
        End Try
    End Function


    Private Shared Function ConstructExportObjectintoPortalContentDirectoryURLInBackend(ByVal iObjType As BExObjectType, _
                                         ByVal iTechname As String, _
                                         Optional ByVal iAdditionalQueryString As String = "", _
                                         Optional ByRef e_subrc As Integer = Nothing, _
                                       Optional ByRef e_max_message_type As String = "", _
                                       Optional ByRef e_t_messages As RSWAD.BICS_PROV_T_MESSAGE = Nothing, _
                                       Optional ByRef e_exception As Exception = Nothing _
                            ) As String

        ' This request differs from the broadcast request only in its action code. Service name,
        ' info class, technical name and suffix are filled the same way.
        Const lACTION As String = BExURLServices.GET_URL_ACTION.cACTION_CONSTRUCT_EXPORT_INTO_PORTAL_URL
        Dim lInfoclass As String = BExObjects.BExObjectConversions.ObjType2ObjTypeString(iObjType)
        Dim lTECHNAME As String = iTechname
        Dim lSUFFIX As String = String.Empty
        Const lSERVICE As String = "BROADCASTER_START"
        Const lOBJTYPE As String = ""
        Dim lURL As String = String.Empty


        ' Ensures the remote call has a message table; the table is returned to the caller through
        ' ByRef.
        If e_t_messages Is Nothing Then
            e_t_messages = New RSWAD.BICS_PROV_T_MESSAGE
        End If
        Try
            lSUFFIX = iAdditionalQueryString
            ' The backend chooses the portal export address from the action code. The result is
            ' returned as given, and may be empty.
            CommunicationFactory.RSWAD.RSWAD_URL_GET(lACTION, lInfoclass, lTECHNAME, lSUFFIX, lSERVICE, lOBJTYPE, lURL, e_subrc, e_max_message_type, e_t_messages)
            Return lURL
        Catch myRfcException As com.sap.bi.et.Communication.BExRfcException
            System.Diagnostics.Trace.WriteLine("BExURLServices.ConstructBroadCastStartURLInBackend: " & myRfcException.Message)
            lURL = Nothing
            e_exception = myRfcException
            Return lURL
        End Try
    End Function

    Private Shared Function ConstructStartURLInBackend(ByVal iObjType As BExObjectType, _
                                        ByVal iTechname As String, _
                                        ByVal iAdditionalQueryString As String, _
                                        Optional ByRef e_subrc As Integer = Nothing, _
                                        Optional ByRef e_max_message_type As String = "", _
                                        Optional ByRef e_t_messages As RSWAD.BICS_PROV_T_MESSAGE = Nothing, _
                                        Optional ByRef e_exception As Exception = Nothing _
                                      ) As String

        ' The only backend request here where the service and object type are sent as empty
        ' strings. The target is chosen from the action code, info class and technical name, and
        ' the query string is passed as the suffix.
        Const lACTION As String = BExURLServices.GET_URL_ACTION.cACTION_CONSTRUCT_START_URL
        Dim lInfoclass As String = BExObjects.BExObjectConversions.ObjType2ObjTypeString(iObjType)
        Dim lTECHNAME As String = iTechname
        Dim lSUFFIX As String = iAdditionalQueryString
        ' Declared as variables rather than constants like in the other InBackend methods.
        Dim lService As String = String.Empty
        Dim lOBJTYPE As String = String.Empty
        Dim lURL As String = String.Empty
        ' Creates the message table when the caller passed none, so the remote call always
        ' receives a table to fill.
        If e_t_messages Is Nothing Then
            e_t_messages = New RSWAD.BICS_PROV_T_MESSAGE
        End If
        Try
            CommunicationFactory.RSWAD.RSWAD_URL_GET(lACTION, lInfoclass, lTECHNAME, lSUFFIX, lService, lOBJTYPE, lURL, e_subrc, e_max_message_type, e_t_messages)
            Return lURL
        Catch myRfcException As com.sap.bi.et.Communication.BExRfcException
            System.Diagnostics.Trace.WriteLine("BExURLServices.ConstructStartUrlInBackend: " & myRfcException.Message)
            lURL = Nothing
            e_exception = myRfcException
            Return lURL
        End Try

    End Function


End Class
