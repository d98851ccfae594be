Imports SAP.Middleware.Connector
Imports SAP.LogonControlEx
Imports System.IO
Imports System.Threading
Imports System.Xml.Serialization
Imports System.IO.IsolatedStorage
Imports com.sap.bi.et.common
Imports Microsoft.Win32
Imports System.Reflection

''' <summary>Factory for the communication classes.</summary>
''' <remarks>Default behaviour for logons:
''' If no SNC name specified and a logon ticket available, ticket will be used.
''' If SNC support and no logon ticket available, single sign on SNC will be used.
''' If SNC name but no SNC support on the frontend, you will get an error message (you can't logon by ticket or username and password).</remarks>
Public Class CommunicationFactory

#Region "Fields"
  ''' <summary>
  ''' These cached interfaces are reused only while their SAPConnection is the current psConnection.
  ''' A new logon makes the next getter rebind the same cached instance to the new connection.
  ''' </summary>
  Private Shared psRZX0 As IRZX0
  Private Shared psRZX2 As IRZX2
  Private Shared psRSWAD As IRSWAD
  Private Shared psRRXWS As IRRXWS
  Private Shared psRSAH As IRSAH
  Private Shared psRSR_XLS_RFC As IRSR_XLS_RFC
  Private Shared psRSOBJS_RFC_INTERFACE As IRSOBJS_RFC_INTERFACE
  Private Shared psSUNI As ISUNI
  ''' <summary>The one and only connection.</summary>
  ''' <history>
  ''' 01.07.2008      Check In
  ''' </history>
  Private Shared psConnection As BExSAPConnection
  ''' <summary>Communication method.</summary>
  ''' <history>
  ''' 09.07.2008 Chackt
  ''' </history>
  Private Shared psCommunicationMethod As BExCommunicationMethod
  ''' <summary>Is there a connection to backend?</summary>
  ''' <history>
  ''' 09.07.2008 Checked
  ''' 14.07.2011 Thread-Checked (re-check after changes of usage)
  '''             - no beginlogoff all login via communicationfactory
  ''' </history>
  Private Shared msConnected As Boolean = False
  ''' <summary>Is there getting loged on, logged off, new user?</summary>
  ''' <history>
  ''' 04.09.2009 Checked
  ''' </history>
  Private Shared msConnectionStateChanged As Boolean = True
  ''' <history>
  ''' 09.07.2008 Checked 2008 internally
  ''' </history>
  Private Shared psRS_BEX_REPORT_RFC As IRS_BEX_REPORT_RFC
  ''' <history>
  ''' 09.07.2008 Checked 2008 internally
  ''' </history>
  Private Shared psRS_MIME_BROWSER_RFC As IRS_MIME_BROWSER_RFC
  ''' <history>
  ''' 09.07.2008 Checked 2008 internally
  ''' </history>
  Private Shared psRSBOLAP_BICS_CONSUMER As IRSBOLAP_BICS_CONSUMER
  Private Shared psRSFECrfc As IRSFEC
  Private Shared psRSBOLAP_BICS As IRSBOLAP_BICS

  Private Shared psDefaultBrowser As String

  ''' <summary>Default browser on system</summary>
  ''' <history>
  ''' 09.07.2008 Checked 2008 internally
  ''' </history>
  Public Shared ReadOnly Property DefaultBrowser() As String
    Get
      ' The registry is read again on every access. The value is not cached between calls.
      psDefaultBrowser = GetDefaultBrowser()
      If psDefaultBrowser = String.Empty Then
        Return "IExplorer.exe"
      Else
        Return psDefaultBrowser
      End If
    End Get
  End Property

  Private Shared psNCoRfcConfigParameters As BExRfcConfigParameters
  Private Shared psRfcSessionProvider As BExRfcSessionProvider
  Private Shared psKeepStatisticInfo As Boolean

  Public Shared ReadOnly Property KeepStatisticInfo() As Boolean
    Get
      Return psKeepStatisticInfo
    End Get
  End Property

#End Region

#Region "Properties"

  ''' <summary>
  ''' These stay at no tracing until the getters read the registry, which happens on the first
  ''' logon.
  ''' </summary>
  Private Shared psNCo3TraceLevel As BExSAPConnection.BExNCo3TraceLevel = BExSAPConnection.BExNCo3TraceLevel.NoTrace
  Private Shared psNCo3DefaultTraceLevel As BExSAPConnection.BExNCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.None
  Private Shared psNCo3TraceEvaluated As Boolean
  Private Shared psNCo3DefaultTraceEvaluated As Boolean

#End Region

#Region "Methods"

  ''' <summary>
  ''' The resolver is registered before any other shared member runs, so it is already in place when
  ''' the logon-control assemblies are first needed.
  ''' </summary>
  Shared Sub New()

    AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf ResolveAssembly

  End Sub

  Private Shared ReadOnly Property SapSharedFolder() As String
    Get
      Dim lCommonProgramFilesPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles)
      ' The path is built from the common program files folder, for example "Common Files\SAP
      ' Shared".
      Return Path.Combine(lCommonProgramFilesPath, "SAP Shared")
    End Get
  End Property

  Private Shared ReadOnly Property LocationLogonControlEx() As String
    Get
      Return Path.Combine(SapSharedFolder, "LogonControlEx.dll")
    End Get
  End Property

  Private Shared ReadOnly Property LocationSAPLogonCtrl() As String
    Get
      Return Path.Combine(SapSharedFolder, "SAPLogonCtrl.dll")
    End Get
  End Property

  'Fixes i_480038-416 AP Automated Test: Problems with running tests in combination with an application using different BW Clients complex
  Private Shared Function ResolveAssembly(ByVal sender As Object, ByVal args As ResolveEventArgs) As Assembly

    ' Matching uses only the lower-cased simple name. Version, culture and key are ignored, so any
    ' requested version of the logon controls maps to the installed file.
    Dim lAssemblyName As String = New AssemblyName(args.Name).Name.ToLower()

    ' Satellite resource lookups return Nothing so that the runtime falls back to the neutral
    ' resources.
    If lAssemblyName.EndsWith(".resources") Then
      Return Nothing
    End If

    Select Case lAssemblyName

    ' So we have a generic logon control: We use the logon control of the installer on the test machine.
      Case "saplogonctrl"
        If Debugger.IsAttached AndAlso Not File.Exists(LocationSAPLogonCtrl) Then
          Debugger.Break()
        End If
        ' LoadFile throws if the DLL is missing. The debugger break above exists only to expose
        ' that case.
        Return Assembly.LoadFile(LocationSAPLogonCtrl)

    ' Fix for MEID 143099 Adaption of Loadrunner script 423217 to BW 7.3
    ' We should not solve the problem that the test case expects an other
    ' Version of the Logoncontrol dll than on the test machine installed is
    ' by using the newest logoncontrol. The right solution is to adapt the bw integration 
    ' test case. That's why we should not resolve LogonControlEX with a higher 
    ' version than used for development and intest. If there is another version (older, 3.1)
    ' the tests will be executed with that version.
    ' If we really want to have 7.3 also for  the bw integration tests we have to 
    ' remove the pre-build test step in Cl_MSLogonControlEx_PreBuild. 
      Case "logoncontrolex"
        If Debugger.IsAttached AndAlso Not File.Exists(LocationLogonControlEx) Then
          Debugger.Break()
        End If
        Return Assembly.LoadFile(LocationLogonControlEx)

      ' These names return Nothing so that the runtime's own failure handling applies to them.
      Case "bexapi", "bexaddin", "bexselectorapi", "bexcommon", "bexthemes"
        Return Nothing

      Case Else
        ' Serializer assemblies are probed for by XmlSerializer and are expected to be missing.
        ' They are excluded from the break, and like every other name they resolve to Nothing.
        If Debugger.IsAttached AndAlso Not lAssemblyName.EndsWith(".xmlserializers") AndAlso Not lAssemblyName.EndsWith(".resources") Then

          Debugger.Break()

        End If

    End Select

  End Function


  ''' <summary>BEx Communication version used.</summary>
  Public Shared ReadOnly Property BExCommunicationVersion() As String

    Get

      Dim lReturnValue As String

      ' The version comes from AssemblyFileVersionAttribute and is empty when that attribute is
      ' absent.
      Dim lObjectList() As Object = System.Reflection.Assembly.GetExecutingAssembly().GetCustomAttributes(GetType(AssemblyFileVersionAttribute), False)
      If (lObjectList.Length > 0) Then
        lReturnValue = CType(lObjectList(0), AssemblyFileVersionAttribute).Version
      Else
        lReturnValue = ""
      End If

      Return lReturnValue

    End Get

  End Property

  ''' <summary>Is there an connection to backend?</summary>
  ''' <history>
  ''' 25.06.2010 Checked due to Changelist #1691590fcc591b5e23437c840a152b7e08a82f37
  '''            Code review with exported files from Perforce
  ''' </history>
  Public Shared ReadOnly Property Connected() As Boolean
    Get
      Return msConnected
    End Get
  End Property

  ''' <summary>Returns current connection.</summary>
  Public Shared Property SAPConnection() As BExSAPConnection
    Get
      Return psConnection
    End Get
    Set(ByVal value As BExSAPConnection)
      psConnection = value
      ' Setting a connection does not set Connected to True. Only clearing it resets Connected.
      If value Is Nothing Then
        msConnected = False
      End If
    End Set
  End Property


  ''' <summary>Communication method used.</summary>
  ''' <history>
  ''' 09.07.2008 Chackt
  ''' </history>
  Public Shared Property CommunicationMethod() As BExCommunicationMethod
    Get
      Return psCommunicationMethod
    End Get
    Set(ByVal value As BExCommunicationMethod)
      SetCommunicationMethod(value)
    End Set
  End Property

#End Region

#Region "Logon/Logoff"
  ''' <summary>Logon with the window handle of a form.</summary>
  Public Overloads Shared Function LogOn(Optional ByVal iForm As System.Windows.Forms.Form = Nothing, Optional ByVal iWithGUI As Boolean = False, Optional ByVal iDebugLevel As BExSAPConnection.BExDebugLevel = BExSAPConnection.BExDebugLevel.useDefault) As BExSAPConnection
    ' Without a form, a fixed handle of 1 is used and the statistics flag is False.
    If iForm Is Nothing Then
      Return LogOn(New IntPtr(1), iWithGUI, False, False, iDebugLevel)
    Else
      Return LogOn(iForm.Handle, iWithGUI, False, False, iDebugLevel)
    End If
  End Function

  ''' <summary>Logoff in one statement</summary>
  ''' <summary>
  ''' This method performs a log off.
  ''' It does <b>not</b> close the destination.
  ''' </summary>
  Public Shared Sub LogOff()
    ' LogOff closes the connection but does not clear the cached interfaces. They stay bound to
    ' the closed connection until the next getter call rebinds them.
    If Not psConnection Is Nothing Then
      psConnection.Close()
    End If
    psConnection = Nothing
    msConnected = False
    msConnectionStateChanged = True
    ' Subscribers receive Nothing as the new connection.
    RaiseEvent MainConnectionChanged(New BExCommunicationEventArgs(Nothing))
  End Sub

  ''' <summary>Overloaded method with withGUI parameter first.</summary>
  Public Overloads Shared Function LogOn(ByVal iWithGUI As Boolean, Optional ByVal iWHND As Integer = 1, Optional ByVal iKeepStatInfo As Boolean = False, Optional ByRef eBackEndError As Boolean = False, Optional ByVal iDebugLevel As BExSAPConnection.BExDebugLevel = BExSAPConnection.BExDebugLevel.useDefault) As BExSAPConnection
    Return LogOn(New IntPtr(iWHND), iWithGUI, iKeepStatInfo, eBackEndError, iDebugLevel)
  End Function

  'object ref as params for excel macro

  ''' <summary>
  ''' Logon from Excel (VBA)
  ''' </summary>
  ''' <history>
  ''' Nov 25, 2010    ChangeList 1693700 (BugId 410062)
  ''' </history>
  Public Shared Function LogOnFromVBA(ByVal iWithGUI As Boolean, ByVal iUser As String, ByVal iPassword As String, ByVal iSystemID As String, ByVal iAppServer As String, ByVal iSysNo As Long, ByVal iClient As String, ByVal iLanguage As String, _
                                ByVal iSNCName As String, ByVal iSNCQuality As String, Optional ByVal iKeepStatInfo As Boolean = False, Optional ByVal iTicket As String = "", Optional ByVal iTicket2 As String = "", Optional ByVal iDebugLevel As BExSAPConnection.BExDebugLevel = BExSAPConnection.BExDebugLevel.useDefault, Optional ByVal iRouter As String = "") As Boolean

    ' A password is passed and the dialog fallback is disabled, so VBA callers are never shown the
    ' dialog. The result is only True or False.
    Dim lConnection As BExSAPConnection = LogOnWithParametersInternal(IntPtr.Zero, False, iWithGUI, iUser, iPassword, iSystemID, iAppServer, iSysNo, iClient, iLanguage, iSNCName, iSNCQuality, iKeepStatInfo, iTicket, iDebugLevel, iRouter, iTicket2)
    If Not lConnection Is Nothing Then
      LogOnFromVBA = True
    Else
      LogOnFromVBA = False
    End If

  End Function

  ''' <summary>
  ''' Logon method using explicit user data instead of the SAP LogonControlEx window.
  ''' </summary>
  ''' <history>
  ''' 12.02.2008
  ''' </history>
  Public Shared Function LogOnWithParameters(ByVal iWHND As IntPtr, ByVal iWithGUI As Boolean, ByVal iUser As String, _
                                ByVal iSystemID As String, ByVal iAppServer As String, ByVal iSysNo As Long, ByVal iClient As String, ByVal iLanguage As String, _
                                ByVal iSNCName As String, ByVal iSNCQuality As String, Optional ByVal iKeepStatInfo As Boolean = False, Optional ByVal iTicket As String = "", Optional ByVal iDebugLevel As BExSAPConnection.BExDebugLevel = BExSAPConnection.BExDebugLevel.useDefault, _
                                Optional ByVal iRouter As String = "", Optional ByVal iTicket2 As String = "") _
                                As BExSAPConnection

    Return LogOnWithParametersInternal(iWHND, True, iWithGUI, iUser, "", iSystemID, iAppServer, iSysNo, iClient, iLanguage, iSNCName, iSNCQuality, iKeepStatInfo, iTicket, iDebugLevel, iRouter, iTicket2)

  End Function


  Private Shared Function LogOnWithParametersInternal(ByVal iWHND As IntPtr, ByVal iUseLogonCtrl As Boolean, ByVal iWithGUI As Boolean, ByVal iUser As String, ByVal iPassword As String, _
                                ByVal iSystemID As String, ByVal iAppServer As String, ByVal iSysNo As Long, ByVal iClient As String, ByVal iLanguage As String, _
                                ByVal iSNCName As String, ByVal iSNCQuality As String, ByVal iKeepStatInfo As Boolean, ByVal iTicket As String, ByVal iDebugLevel As BExSAPConnection.BExDebugLevel, ByVal iRouter As String, _
                               Optional ByVal iTicket2 As String = "") _
                                As BExSAPConnection

    Dim lLogon As LogonControlExImpl = New LogonControlExImpl
    Dim lWithGUIValue As String
    Dim lDestination As RfcDestination
    Dim lConnection As BExSAPConnection

    'store settings in standard location
    '21.12.2015: we change setting to not overwrite it during FIPS=on logon
    '20.03.2016: Keep default behaviour for non AddIn scenarios
    BExUserSettings.LogOnWithGUIAttached = iWithGUI
    BExUserSettings.KeepStatInfo = iKeepStatInfo
    BExUserSettings.Save()

    psNCoRfcConfigParameters = New BExRfcConfigParameters
    ' The destination name is fixed, so every logon through this path reuses the name "BEx" with
    ' freshly built parameters.
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "NAME", "BEx")
    ' A pool of exactly one connection. The idle timeouts of 28800 are seconds, that is eight
    ' hours.
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "POOL_SIZE", "1")
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "MAX_POOL_SIZE", "1")
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "IDLE_TIMEOUT", "28800")
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "POOL_IDLE_TIMEOUT", "28800")

    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SYSID", iSystemID)
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "USER", iUser)
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "LANG", iLanguage)
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "ASHOST", iAppServer)
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SYSNR", iSysNo)
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "CLIENT", iClient)

    ' SNC and single sign-on are switched on only when a partner name is given. SNC_QOP is copied
    ' as passed, even if it is empty.
    If iSNCName <> "" Then
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SNC_PARTNERNAME", iSNCName)
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SNC_QOP", iSNCQuality)
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SNC_MODE", "1") ' activate SNC
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SNC_SSO", "1")  ' activate SSO
    End If
    ' A ticket together with an SNC name turns single sign-on off again, so the ticket is used
    ' instead. A ticket without an SNC name changes none of the SNC settings.
    If iTicket <> "" And iSNCName <> "" Then
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SNC_SSO", "0")
    End If
    ' A router string that is empty or exactly "/H/" or "/H" leaves SAPROUTER unset.
    If iRouter <> "/H/" And iRouter <> "/H" And iRouter <> "" Then
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SAPROUTER", iRouter)
    End If

    ' This overwrites any USE_SAPGUI value. Only the RfcConfigParameters overload lets a preset
    ' value win.
    lWithGUIValue = IIf(iWithGUI, "1", "0")
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "USE_SAPGUI", lWithGUIValue)
    ' The default trace level is process-wide in RfcTrace. The TRACE parameter applies only to
    ' this destination.
    If Not NCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.None Then
      RfcTrace.DefaultTraceLevel = psNCo3DefaultTraceLevel
      RfcTrace.TraceDirectory = BExUserSettings.BExCommunicationTempPath
    End If
    If Not NCo3TraceLevel = BExSAPConnection.BExNCo3TraceLevel.NoTrace Then
      ' The parameter value is the upper-cased enum name. For example, Level2 becomes "LEVEL2".
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "TRACE", psNCo3TraceLevel.ToString().ToUpper())
      RfcTrace.TraceDirectory = BExUserSettings.BExCommunicationTempPath
    End If

    ' PASSWD is set only for a non-empty password. LogOnWithParameters always passes "" and
    ' therefore relies on SNC, a ticket or the dialog.
    If iPassword <> "" Then SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "PASSWD", iPassword)

    ' There is no Try in this method. Exceptions from GetDestination or the logon dialog reach the
    ' caller, including LogOnFromVBA.
    lDestination = RfcDestinationManager.GetDestination(psNCoRfcConfigParameters)
    ' The dialog fallback is used only when iUseLogonCtrl is set. LogOnFromVBA passes False and
    ' simply gets Nothing back.
    If lDestination Is Nothing And iUseLogonCtrl Then
      ' SNC settings are cleared before the dialog so that the fallback logon does not reuse the
      ' SNC partner that failed above.
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SNC_PARTNERNAME", "")
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SNC_QOP", "")
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SNC_MODE", "0")
      lDestination = lLogon.Logon(CLng(iWHND), psNCoRfcConfigParameters, False)
    End If

    If Not lDestination Is Nothing Then
      ' Connected becomes True as soon as a destination exists, before system information and the
      ' version check run. An exception in those later steps leaves it True.
      msConnected = True

      psRfcSessionProvider = New BExRfcSessionProvider
      psRfcSessionProvider.SetSession(psRfcSessionProvider.CreateSession)
      ' The session provider is registered before BeginContext, so the stateful context opened on
      ' this destination belongs to the provider created just above.
      RfcSessionManager.RegisterSessionProvider(psRfcSessionProvider)
      RfcSessionManager.BeginContext(lDestination)
      lConnection = New BExSAPConnection(lDestination, psRfcSessionProvider)
      ' psConnection is assigned before the system-information call, the event and CheckFrontend.
      ' Those steps read the current connection through psConnection and SAPConnection.
      psConnection = lConnection
      psCommunicationMethod = BExCommunicationMethod.NCo3
      ' The tickets are stored on the connection as slots 1 and 2. An empty string is passed on as
      ' it is.
      psConnection.SetTicket(iTicket, 1)
      psConnection.SetTicket(iTicket2, 2)
      psConnection.ObtainSystemInformationandCheckVersion(Nothing, iKeepStatInfo, iDebugLevel)
      psKeepStatisticInfo = iKeepStatInfo
      RaiseEvent MainConnectionChanged(New BExCommunicationEventArgs(psConnection))

      'check frontend and backend version
      Dim lBExCheckFrontend As New BExCheckFrontend
      lBExCheckFrontend.CheckFrontend(SAPConnection)

      Return lConnection
    Else
      Return Nothing
    End If

  End Function


  ''' <summary>Logon method using the SAP LogonControlEx window.</summary>
  ''' <param name="iWHND">Window handle.</param>
  ''' <param name="iWithGUI">ATTENTION: This parameter sets the default behaviour for logons in CommunicationFactory (COM proxy).
  ''' Do not use it to control the GUI used by the controls of Bex APIs. use SetExecutionMode of the Bex APIs instead!</param>
  ''' <param name="iKeepStatInfo">Keep statistic information.
  ''' The recommended value for this parameter is 'true'; only if the logon fails because the statistic information
  ''' is not complete, call the logon with the setting false.
  ''' </param>
  ''' <remarks></remarks>
  ''' <history>
  ''' 27.05.2010 fixed.
  '''            ATTENTION:
  '''            This is NOT an appropriate way to change the GUI attached setting.
  '''            Any change of this setting MUST go thru RS_SET_GUI_ATTACHED!
  '''            When this setting is changed in CommunicationFactory, all controls defined by BExAPI need to get informed too.
  ''' 09.07.2008 Checked.
  ''' 21.04.2009 connect to BEx Analyzer buffer and get content there
  ''' </history>
  Public Overloads Shared Function LogOn(ByVal iWHND As IntPtr, ByVal iWithGUI As Boolean, Optional ByVal iKeepStatInfo As Boolean = False, Optional ByRef eBackEndError As Boolean = False, Optional ByVal iDebugLevel As BExSAPConnection.BExDebugLevel = BExSAPConnection.BExDebugLevel.useDefault) As BExSAPConnection
    Dim lLogon As LogonControlExImpl
    Dim lWithGUI As String
    Dim lDestination As RfcDestination

    eBackEndError = False

    'store settings in standard location
    '21.12.2015: we change setting to not overwrite it during FIPS=on logon
    '20.03.2016: Keep default behaviour for non AddIn scenarios
    BExUserSettings.LogOnWithGUIAttached = iWithGUI
    BExUserSettings.KeepStatInfo = iKeepStatInfo
    BExUserSettings.Save()

    Try

      lLogon = New LogonControlExImpl
      psNCoRfcConfigParameters = New BExRfcConfigParameters
      psNCoRfcConfigParameters.Add("NAME", "BExCommunicationNCo3")
      psNCoRfcConfigParameters.Add("MAX_POOL_SIZE", "10")
      psNCoRfcConfigParameters.Add("POOL_SIZE", "1")
      ' The dialog logon uses a pool of up to ten connections with IDLE_TIMEOUT 0, unlike the
      ' parameter logons, which use one connection and eight hours.
      psNCoRfcConfigParameters.Add("IDLE_TIMEOUT", "0")

      lWithGUI = ""
      If Not psNCoRfcConfigParameters Is Nothing Then
        ' A USE_SAPGUI value already present in the parameter set wins over iWithGUI.
        If psNCoRfcConfigParameters.ContainsKey("USE_SAPGUI") Then lWithGUI = psNCoRfcConfigParameters.Item("USE_SAPGUI")
      End If

      If lWithGUI = "" Then
        lWithGUI = IIf(iWithGUI, "1", "0")
        SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "USE_SAPGUI", lWithGUI)
      End If
      If Not NCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.None Then
        RfcTrace.DefaultTraceLevel = psNCo3DefaultTraceLevel
        RfcTrace.TraceDirectory = BExUserSettings.BExCommunicationTempPath
      End If
      If Not NCo3TraceLevel = BExSAPConnection.BExNCo3TraceLevel.NoTrace Then
        SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "TRACE", psNCo3TraceLevel.ToString().ToUpper())
        RfcTrace.TraceDirectory = BExUserSettings.BExCommunicationTempPath
      End If

      ' A failure in the dialog is swallowed. lDestination stays Nothing and the method returns
      ' Nothing.
      Try
        lDestination = lLogon.Logon(CLng(iWHND), psNCoRfcConfigParameters, False)
      Catch ex As Exception
        If Debugger.IsAttached Then Debugger.Break()
      End Try

      If lDestination Is Nothing Then
        If Debugger.IsAttached Then Debugger.Break()
        Return Nothing
      End If
      msConnected = True

      'show msgs for R3
      lLogon.SystemMessages()

      psRfcSessionProvider = New BExRfcSessionProvider
      psRfcSessionProvider.SetSession(psRfcSessionProvider.CreateSession)
      RfcSessionManager.RegisterSessionProvider(psRfcSessionProvider)
      RfcSessionManager.BeginContext(lDestination)
      Dim lConnection As New BExSAPConnection(lDestination, psRfcSessionProvider)
      psConnection = lConnection
      psCommunicationMethod = BExCommunicationMethod.NCo3
      psConnection.ObtainSystemInformationandCheckVersion(Nothing, iKeepStatInfo, iDebugLevel)
      psKeepStatisticInfo = iKeepStatInfo
      RaiseEvent MainConnectionChanged(New BExCommunicationEventArgs(psConnection))

      'check frontend and backend version
      Dim lBExCheckFrontend As New BExCheckFrontend
      lBExCheckFrontend.CheckFrontend(SAPConnection)

      If lConnection Is Nothing Then eBackEndError = True
      Return lConnection

    Catch ex As Exception
      If Debugger.IsAttached Then Debugger.Break()
      ' No half set-up connection stays current.
      If msConnected Then LogOff()
      eBackEndError = True
      Return Nothing
    End Try

  End Function


  ''' <summary>
  ''' Logon with a prepared set of logon parameters instead of a Windows dialog.
  ''' </summary>
  ''' <param name="iNCoRfcConfigParameters">NCo3 RFC config parameters</param>
  ''' <param name="iWithGUI">Logon with G? Explicitly set iWithGUI=Nothing in iNCoRfcConfigParameters to get the non-GUI communication.</param>
  ''' <param name="iKeepStatInfo">Keep statistic information</param>
  ''' <param name="eBackEndError">Error occured on backend</param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  ''' <history>
  ''' 23.06.2014 Code adapted due to 'JTF-45-SDM: GUI-less communication on backend'.
  '''            the use of a non-GUI communication has been newly defined; "USE_SAPGUI" => not set anymore (or set to empty string ""):
  '''            means EXCLUSIVELY backend communication via NCo.
  '''            => ATTENTION:   On the backend side, the NCo.
  '''            => call must be based on a new function module (see SDM backend development), called 'from non-GUI' only.
  ''' </history>
  Public Overloads Shared Function LogOn( _
                        ByVal iNCoRfcConfigParameters As RfcConfigParameters, Optional ByVal iWithGUI As Boolean = True, Optional ByVal iKeepStatInfo As Boolean = False, Optional ByRef eBackEndError As Boolean = False, Optional ByVal iDebugLevel As BExSAPConnection.BExDebugLevel = BExSAPConnection.BExDebugLevel.useDefault) As BExSAPConnection

    Dim lDestination As RfcDestination
    Dim lWithGUI As String = ""
    eBackEndError = False

    'NCo3
    If iNCoRfcConfigParameters Is Nothing Then
      Return Nothing
    ElseIf iNCoRfcConfigParameters.Count = 0 Then
      Return Nothing
    End If

    ' A preset USE_SAPGUI overrides iWithGUI. "1" means GUI and any other non-empty value means no
    ' GUI. Example: USE_SAPGUI "0" with iWithGUI True stores LogOnWithGUIAttached False.
    If iNCoRfcConfigParameters.ContainsKey("USE_SAPGUI") Then lWithGUI = iNCoRfcConfigParameters.Item("USE_SAPGUI")
    If lWithGUI = "" Then
      lWithGUI = IIf(iWithGUI, "1", "0")
      ' The caller's parameter object is modified in place. USE_SAPGUI, and TRACE when tracing is
      ' on, remain set in it after the call.
      SetNCoRfcConfigParameters(iNCoRfcConfigParameters, "USE_SAPGUI", lWithGUI)
    Else
      iWithGUI = lWithGUI = "1"
    End If
    If Not NCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.None Then
      RfcTrace.DefaultTraceLevel = psNCo3DefaultTraceLevel
      RfcTrace.TraceDirectory = BExUserSettings.BExCommunicationTempPath
    End If
    If Not NCo3TraceLevel = BExSAPConnection.BExNCo3TraceLevel.NoTrace Then
      SetNCoRfcConfigParameters(iNCoRfcConfigParameters, "TRACE", psNCo3TraceLevel.ToString().ToUpper())
      RfcTrace.TraceDirectory = BExUserSettings.BExCommunicationTempPath
    End If

    'store settings in standard location
    '04.03.2015 AddIn scenario: LogOnWithGUI is used with FALSE
    BExUserSettings.LogOnWithGUIAttached = iWithGUI
    BExUserSettings.KeepStatInfo = iKeepStatInfo
    BExUserSettings.Save()

    Try

      Try
        lDestination = RfcDestinationManager.GetDestination(iNCoRfcConfigParameters)
      Catch ex As Exception
        If Debugger.IsAttached Then Debugger.Break()
      End Try
      If lDestination Is Nothing Then
        ' A failed destination shows a message box here. The other overloads return Nothing
        ' silently.
        MsgBox("Connection failed - NCO3 test")
        Return Nothing
      End If
      msConnected = True

      psRfcSessionProvider = New BExRfcSessionProvider
      psRfcSessionProvider.SetSession(psRfcSessionProvider.CreateSession)
      RfcSessionManager.RegisterSessionProvider(psRfcSessionProvider)
      RfcSessionManager.BeginContext(lDestination)
      Dim lConnection As New BExSAPConnection(lDestination, psRfcSessionProvider)
      psConnection = lConnection
      psCommunicationMethod = BExCommunicationMethod.NCo3
      psConnection.ObtainSystemInformationandCheckVersion(Nothing, iKeepStatInfo, iDebugLevel)
      psKeepStatisticInfo = iKeepStatInfo
      RaiseEvent MainConnectionChanged(New BExCommunicationEventArgs(psConnection))

      'check frontend and backend version
      Dim lBExCheckFrontend As New BExCheckFrontend
      lBExCheckFrontend.CheckFrontend(SAPConnection)

      If lConnection Is Nothing Then eBackEndError = True
      Return lConnection

    Catch ex As Exception
      If msConnected Then LogOff()
      eBackEndError = True
      Return Nothing
    End Try

  End Function


  ''' <summary>Overloaded method w/o withGUI parameter.</summary>
  Public Overloads Shared Function LogOn(ByVal iWHND As IntPtr, Optional ByVal iDebugLevel As BExSAPConnection.BExDebugLevel = BExSAPConnection.BExDebugLevel.useDefault) As BExSAPConnection
    ' The GUI and statistics choices saved by the previous logon are reused, so they persist
    ' across sessions through BExUserSettings.
    Return LogOn(iWHND, BExUserSettings.LogOnWithGUIAttached, BExUserSettings.KeepStatInfo, , iDebugLevel)
  End Function

  ''' <summary>
  ''' Logon with a prepared set of NCo.RfcConfigParameters.
  ''' </summary>
  ''' <param name="iWithGUI">ATTENTION: This parameter sets the default behaviour for logons in CommunicationFactory (COM proxy).
  ''' Do not use it to control the GUI used by the controls of Bex APIs. use SetExecutionMode of the Bex APIs instead!</param>
  ''' <param name="iKeepStatInfo">Keep statistic information.
  ''' The recommended value for this parameter is 'true'; only if the logon fails because the statistic information
  ''' is not complete, call the logon with the setting false.
  ''' </param>
  ''' <history>
  ''' 09.07.2008 Checked.
  '''            ATTENTION:  DO NOT USE IT ANY MORE IN BEx APIs, BEx CONTROLS, BEx ADDIN!
  '''                        THIS METHODS ARE ONLY USED in LRT and SAP COM-Proxy, PF and other EP parts.
  ''' </history>
  Public Shared Function LogOn4CrystalReports(ByVal iWithGUI As Boolean, ByVal iUser As String,
        ByVal iSystemID As String, ByVal iAppServer As String, ByVal iSysNo As Long, ByVal iClient As String, ByVal iLanguage As String,
        ByVal iSNCName As String, ByVal iSNCQuality As String, ByVal iCodepage As String, ByVal iTicket As String, ByVal iRouter As String,
         Optional ByVal iTicket2 As String = "",
         Optional ByVal iKeepStatInfo As Boolean = False, Optional ByVal iDebugLevel As BExSAPConnection.BExDebugLevel = BExSAPConnection.BExDebugLevel.useDefault) As Boolean

    Dim lLogon As LogonControlExImpl = New LogonControlExImpl
    Dim lWithGUI As String
    Dim lDestination As RfcDestination

    psNCoRfcConfigParameters = New BExRfcConfigParameters
    ' This path uses its own destination name and adds CODEPAGE, which the other parameter logons
    ' never set.
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "NAME", "BEx4CR")
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "POOL_SIZE", "1")
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "MAX_POOL_SIZE", "1")
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "IDLE_TIMEOUT", "28800")
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "POOL_IDLE_TIMEOUT", "28800")

    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "CLIENT", iClient)
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "LANG", iLanguage)
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "CODEPAGE", iCodepage)
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "ASHOST", iAppServer)
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SYSNR", iSysNo)
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SYSID", iSystemID)
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "USER", iUser)

    If iSNCName <> "" Then
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SNC_PARTNERNAME", iSNCName)
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SNC_QOP", iSNCQuality)
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SNC_MODE", "1") ' activate SNC
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SNC_SSO", "1")  ' activate SSO
    End If
    If iTicket <> "" And iSNCName <> "" Then
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SNC_SSO", "0")
    End If
    If iRouter <> "/H" And iRouter <> "/H/" And iRouter <> "" Then
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "SAPROUTER", iRouter)
    End If

    lWithGUI = IIf(iWithGUI, "1", "0")
    SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "USE_SAPGUI", lWithGUI)
    If Not NCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.None Then
      RfcTrace.DefaultTraceLevel = psNCo3DefaultTraceLevel
      RfcTrace.TraceDirectory = BExUserSettings.BExCommunicationTempPath
    End If
    If Not NCo3TraceLevel = BExSAPConnection.BExNCo3TraceLevel.NoTrace Then
      SetNCoRfcConfigParameters(psNCoRfcConfigParameters, "TRACE", psNCo3TraceLevel.ToString().ToUpper())
      RfcTrace.TraceDirectory = BExUserSettings.BExCommunicationTempPath
    End If

    ' NCo3: the logon control dialog is required only if no username & password is passed on!
    ' As the logon control dialog popped up now, the form lacks the NCo3 settings/sets them back to its defaults
    ' if no SNO & Logon-Ticket au are passed on.
    ' so: make sure the form shows up only if, and only if, no sso is wanted
    If iTicket = "" And iSNCName = "" Then
      ' A window handle of 0 is passed to the dialog, so it has no owner window.
      lDestination = lLogon.Logon(0, psNCoRfcConfigParameters, False)
    Else
      lDestination = RfcDestinationManager.GetDestination(psNCoRfcConfigParameters)
    End If

    If Not lDestination Is Nothing Then
      msConnected = True
      psRfcSessionProvider = New BExRfcSessionProvider
      psRfcSessionProvider.SetSession(psRfcSessionProvider.CreateSession)
      RfcSessionManager.RegisterSessionProvider(psRfcSessionProvider)
      RfcSessionManager.BeginContext(lDestination)
      psConnection = New BExSAPConnection(lDestination, psRfcSessionProvider)
      psCommunicationMethod = BExCommunicationMethod.NCo3
      psConnection.SetTicket(iTicket, 1)
      psConnection.SetTicket(iTicket2, 2)
      psConnection.ObtainSystemInformationandCheckVersion(Nothing, iKeepStatInfo, iDebugLevel)
      psKeepStatisticInfo = iKeepStatInfo
      RaiseEvent MainConnectionChanged(New BExCommunicationEventArgs(psConnection))


      'check frontend and backend version
      Dim lBExCheckFrontend As New BExCheckFrontend
      lBExCheckFrontend.CheckFrontend(SAPConnection)
      Return True
    End If

  End Function


  ''' <summary>Set a new value for NCORfcConfigParameters</summary>
  ''' <history> 20.06.2014</history>
  Private Shared Sub SetNCoRfcConfigParameters(ByVal iNCoRfcConfigParameters As RfcConfigParameters, ByVal iParameter As String, ByVal iValue As String)

    ' The value is overwritten when present, because RfcConfigParameters.Add would reject a key
    ' that already exists.
    If iNCoRfcConfigParameters.ContainsKey(iParameter) Then
      iNCoRfcConfigParameters.Item(iParameter) = iValue
    Else
      iNCoRfcConfigParameters.Add(iParameter, iValue)
    End If

  End Sub

#End Region

#Region "Versions"

  ''' <summary>
  ''' Get the type of communication executed by the backend.
  ''' Also see SAPConnection.GetCallType().
  ''' </summary>
  ''' <returns>
  ''' NFP: 0=RZX0, -1=GUI, SOAP=<internal>.
  ''' NCo3: 3= RFC from GUI.
  ''' Rest is set in BW backend.
  ''' </returns>
  ''' <remarks></remarks>
  ''' <history>04.11.2009 </history>
  Public Shared Function GetCallType() As Integer

    ' This requires a current connection. With none, the call fails.
    Return psConnection.GetCallType()

  End Function

  Public Shared Function GetTicket() As String

    Return psConnection.GetTicket()

  End Function

#End Region


#Region "Communication method"
  ''' <summary>Kopie CommunicationFactory</summary>
  ''' <remarks>This enumeration has to contain the same values as Analysis.Enums.BExCommunicationMethod in Analysis_Client</remarks>
  Public Enum BExCommunicationMethod

    ''' <summary>
    ''' The numeric values follow declaration order, 0 to 5. Reordering or inserting members changes
    ''' the numbers that must match the client-side enum.
    ''' </summary>
    RFC
    File
    GUI
    SOAP
    Standalone
    NCo3

  End Enum

  ''' <summary>
  ''' The values are 20000, 20001 and 20002. Only RfcErrorCall (20000) is treated specially by
  ''' HandleSubRc.
  ''' </summary>
  Public Enum CRfcError As Integer
    RfcErrorCall = 20000
    RfcErrorDuringReconnect
    RfcErrorAfterReconnect
  End Enum

  ''' <summary>Set communication method.</summary>
  ''' <param name="iMethod">New communication method.
  ''' Possible values:
  ''' RFC - RFC through main connection (in file AppBasic.mac) and secondary connections (threads)
  ''' with name ...main... (in file AppBasic.mac and module AppCoServer.bas) ,
  ''' File - shared memory,
  ''' GUI - SAPGUI,
  ''' SOAP - Web service through DLL SapCommunication.dll			 (see module AppCoServer.bas)
  ''' Standalone - Offline</param>
  ''' <remarks>Use this to set the thread method before connecting to the
  ''' server. Because this communication factory is global, you should use
  ''' this method only at the beginning to set the used method. Do not
  ''' switch during operation or you will loose data!</remarks>
  ''' <history>
  ''' 09.07.2008 Chackt
  ''' </history>
  Public Shared Sub SetCommunicationMethod(ByVal iMethod As BExCommunicationMethod)
    ' The caches are cleared only when the method actually changes. Setting the same value again
    ' keeps every cached instance and its binding.
    If Not iMethod = psCommunicationMethod Then
      psRZX0 = Nothing
      psRZX2 = Nothing
      psRSWAD = Nothing
      psRRXWS = Nothing
      psRSAH = Nothing
      psRSR_XLS_RFC = Nothing
      psRSOBJS_RFC_INTERFACE = Nothing
      psRS_BEX_REPORT_RFC = Nothing
      psRS_MIME_BROWSER_RFC = Nothing
      psRSFECrfc = Nothing
    End If
    ' Logon paths set psCommunicationMethod directly to NCo3 and do not come through here, so they
    ' do not clear these caches.
    psCommunicationMethod = iMethod
  End Sub

#End Region

#Region "Function Group / Interface methods"

  ''' <history>
  ''' 09.07.2008 Checked 2008
  ''' </history>
  Public Enum EnumFuncGroup
    RSAH = 1
    RZX0 = 2
    RZX2 = 3
    RSWAD = 4
    RRXWS = 5
    RRY1 = 6
    RS_ADOB = 8
    RSOBJS_RFC_INTERFACE = 9
    RSR_XLS_RFC = 10
    RS_BEX_REPORT_RFC = 11
    RS_MIME_BROWSER_RFC = 12
    RSFECrfc = 13
  End Enum

  ''' <summary>Loads the function groups in a background thread.</summary>
  Private Class PrepareLoader

    Friend fFunctionGroups() As EnumFuncGroup

    Public Sub PrepareExec()
      common.BExTrace.WriteLine("$ Load Started")
      ' The groups are handled in array order. Groups without a case, such as RRY1 and RS_ADOB,
      ' are skipped.
      For Each lFGr As EnumFuncGroup In fFunctionGroups
        Select Case lFGr
          Case EnumFuncGroup.RRXWS
            Dim lRRXWS As New RRXWSrfc
            lRRXWS.InitPrepare()
          Case EnumFuncGroup.RSAH
            Dim lRSAH As New RSAHrfc
            lRSAH.InitPrepare()
          Case EnumFuncGroup.RZX0
            Dim lRZX0 As New RZX0rfc
            lRZX0.InitPrepare()
          Case EnumFuncGroup.RZX2
            Dim lRZX2 As New RZX2rfc
            lRZX2.InitPrepare()
          Case EnumFuncGroup.RSWAD
            Dim lRSWAD As New RSWADrfc
            lRSWAD.InitPrepare()
          ' For this group the instance is only constructed. No InitPrepare is called.
          Case EnumFuncGroup.RSOBJS_RFC_INTERFACE
            Dim lRSOBJS As New RSOBJS_RFC_INTERFACErfc
          Case EnumFuncGroup.RSR_XLS_RFC
            Dim lRSR_XLS As New RSR_XLS_RFCrfc
            lRSR_XLS.InitPrepare()
          Case EnumFuncGroup.RS_BEX_REPORT_RFC
            Dim lBExReport As New RS_BEX_REPORT_RFCrfc
            ' These three groups use a shared Prepare, so the instance created above is not what
            ' gets prepared.
            RS_BEX_REPORT_RFCrfc.Prepare()
          Case EnumFuncGroup.RS_MIME_BROWSER_RFC
            Dim lMimeBrowser As New RS_MIME_BROWSER_RFCrfc
            RS_MIME_BROWSER_RFCrfc.Prepare()
          Case EnumFuncGroup.RSFECrfc
            Dim lRSFEC As New RSFECrfc
            RSFECrfc.Prepare()
        End Select
      Next
      common.BExTrace.WriteLine("$ Prepare Load Done")
    End Sub

  End Class

  ''' <summary>Prepares(!) loading of our base functions by loading our library.</summary>
  ''' <history>
  ''' 09.07.2008 Chackt
  ''' </history>
  Public Shared Sub Prepare(ByVal iFGroups() As EnumFuncGroup, Optional ByVal iThreadPriority As ThreadPriority = Threading.ThreadPriority.Lowest)
    ' Prepare runs on a background thread at lowest priority by default, so it never keeps the
    ' process alive. The comment above says not to use the prepared interfaces until it is done.
    Dim lLoader As New PrepareLoader
    lLoader.fFunctionGroups = iFGroups
    Dim lNewThread As Thread
    Try
      lNewThread = New Thread(AddressOf lLoader.PrepareExec)
    Catch ex As Exception
      MsgBox("threadcreation: " & ex.Message)
    End Try
    ' The thread is named so it can be found in traces and debugger thread lists.
    lNewThread.Name = "PrepareRFC" 'MEID 127295
    Try
      lNewThread.IsBackground = True
      lNewThread.Priority = iThreadPriority
      lNewThread.Start()
    Catch ex As Exception
      MsgBox("treadsetpriority: " & ex.Message)
    End Try
  End Sub

  ''' <summary>Prepares loading of our base functions by loading our library.</summary>
  ''' <remarks>Preparation phase, do not use prepared interfaces during prepare or until prepare has finished
  ''' (preparation could be done in thread or lazy loading)</remarks>
  ''' <history>
  ''' 09.07.2008 Chackt
  ''' </history>
  Public Shared Sub PrepareWAD()
    Prepare(New EnumFuncGroup() {EnumFuncGroup.RZX0, EnumFuncGroup.RSWAD, EnumFuncGroup.RS_ADOB, _
                                 EnumFuncGroup.RRXWS, EnumFuncGroup.RRY1, _
                                 EnumFuncGroup.RSAH, EnumFuncGroup.RZX2})
  End Sub

  Public Shared Sub PrepareTW()
    Prepare(New EnumFuncGroup() {EnumFuncGroup.RZX0, EnumFuncGroup.RRXWS, EnumFuncGroup.RRY1, _
                                 EnumFuncGroup.RSAH, EnumFuncGroup.RZX2})
  End Sub

  Public Sub SetConnection(ByVal iFGroups() As EnumFuncGroup)
    For Each lFGr As EnumFuncGroup In iFGroups
      Select Case lFGr
        Case EnumFuncGroup.RRXWS
          RRXWS.SAPConnection = psConnection
        Case EnumFuncGroup.RSAH
          RSAH.SAPConnection = psConnection
        Case EnumFuncGroup.RZX0
          RZX0.SAPConnection = psConnection
        Case EnumFuncGroup.RZX2
          RZX2.SAPConnection = psConnection
        Case EnumFuncGroup.RSWAD
          RSWAD.SAPConnection = psConnection
        Case EnumFuncGroup.RSOBJS_RFC_INTERFACE
          RSOBJS_RFC_INTERFACE.SAPConnection = psConnection
        Case EnumFuncGroup.RSR_XLS_RFC
          RSR_XLS_RFC.SAPConnection = psConnection
      End Select
    Next
  End Sub

  ''' <summary>RSR_XLS-class - Excel und DocukitExcel und Test RFC.</summary>
  ''' <history>
  ''' 09.07.2008 Checked 2008
  ''' </history>
  Public Shared ReadOnly Property RSR_XLS_RFC() As IRSR_XLS_RFC
    Get
      ' The cache is refreshed both when it is empty and when it is bound to an older connection.
      ' After LogOff (psConnection Nothing), a cached instance bound to a live connection is
      ' rebound to Nothing.
      If psRSR_XLS_RFC Is Nothing OrElse Not psRSR_XLS_RFC.SAPConnection Is psConnection Then
        Select Case psCommunicationMethod
          Case BExCommunicationMethod.File
            Throw New ExceptionMethodNotSupported("File", "RRY1")
          Case BExCommunicationMethod.GUI
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("GUI", "RRY1")
          Case BExCommunicationMethod.RFC, BExCommunicationMethod.NCo3
            If psRSR_XLS_RFC Is Nothing Then psRSR_XLS_RFC = New RSR_XLS_RFCrfc
            psRSR_XLS_RFC.SAPConnection = psConnection
          Case BExCommunicationMethod.SOAP
            Throw New ExceptionMethodNotSupported("Soap", "RRY1")
          Case BExCommunicationMethod.Standalone
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("GUI", "RRY1")
          Case Else
            Throw New ExceptionMethodNotSupported("<other>", "RRY1")
        End Select
      End If
      Return psRSR_XLS_RFC
    End Get
  End Property

  ''' <summary>RSR_XLS-class - Excel und DocukitExcel und Test RFC.</summary>
  ''' <history>
  ''' 09.07.2008 Checked 2008
  ''' </history>
  Public Shared ReadOnly Property RSBOLAP_BICS_CONSUMER() As IRSBOLAP_BICS_CONSUMER
    Get
      If psRSBOLAP_BICS_CONSUMER Is Nothing OrElse Not psRSBOLAP_BICS_CONSUMER.SAPConnection Is psConnection Then
        Select Case psCommunicationMethod
          Case BExCommunicationMethod.File
            Throw New ExceptionMethodNotSupported("File", "RSBOLAP_BICS_CONSUMER")
          Case BExCommunicationMethod.GUI
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("GUI", "RSBOLAP_BICS_CONSUMER")
          Case BExCommunicationMethod.RFC, BExCommunicationMethod.NCo3
            If psRSBOLAP_BICS_CONSUMER Is Nothing Then psRSBOLAP_BICS_CONSUMER = New RSBOLAP_BICS_CONSUMERrfc
            psRSBOLAP_BICS_CONSUMER.SAPConnection = psConnection
          Case BExCommunicationMethod.SOAP
            Throw New ExceptionMethodNotSupported("Soap", "RSBOLAP_BICS_CONSUMER")
          Case BExCommunicationMethod.Standalone
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("GUI", "RSBOLAP_BICS_CONSUMER")
          Case Else
            Throw New ExceptionMethodNotSupported("<other>", "RSBOLAP_BICS_CONSUMER")
        End Select
      End If
      Return psRSBOLAP_BICS_CONSUMER
    End Get
  End Property

  ''' <summary>RSR_XLS-class - Excel und DocukitExcel und Test RFC.</summary>
  ''' <history>
  ''' 09.07.2008 Checked 2008
  ''' </history>
  Public Shared ReadOnly Property RSBOLAP_BICS() As IRSBOLAP_BICS
    Get
      If psRSBOLAP_BICS Is Nothing OrElse Not psRSBOLAP_BICS.SAPConnection Is psConnection Then
        Select Case psCommunicationMethod
          Case BExCommunicationMethod.File
            Throw New ExceptionMethodNotSupported("File", "RSBOLAP_BICS_CONSUMER")
          Case BExCommunicationMethod.GUI
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("GUI", "RSBOLAP_BICS_CONSUMER")
          Case BExCommunicationMethod.RFC, BExCommunicationMethod.NCo3
            If psRSBOLAP_BICS Is Nothing Then psRSBOLAP_BICS = New RSBOLAP_BICSrfc
            psRSBOLAP_BICS.SAPConnection = psConnection
          Case BExCommunicationMethod.SOAP
            Throw New ExceptionMethodNotSupported("Soap", "RSBOLAP_BICS_CONSUMER")
          Case BExCommunicationMethod.Standalone
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("GUI", "RSBOLAP_BICS_CONSUMER")
          Case Else
            Throw New ExceptionMethodNotSupported("<other>", "RSBOLAP_BICS_CONSUMER")
        End Select
      End If
      Return psRSBOLAP_BICS
    End Get
  End Property

  ''' <history>
  ''' 09.07.2008 Checked 2008
  ''' </history>
  Public Shared ReadOnly Property RS_BEX_REPORT_RFC() As IRS_BEX_REPORT_RFC
    Get
      If psRS_BEX_REPORT_RFC Is Nothing OrElse Not psRS_BEX_REPORT_RFC.SAPConnection Is psConnection Then
        Select Case psCommunicationMethod
          Case BExCommunicationMethod.File
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("File", "RS_BEX_REPORT")
          Case BExCommunicationMethod.GUI
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("GUI", "RS_BEX_REPORT_RFC")
          Case BExCommunicationMethod.RFC, BExCommunicationMethod.NCo3
            If psRS_BEX_REPORT_RFC Is Nothing Then psRS_BEX_REPORT_RFC = New RS_BEX_REPORT_RFCrfc
            psRS_BEX_REPORT_RFC.SAPConnection = psConnection
          Case BExCommunicationMethod.SOAP
            Throw New ExceptionMethodNotSupported("Soap", "RS_BEX_REPORT_RFC")
          Case BExCommunicationMethod.Standalone
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("GUI", "RS_BEX_REPORT_RFC")
          Case Else
            Throw New ExceptionMethodNotSupported("<other>", "RS_BEX_REPORT_RFC")
        End Select
      End If
      Return psRS_BEX_REPORT_RFC
    End Get
  End Property

  ''' <history>
  ''' 09.07.2008 Checked 2008
  ''' </history>
  Public Shared ReadOnly Property RS_MIME_BROWSER() As IRS_MIME_BROWSER_RFC
    Get
      If psRS_MIME_BROWSER_RFC Is Nothing OrElse Not psRS_MIME_BROWSER_RFC.SAPConnection Is psConnection Then
        Select Case psCommunicationMethod
          Case BExCommunicationMethod.File
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("File", "RS_MIME_BROWSER")
          Case BExCommunicationMethod.GUI
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("GUI", "RS_MIME_BROWSER_RFC")
          Case BExCommunicationMethod.RFC, BExCommunicationMethod.NCo3
            If psRS_MIME_BROWSER_RFC Is Nothing Then psRS_MIME_BROWSER_RFC = New RS_MIME_BROWSER_RFCrfc
            psRS_MIME_BROWSER_RFC.SAPConnection = psConnection
          Case BExCommunicationMethod.SOAP
            Throw New ExceptionMethodNotSupported("Soap", "RS_MIME_BROWSER_RFC")
          Case BExCommunicationMethod.Standalone
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("GUI", "RS_MIME_BROWSER_RFC")
          Case Else
            Throw New ExceptionMethodNotSupported("<other>", "RS_MIME_BROWSER_RFC")
        End Select
      End If
      Return psRS_MIME_BROWSER_RFC
    End Get
  End Property

  ''' <summary>Get variables and variants</summary>
  ''' <history>
  ''' 09.07.2008 Checked 2008
  ''' </history>
  Public Shared ReadOnly Property RZX0() As IRZX0
      Get
        ' The GUI and Standalone branches still bind the connection, because their implementations
        ' read SAPConnection.
        If psRZX0 Is Nothing OrElse Not psRZX0.SAPConnection Is psConnection Then
          Select Case psCommunicationMethod
            ' RZX0 is the only interface with File, GUI and Standalone implementations. Every
            ' other getter throws for File and GUI.
            Case BExCommunicationMethod.File
              If psRZX0 Is Nothing Then psRZX0 = New RZX0file
            Case BExCommunicationMethod.GUI
              If psRZX0 Is Nothing Then psRZX0 = New RZX0gui
              psRZX0.SAPConnection = psConnection         'without implementation error occurs
            Case BExCommunicationMethod.RFC, BExCommunicationMethod.NCo3
              If psRZX0 Is Nothing Then psRZX0 = New RZX0rfc
              psRZX0.SAPConnection = psConnection
            Case BExCommunicationMethod.SOAP
              Throw New ExceptionMethodNotSupported("Soap", "RZX0")
            Case BExCommunicationMethod.Standalone
              If psRZX0 Is Nothing Then psRZX0 = New RZX0standalone
              psRZX0.SAPConnection = psConnection         'without implementation error occurs
            Case Else
              Throw New ExceptionMethodNotSupported("<other>", "RZX0")
          End Select
        End If
        Return psRZX0
      End Get
  End Property

  ''' <summary>Get variables and variants</summary>
  ''' <history>
  ''' 09.07.2008 Checked 2008
  ''' </history>
  Public Shared ReadOnly Property RSOBJS_RFC_INTERFACE() As IRSOBJS_RFC_INTERFACE
    Get
      ' Only RFC and NCo3 are accepted. Every other method throws.
      If psRSOBJS_RFC_INTERFACE Is Nothing OrElse Not psRSOBJS_RFC_INTERFACE.SAPConnection Is psConnection Then
        Select Case psCommunicationMethod
          Case BExCommunicationMethod.NCo3, BExCommunicationMethod.RFC
            If psRSOBJS_RFC_INTERFACE Is Nothing Then psRSOBJS_RFC_INTERFACE = New RSOBJS_RFC_INTERFACErfc
            psRSOBJS_RFC_INTERFACE.SAPConnection = psConnection
          Case Else
            Throw New ExceptionMethodNotSupported("<other>", "RSOBJS_RFC_INTERFACE")
        End Select
      End If
      Return psRSOBJS_RFC_INTERFACE
    End Get
  End Property

  ''' <summary>Create and read reporting agents from InfoCube</summary>
  ''' <history>
  ''' 09.07.2008 Checked 2008
  ''' </history>
  Public Shared ReadOnly Property RRXWS() As IRRXWS
    Get
      If psRRXWS Is Nothing OrElse Not psRRXWS.SAPConnection Is psConnection Then
        Select Case psCommunicationMethod
          Case BExCommunicationMethod.File
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("File", "RRXWS")
          Case BExCommunicationMethod.GUI
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("GUI", "RRXWS")
          Case BExCommunicationMethod.RFC, BExCommunicationMethod.NCo3
            If psRRXWS Is Nothing Then psRRXWS = New RRXWSrfc
            psRRXWS.SAPConnection = psConnection
          Case BExCommunicationMethod.SOAP
            Throw New ExceptionMethodNotSupported("Soap", "RRXWS")
          Case BExCommunicationMethod.Standalone
            If psRRXWS Is Nothing Then psRRXWS = New RRXWSstandalone
            psRRXWS.SAPConnection = psConnection
          Case Else
            Throw New ExceptionMethodNotSupported("<other>", "RRXWS")
        End Select
      End If
      Return psRRXWS
    End Get
  End Property

  ''' <summary>RZX2 how to start</summary>
  ''' <history>
  ''' 09.07.2008 Checked 2008
  ''' </history>
  Public Shared ReadOnly Property RZX2() As IRZX2
    Get
      If psRZX2 Is Nothing OrElse Not psRZX2.SAPConnection Is psConnection Then
        Select Case psCommunicationMethod
          Case BExCommunicationMethod.File
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("File", "RZX2")
          Case BExCommunicationMethod.GUI
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("GUI", "RZX2")
          Case BExCommunicationMethod.NCo3, BExCommunicationMethod.RFC
            If psRZX2 Is Nothing Then psRZX2 = New RZX2rfc
            psRZX2.SAPConnection = psConnection
          Case BExCommunicationMethod.SOAP
            Throw New ExceptionMethodNotSupported("Soap", "RZX2")
          Case BExCommunicationMethod.Standalone
            If psRZX2 Is Nothing Then psRZX2 = New RZX2standalone
            psRZX2.SAPConnection = psConnection
          Case Else
            Throw New ExceptionMethodNotSupported("<other>", "RZX2")
        End Select
      End If
      Return psRZX2
    End Get
  End Property

  ''' <summary>Work with printed documents (WebART RFC).</summary>
  ''' <history>
  ''' 09.07.2008 Checked 2008
  ''' </history>
  Public Shared ReadOnly Property RSWAD() As IRSWAD

    Get
      If psRSWAD Is Nothing OrElse Not psRSWAD.SAPConnection Is psConnection Then
        Select Case psCommunicationMethod
          ' Standalone neither throws nor creates anything. The getter returns whatever is cached,
          ' which is Nothing after a switch, because SetCommunicationMethod clears psRSWAD.
          Case BExCommunicationMethod.Standalone
            ' RSWAD returns string what is not possible for substitute
          Case BExCommunicationMethod.File
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("File", "RSWAD")
          Case BExCommunicationMethod.GUI
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("GUI", "RSWAD")
          Case BExCommunicationMethod.NCo3, BExCommunicationMethod.RFC
            If psRSWAD Is Nothing Then psRSWAD = New RSWADrfc
            ' The cached instance is reused and only its connection is replaced.
            psRSWAD.SAPConnection = psConnection
          Case BExCommunicationMethod.SOAP
            Throw New ExceptionMethodNotSupported("Soap", "RSWAD")
          Case Else
            Throw New ExceptionMethodNotSupported("<other>", "RSWAD")
        End Select
      End If
      ' RSWAD returns string what is not possible for substitute
      Return psRSWAD

    End Get

  End Property

  ''' <history>
  ''' 09.07.2008 Checked 2008
  ''' </history>
  Public Shared ReadOnly Property RSAH() As IRSAH

    Get

      If psRSAH Is Nothing OrElse Not psRSAH.SAPConnection Is psConnection Then
        Select Case psCommunicationMethod
          Case BExCommunicationMethod.File
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("File", "RZX2")
          Case BExCommunicationMethod.GUI
            ' RC of CALL FUNCTION invalid
            Throw New ExceptionMethodNotSupported("GUI", "RZX2")
          Case BExCommunicationMethod.NCo3, BExCommunicationMethod.RFC
            If psRSAH Is Nothing Then psRSAH = New RSAHrfc
            psRSAH.SAPConnection = psConnection
          Case BExCommunicationMethod.SOAP
            Throw New ExceptionMethodNotSupported("Soap", "RSAH")
          Case Else
            Throw New ExceptionMethodNotSupported("<other>", "RSAH")
        End Select
      End If
      Return psRSAH

    End Get

  End Property

  ''' <summary>Startet Ebene Formel weiterverarbeten dozu an EI.</summary>
  ''' <history>
  ''' 09.07.2008 Checked 2008
  ''' </history>
  Public Shared ReadOnly Property RSFEC() As IRSFEC
    Get
      If psRSFECrfc Is Nothing OrElse Not psRSFECrfc.SAPConnection Is psConnection Then
        Select Case psCommunicationMethod
          Case BExCommunicationMethod.File
            Throw New ExceptionMethodNotSupported("File", "RSFECrfc")
          Case BExCommunicationMethod.GUI
            Throw New ExceptionMethodNotSupported("GUI", "RSFECrfc")
          Case BExCommunicationMethod.NCo3, BExCommunicationMethod.RFC
            If psRSFECrfc Is Nothing Then psRSFECrfc = New RSFECrfc
            psRSFECrfc.SAPConnection = psConnection
          Case BExCommunicationMethod.SOAP
            Throw New ExceptionMethodNotSupported("Soap", "RSFECrfc")
          Case BExCommunicationMethod.Standalone
            Throw New ExceptionMethodNotSupported("GUI", "RSFECrfc")
          Case Else
            Throw New ExceptionMethodNotSupported("<other>", "RSFECrfc")
        End Select

      End If
      Return psRSFECrfc
    End Get
  End Property

  ''' <summary>MDX-relevante Metadaten zuliefern</summary>
  ''' <history>
  ''' 09.07.2008 Checked 2008
  ''' </history>
  Friend Shared ReadOnly Property SUNI() As ISUNI

    Get
      ' SUNI always gets a fresh instance whenever it rebinds, unlike the other getters, which
      ' reuse their cached object.
      If psSUNI Is Nothing OrElse Not psSUNI.SAPConnection Is psConnection Then
        Select Case psCommunicationMethod
          ' Standalone falls through without creating an instance, so the currently cached value,
          ' possibly Nothing, is returned.
          Case BExCommunicationMethod.Standalone
            ' no FUNCCALL implementation
          Case BExCommunicationMethod.File
            Throw New ExceptionMethodNotSupported("File", "SUNI")
          Case BExCommunicationMethod.GUI
            Throw New ExceptionMethodNotSupported("GUI", "SUNI")
          Case BExCommunicationMethod.RFC, BExCommunicationMethod.NCo3
            psSUNI = New SUNIrfc
            psSUNI.SAPConnection = psConnection
          Case BExCommunicationMethod.SOAP
            Throw New ExceptionMethodNotSupported("Soap", "SUNI")
          Case Else
            Throw New ExceptionMethodNotSupported("<other>", "SUNI")
        End Select
      End If
      Return psSUNI
    End Get

  End Property

#End Region

#Region "Common Functions"

  ''' <summary>Passwort-Entschlusselung.</summary>
  ''' <param name="iString">Encoded(!?) passwort as uint16 list.</param>
  ''' <returns>Real password.</returns>
  ''' <remarks>For this algorithm see BExAPICtlCrpTbl</remarks>
  ''' <history>
  ''' 18.11.2007 created
  ''' 02.07.2008 checked
  ''' </history>
  Private Shared Function PasswordDecode(ByVal iString As String) As String
    Dim lCharCode, lIndex As Integer
    Dim lResult As String
    While iString.Length - 1 > lIndex
      lCharCode = (Asc(iString.Chars(lIndex + 1)) - 48) * 100 + (Asc(iString.Chars(lIndex + 2)) - 48) * 10 + (Asc(iString.Chars(lIndex + 3)) - 48)
      lResult = lResult & Chr(lCharCode - 48 - lIndex \ 3)
      lIndex = lIndex + 3
    End While
    Return lResult
  End Function

  ''' <summary>Default browser on system</summary>
  Private Shared Function GetDefaultBrowser() As String
    Dim lDefaultBrowserPath As String = String.Empty
    Dim lkey As Microsoft.Win32.RegistryKey = Nothing
    Try
      lkey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("HTTP\shell\open\command", False)
      ' Without the key or its default value the empty path goes back, so the caller falls back.
      If lkey Is Nothing OrElse lkey.GetValue(Nothing) Is Nothing Then Return lDefaultBrowserPath
      ' The command line is lower-cased and stripped of quotes. Example: "C:\B\b.exe" -url "%1"
      ' becomes c:\b\b.exe -url %1.
      lDefaultBrowserPath = lkey.GetValue(Nothing).ToString.ToLower.Replace("""", "")
      If Not lDefaultBrowserPath.EndsWith("exe") Then
        ' Everything after the last ".exe" is cut off. In the example above, only c:\b\b.exe is
        ' kept.
        lDefaultBrowserPath = lDefaultBrowserPath.Substring(0, lDefaultBrowserPath.LastIndexOf(".exe") + 4)
      End If
    Finally
      If lkey IsNot Nothing Then lkey.Close()
    End Try
    Return lDefaultBrowserPath
  End Function

#End Region

#Region "Trace"

  ''' <summary>
  ''' Property NCo 3.0 WBT (Web based Traces)
  ''' A BEx RS_SET_GUI_ATTACHED X has to be called prior to any NCw call
  ''' Property NCo 3.0 new in CommunicationFactory: enables setting of NCo Trace Level much more efficient than via BW Back end.
  ''' Possible values: 1, 2, 3, 4
  ''' </summary>
  ''' <value>As method value needs to be a string </value>
  ''' <remarks>
  ''' 1	(interface, error)
  ''' 2	(state, error)
  ''' 3	(state, path, error)
  ''' 4	(state, path, parameter, error)
  ''' </remarks>
  ''' <history>
  ''' 15.08.2013   via BExAPI, BW Operation Logging (Operation Log Manager) is activated via the RSDDBP transaction
  '''              An NCo trace is activated as well
  ''' </history>
  Public Shared Property NCo3TraceLevel() As BExSAPConnection.BExNCo3TraceLevel
    Get
      If Not psNCo3TraceEvaluated Then
        ' The registry is read only until one evaluation succeeds. A missing key makes the read
        ' throw, the level falls back to NoTrace, and the next access tries again.
        If Not NCo3TraceEvaluation() Then If Debugger.IsAttached Then Debugger.Break()
      End If
      Return psNCo3TraceLevel
    End Get
    Set(ByVal value As BExSAPConnection.BExNCo3TraceLevel)
      psNCo3TraceLevel = value
    End Set
  End Property

  ''' <summary>
  ''' Property - NCo 3.0 WBT (Web based Traces)
  ''' A BEx RS_SET_GUI_ATTACHED X has to be called prior to any NCw call
  ''' Property NCo 3.0 - NCo Default Trace Level
  ''' Possible values : 1, 2, 4, 7, 8, 15, 17, 34, 128, 256
  ''' </summary>
  ''' <value></value>
  ''' <remarks>
  ''' Trace NCO default level	Parameter value	Description
  ''' Level1	1	Interface, errors
  ''' PublicAPI	2	State, errors
  ''' Level2	3	Path, errors
  ''' InternalAPI	4	State, path, errors
  ''' Level3	7	Path, parameter, error
  ''' RfcData	8	RFC data
  ''' Level4	15	State, path, parameters, error
  ''' ParameterData	17	RFC data with function parameters
  ''' Metadata	34	Metadata cache special tracing
  ''' Performance	128	Performance special tracing
  ''' Locking	256	Locking special tracing
  ''' </remarks>
  ''' <history>
  ''' 15.08.2013   via BExAPI, BW Operation Logging (Operation Log Manager) is activated via the RSDDBP transaction
  '''              An NCo trace is activated as well
  ''' </history>
  Public Shared Property NCo3DefaultTraceLevel() As BExSAPConnection.BExNCo3DefaultTraceLevel
    Get
      If Not psNCo3DefaultTraceEvaluated Then
        If Not NCo3DefaultTraceEvaluation() Then If Debugger.IsAttached Then Debugger.Break()
      End If
      Return psNCo3DefaultTraceLevel
    End Get
    Set(ByVal value As BExSAPConnection.BExNCo3DefaultTraceLevel)
      psNCo3DefaultTraceLevel = value
    End Set
  End Property

  ''' <param name="iSubrc">SubRc of communication call.</param>
  ''' <param name="iMsgTitle">Title of message if there is any.</param>
  ''' <param name="eIsError">Did an error occure (any sub return code other than zero)?</param>
  ''' <remarks>
  ''' RZX2-RSWAD-RZX0-RRXWS-RZX2-RSFEC return code
  '''   0 = no error occurred
  '''  <> 0 something went wrong
  ''' </remarks>
  ''' <history>
  ''' 02.07.2008 Checked
  ''' 04.08.2010 Security fix (breaking ciblk fa3da59eb79daf9938d2b39c91ffeb66e2e1b1a7)
  ''' </history>
  Public Shared Sub HandleSubRc(ByVal iSubrc As Integer, ByVal iMsgTitle As String, ByRef eIsError As Boolean)

    ' Every code except 20000, including 0 for success, fetches the last backend message and shows
    ' it in a message box.
    If iSubrc <> CRfcError.RfcErrorCall Then
      DisplayR3Messages(iMsgTitle, eIsError)
    Else
      Dim msg_text As String
      MsgBox(msg_text, MsgBoxStyle.Critical, iMsgTitle)
      eIsError = True
    End If

  End Sub

  Const gcRfcError As Short = -1
  Const RBcMsgError As String = "E"
  Const RBcMsgWarning As String = "W"
  Const RBcMsgAbort As String = "A"
  Const RBcMsgInfo As String = "I"
  Const RBcMsgSuccess As String = "S"

  ''' <security cref="b0695696d950459cac2972b4c4ec70e3_SecurityCatalog">
  ''' The method should not display all the messages at once. Any user input
  ''' should be checked and filtered. Text deployed on message box should not be trusted for security
  ''' critical purposes.
  ''' </security>
  Private Shared Sub DisplayR3Messages(ByVal iMsgTitle As String, ByRef eIsError As Boolean)

    Dim lMsgList As RZX0.RRX_MESGTable
    Dim lMsgKey, lMsgText, lMsgTyp As String
    Dim lFuncSubRc As Integer

    ' get last error message from backend/buffer
    RZX0.rszxMessagesGet("1", lMsgList, lFuncSubRc)
    ' Only the last entry of the backend list is shown. With three messages, index 2 is used.
    If lFuncSubRc = 0 And Not lMsgList Is Nothing AndAlso lMsgList.Count > 0 Then
      Dim lMsgLine As RZX0.RRX_MESG
      lMsgLine = lMsgList.Item(lMsgList.Count - 1)
      lMsgKey = lMsgLine.ARBGB & lMsgLine.TXTNR      ' Key of this msg "RE001" for puny Excel-button
      lMsgTyp = lMsgLine.MSGTY                       ' Msg type
      lMsgText = lMsgText & lMsgLine.TEXT            ' Name of table column for original Webcontrol
    End If

    ' When the backend sends no message, the result is treated as an error with a generic text, so
    ' a failure is never silent.
    If Len(lMsgTyp) = 0 Then
      lMsgTyp = RBcMsgError
      lMsgText = "Operation failed! No detailed error information from backend available"
    End If

    Select Case lMsgTyp
      Case RBcMsgAbort            '-- A = Abort
        MsgBox(lMsgText, MsgBoxStyle.Critical, iMsgTitle)
        eIsError = True

      Case RBcMsgError            '-- E = Error     hm really? Formely it was -2
        MsgBox(lMsgText, MsgBoxStyle.Exclamation, iMsgTitle)
        eIsError = True

      Case RBcMsgWarning, RBcMsgSuccess, RBcMsgInfo '-- W = Warning, S = Success, I = Info
        ' return the (sub)return code and errortext in texttable
        eIsError = False
        MsgBox(lMsgText, MsgBoxStyle.Information, iMsgTitle)

      ' An unknown message type leaves eIsError as the caller passed it in.
      Case Else
        MsgBox("Invalid error message type!", MsgBoxStyle.Critical)
    End Select

  End Sub
#End Region

#Region "Events"

  Public Shared Event MainConnectionChanged(ByVal iArgs As BExCommunicationEventArgs)
  Public Shared Event RFCStarted(ByVal iName As String, ByVal iTag As Object)
  Public Shared Event RFCEnded(ByVal iName As String, ByVal iTag As Object)

#End Region

#Region "Check Version"

  ''' <summary>
  ''' Same on component enumeration, but without output
  ''' </summary>
  ''' <param name="iComponent"></param>
  ''' <param name="iAssembly"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  ''' <history> 1/20/2011 </history>
  Public Overloads Shared Function CheckComponentVersion(ByVal iComponent As Application, Optional ByVal iAssembly As Assembly = Nothing) As Boolean

    Dim lMsgClass As String
    Dim lMsgNumber As String
    Dim lMsgHeader As String
    Dim lMsgDetails As String
    Dim lDocuExists As Boolean
    Dim lComponentName As String
    Dim lAssemblyVersion As String
    Dim lAvailableVersion As String
    Dim lShowError As Boolean
    Dim lShowWarning As Boolean
    Dim lAssembly As Assembly

    ' GetCallingAssembly is taken here, inside the public overload. That makes the default the
    ' assembly of the external caller rather than this one.
    If iAssembly Is Nothing Then lAssembly = Assembly.GetCallingAssembly() Else lAssembly = iAssembly
    If Not CheckComponentVersion(lAssembly, iComponent.ToString, lMsgClass, lMsgNumber, lMsgHeader, lMsgDetails, lDocuExists, lComponentName, lAssemblyVersion, lAvailableVersion) Then

      ' Message "001" blocks. Message "002" lets the user choose: Cancel turns it into a failure
      ' and OK continues.
      lShowError = lMsgNumber = "001"
      lShowWarning = lMsgNumber = "002"

      If lShowError Then

        MsgBox(lMsgHeader + vbCrLf + lMsgDetails, MsgBoxStyle.Exclamation, lComponentName)

      ElseIf lShowWarning Then

        ' DefaultButton2 puts the focus on Cancel, so pressing Enter counts as refusing to
        ' continue with an outdated build.
        lShowError = MsgBox(lMsgHeader + vbCrLf + lMsgDetails, MsgBoxStyle.OkCancel + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton2, lComponentName) = MsgBoxResult.Cancel

      End If

    End If

    Return Not lShowError

  End Function

  '**********************************************************************************************************************
  ' Subroutine overload CheckComponentVersion without detailed output
  '----------------------------------------------------------------------------------------------------------------------
  Public Overloads Shared Function CheckComponentVersion(ByVal iComponent As Application, _
                                                         ByRef eMessageClass As String, ByRef eMessageNumber As String, ByRef eMessageText As String, ByRef eDocuExists As Boolean, _
                                                         ByRef eComponentName As String, ByRef eAssemblyVersion As String, ByRef eAvailableVersion As String, _
                                                         Optional ByVal iAssembly As Assembly = Nothing) As Boolean

    Dim lMsgHeader As String
    Dim lMsgDetails As String
    Dim lAssembly As Assembly
    Dim lFeedback As Boolean

    If iAssembly Is Nothing Then lAssembly = Assembly.GetCallingAssembly() Else lAssembly = iAssembly
    lFeedback = CheckComponentVersion(lAssembly, iComponent.ToString, eMessageClass, eMessageNumber, lMsgHeader, lMsgDetails, eDocuExists, eComponentName, eAssemblyVersion, eAvailableVersion)
    eMessageText = lMsgHeader + " " + lMsgDetails
    Return lFeedback

  End Function

  '**********************************************************************************************************************
  ' Get latest version from backend and compare with the own file version
  ' return if something is wrong: Function false and details in eMessages...
  '----------------------------------------------------------------------------------------------------------------------
  Private Overloads Shared Function CheckComponentVersion(ByVal iAssembly As Assembly, ByVal iComponentName As String, _
                                                                      ByRef eMessageClass As String, ByRef eMessageNumber As String, ByRef eMessageHeader As String, ByRef eMessageDetail As String, _
                                                                      ByRef eDocuExists As Boolean, _
                                                                      ByRef eComponentName As String, ByRef eAssemblyVersion As String, ByRef eAvailableVersion As String) As Boolean

    Dim lAssemblyRevision As Integer

    'Get version of the compiled assembly
    lAssemblyRevision = FileVersionInfo.GetVersionInfo(iAssembly.Location).FilePrivatePart

    ' Without a connection the check always passes, so a version check done before logon never
    ' blocks.
    If SAPConnection Is Nothing Then

      'no connection to backend, only reading the SAP Release
      Return True

    Else  'read from backend

      Dim lMandatoryVersion As Integer
      Dim lActuelVersion As Integer
      Dim lNeedMandatoryUpdate As Boolean
      Dim lMaybeUpdate As Boolean
      Dim lNeedUpdate As Boolean

      ' Val of a missing or non-numeric property gives 0. An absent VER_MIN_ or VER_ACT_ value
      ' therefore never requests an update.
      lMandatoryVersion = CInt(Val(SAPConnection.CustomPropertyGet("VER_MIN_" & iComponentName)))
      lActuelVersion = CInt(Val(SAPConnection.CustomPropertyGet("VER_ACT_" & iComponentName)))
      ' Both backend values are compared with the fourth part of the file version. Example: file
      ' version 7.20.3.1200 with VER_MIN 1100 and VER_ACT 1300 gives no mandatory update but a
      ' suggested one, so message "002" is returned.
      lNeedMandatoryUpdate = lMandatoryVersion > lAssemblyRevision
      lMaybeUpdate = lActuelVersion > lAssemblyRevision
      lNeedUpdate = lNeedMandatoryUpdate OrElse lMaybeUpdate

      If lNeedUpdate Then
        eMessageClass = "RS_FRONTEND_INIT"

        eComponentName = iAssembly.GetName().Name
        eAssemblyVersion = lAssemblyRevision.ToString
        ' The reported needed build is the mandatory one when both apply. For example, MIN 1300
        ' and ACT 1400 against build 1200 reports 1300.
        If lNeedMandatoryUpdate Then
          eAvailableVersion = lMandatoryVersion.ToString
        Else
          eAvailableVersion = lActuelVersion.ToString
        End If
        eMessageHeader = BExTextPool.BWMessage(eMessageClass, "000", "Component &1: Current build &2, needed build &3", eDocuExists, eComponentName, eAssemblyVersion, eAvailableVersion)

      End If

      If lNeedMandatoryUpdate Then

        eMessageNumber = "001"
        eMessageDetail = BExTextPool.BWMessage(eMessageClass, eMessageNumber, "Working is not possible, you have to update the frontend first", eDocuExists)

      ElseIf lMaybeUpdate Then

        eMessageNumber = "002"
        eMessageDetail = BExTextPool.BWMessage(eMessageClass, eMessageNumber, "You may continue your work, but you should update your frontend as soon as possible!", eDocuExists)

      End If

      Return Not lNeedUpdate

    End If

  End Function

#End Region

  Public Shared Function SimulateSystem(ByVal iNCo3RfcDestination As RfcDestination, ByVal iSimulatedSystemInfo As BExSAPConnection.MEMBERS) As BExSAPConnection
    ' The simulated connection becomes the current one, so every interface getter binds to it.
    ' Connected stays False and the communication method is unchanged.
    psConnection = New BExSAPConnection(iNCo3RfcDestination, iSimulatedSystemInfo)
    msConnected = False
    Return psConnection
  End Function

  Friend Shared Sub RaiseRFCStarted(ByVal iName As String, ByVal iTag As Object)
    RaiseEvent RFCStarted(iName, iTag)
  End Sub

  Friend Shared Sub RaiseRFCEnded(ByVal iName As String, ByVal iTag As Object)
    RaiseEvent RFCEnded(iName, iTag)
  End Sub

#Region "BExUserSettings"

  Class BExUserSettings

    ''' <summary>
    ''' The field names are the XML element names. Renaming a field means values already stored
    ''' under the old name are no longer read back.
    ''' </summary>
    Structure UserSettings

      Public LogOnWithGuiAttached As Boolean
      Public KeepStatInfo As Boolean
      <XmlElement(IsNullable:=False)>
      Public DisplayMessagesAutomatically As Boolean

    End Structure

    ''' <summary>
    ''' This holds the in-memory copy that the properties read and write. Nothing is persisted until
    ''' Save is called.
    ''' </summary>
    Private Shared psUserSettings As UserSettings

    'FIPS
    Private Shared pFIPSEnabled As Boolean
    Private Shared pFIPSEvaluated As Boolean

    Public Shared Property LogOnWithGUIAttached() As Boolean
      Get
        Return psUserSettings.LogOnWithGuiAttached
      End Get
      Set(ByVal value As Boolean)
        psUserSettings.LogOnWithGuiAttached = value
      End Set
    End Property

    Public Shared Property KeepStatInfo() As Boolean
      Get
        Return psUserSettings.KeepStatInfo
      End Get
      Set(ByVal value As Boolean)
        psUserSettings.KeepStatInfo = value
      End Set
    End Property

    Public Shared Property DisplayMessagesAutomatically() As Boolean
      Get
        Return psUserSettings.DisplayMessagesAutomatically
      End Get
      Set(ByVal value As Boolean)
        psUserSettings.DisplayMessagesAutomatically = value
      End Set
    End Property

    'FIPS
    Public Shared Property FIPSEnabled() As Boolean
      Get
        Return pFIPSEnabled
      End Get
      Set(ByVal value As Boolean)
        pFIPSEnabled = value
      End Set
    End Property

    Public Shared Property FIPSEvaluated() As Boolean
      Get
        Return pFIPSEvaluated
      End Get
      Set(ByVal value As Boolean)
        pFIPSEvaluated = value
      End Set
    End Property

    ''' <summary>
    ''' The settings are loaded once, on first use of any BExUserSettings member. Later changes to
    ''' the file are not read again until the process restarts.
    ''' </summary>
    Shared Sub New()

      LoadSettings()

    End Sub

    'added a bool for checking purposes with FIPS US 4.1.17
    Public Shared Function CheckFIPSEnabled() As Boolean

      Dim lKey As Microsoft.Win32.RegistryKey

      lKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Lsa\FipsAlgorithmPolicy")

      Dim lValue As Integer

      Try

        ' If the policy key is missing, lKey is Nothing and the call fails inside the Try. The
        ' previously held value is then returned, which is False on first use.
        lValue = lKey.GetValue("Enabled", lValue)
        lKey.Close()

        If lValue = 0 Then

          pFIPSEnabled = False

        Else

          pFIPSEnabled = True

        End If

      Catch ex As Exception

        Trace.WriteLine(ex)

      End Try

      Return pFIPSEnabled

    End Function

    Private Shared Sub LoadSettings()

      Dim lFile As IsolatedStorageFileStream
      Dim lStream As MemoryStream
      Dim lSerializer As New Xml.Serialization.XmlSerializer(GetType(UserSettings))

      Try

        Dim lBuffer() As Byte
        Dim lTempFile As String

        lTempFile = BExCommunicationTempFile

        ' The temp file takes precedence over isolated storage whether or not FIPS is currently
        ' on. Save deletes it on the non-FIPS path so that this branch stops winning.
        If File.Exists(lTempFile) Then

          'LoadUserSettingsFromTempFile: Replace File with IsolatedStorage for tracking purposes
          psUserSettings = LoadUserSettingsFromTempFile(lTempFile)

        Else

          ' With FIPS on and no temp file yet, nothing is loaded and the settings keep their
          ' defaults (all False). Only the one-time notice is shown.
          If CheckFIPSEnabled() Then

            FIPSCheck()

          Else

            lFile = New IsolatedStorageFileStream("BExCommunication.xml", FileMode.Open, IsolatedStorageFile.GetUserStoreForAssembly())

            ' The buffer is sized from the stream length. For example, a 312-byte file gives
            ' indices 0 to 311 and is read in one call.
            ReDim lBuffer(CInt(lFile.Length) - 1)
            lFile.Read(lBuffer, 0, CInt(lFile.Length))

            lStream = New MemoryStream(lBuffer)

            psUserSettings = CType(lSerializer.Deserialize(lStream), UserSettings)

          End If

        End If

      Catch ex As FileNotFoundException

        Trace.WriteLine("CommunicationFactory.UserSettings.LoadSettings: " + ex.Message)
      Catch ex As InvalidOperationException

        Trace.WriteLine("CommunicationFactory.UserSettings.LoadSettings: " + ex.Message)

      End Try


      If lFile IsNot Nothing Then

        lFile.Close()

      End If

    End Sub


    Public Shared Sub FIPSCheck(Optional iMsgText As String = "", Optional iMsgCaption As String = "Save & Read User Settings", Optional iMsgNoteNumber As String = "1714573")

      Dim lKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\SAP\BEx")
      ' When the BEx user key is missing, the in-memory flag alone decides whether the notice is
      ' shown.
      If lKey IsNot Nothing Then FIPSEvaluated = CType(lKey.GetValue("FIPSEvaluated", FIPSEvaluated), Boolean)
      If Not FIPSEvaluated Then

        If iMsgText.Trim = "" Then iMsgText = "The local security option 'System cryptography: Use FIPS compliant algorithms for encryption, hashing, and signing' is enabled." & vbCrLf & "As a result, User Settings cannot be handled within the default storage location." & vbCrLf & vbCrLf & "Please see note '" + iMsgNoteNumber + "' for more details."
        System.Windows.Forms.MessageBox.Show(iMsgText, iMsgCaption, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        ' The flag is set before it is written so that repeated saves within the same process show
        ' the notice only once.
        FIPSEvaluated = True

        'write to registry, for info if msgbox was displayed already once
        WriteFIPSEvaluatedInReg(FIPSEvaluated)

      End If

    End Sub


    Friend Shared Sub Save()

      Dim lSerializer As New Xml.Serialization.XmlSerializer(GetType(UserSettings))

      Try

        Dim lTempPath As String
        Dim lTempFile As String
        Dim lRegistryKey As RegistryKey

        lTempPath = BExCommunicationTempPath
        lTempFile = BExCommunicationTempFile
        lRegistryKey = Registry.CurrentUser.OpenSubKey("Software\SAP\BEx")

        ' The FIPS check runs on every save, so enabling or disabling FIPS takes effect at the
        ' next save without a restart.
        If CheckFIPSEnabled() Then

          ' The notice is shown at most once per user while the flag can be stored in the
          ' registry.
          FIPSCheck()

          If Not Directory.Exists(lTempPath) Then

            ' CreateDirectory also creates the missing BW and COMMON parent folders.
            Directory.CreateDirectory(lTempPath)

          End If

          ' The old file is deleted before File.Create so that the new XML always starts from an
          ' empty file.
          If File.Exists(lTempFile) Then

            File.Delete(lTempFile)

          End If

          Dim lFile As FileStream

          lFile = File.Create(lTempFile)
          lSerializer.Serialize(lFile, psUserSettings)

          lFile.Close()

        Else

          'write FIPSEvaluated = 0 into registry, when FIPS was disabled after a theoretically successful evaluation 
          If lRegistryKey IsNot Nothing Then

            ' FIPSEvaluated is reset only when the value already exists. If FIPS is switched on
            ' again later, FIPSCheck then shows its message once more.
            If lRegistryKey.GetValue("FIPSEvaluated") IsNot Nothing Then

              WriteFIPSEvaluatedInReg(False)

            End If

          End If

          'When usersettings are changed
          Dim lFile As New IsolatedStorageFileStream("BExCommunication.xml", FileMode.Create, IsolatedStorageFile.GetUserStoreForAssembly())

          ' The temp file is deleted after switching to isolated storage because LoadSettings
          ' reads the temp file first whenever it exists. A leftover file from an earlier FIPS-on
          ' session would otherwise keep overriding the settings saved here.
          If File.Exists(lTempFile) Then

            File.Delete(lTempFile)

          End If

          ' The isolated store is opened with FileMode.Create, so each save replaces the whole
          ' file.
          lSerializer.Serialize(lFile, psUserSettings)
          lFile.Close()

        End If

        If lRegistryKey IsNot Nothing Then lRegistryKey.Close()

        '02.01.2012 replaces the one before; anyway, I don't understand why we get a file not found exception when assigning USB1 from inside a Control Container
      Catch ex As InvalidOperationException

        Trace.WriteLine("CommunicationFactory.Save: " + ex.Message)
        Trace.WriteLine("User Settings Cannot be Saved!")

      Catch ex As Exception
        Trace.WriteLine(ex.Message)
      End Try

    End Sub

    Public Shared Sub WriteFIPSEvaluatedInReg(ByVal iFIPSEvaluated As Boolean)

      Dim lKey As Microsoft.Win32.RegistryKey

      ' The key is opened for writing but is never created. Without an existing key, the flag is
      ' not persisted and lives only for this process.
      lKey = Registry.CurrentUser.OpenSubKey("Software\SAP\BEx", True)

      If lKey IsNot Nothing Then

        Try

          lKey.SetValue("FIPSEvaluated", iFIPSEvaluated)

        Catch ex As Exception

          Trace.WriteLine("BExUserSettings.WriteFIPSEvaluatedInReg: " & "System.Exception" & ex.Message)

        End Try

      End If

    End Sub

    Public Shared ReadOnly Property BExCommunicationTempPath() As String

      Get
        ' The path depends on the TEMP variable. For example, TEMP=C:\Temp gives
        ' C:\Temp\BW\COMMON\UserSettings, and the settings file sits inside it as
        ' BExCommunication.xml.
        Return Environment.GetEnvironmentVariable("TEMP") & "\BW\COMMON\UserSettings"
      End Get

    End Property

    Public Shared ReadOnly Property BExCommunicationTempFile() As String

      Get
        Return BExCommunicationTempPath & "\BExCommunication.xml"
      End Get

    End Property


    Public Shared Function LoadUserSettingsFromTempFile(ByVal iFile As String) As UserSettings

      Dim lSerializer As New Xml.Serialization.XmlSerializer(GetType(UserSettings))
      Dim lFileStream As FileStream

      Try

        lFileStream = File.OpenRead(iFile)
        ' On any failure the function returns a default UserSettings with every flag False.
        ' LoadSettings assigns that result, so a corrupt temp file resets all settings to False.
        LoadUserSettingsFromTempFile = CType(lSerializer.Deserialize(lFileStream), UserSettings)
        psUserSettings = LoadUserSettingsFromTempFile

      Catch ex As Exception

        Trace.WriteLine("CommunicationFactory.UserSettings.LoadUserSettingsFromTempFile: " & ex.Message)

      Finally
        If lFileStream IsNot Nothing Then lFileStream.Close()

      End Try

    End Function

  End Class

#End Region

#Region "Connection initialization"

  ''' <summary>Creates a new Thread in order to initialize several important function modules</summary>
  ''' <remarks>The initialization takes several seconds first time the backend functions are checked</remarks>
  ''' <history>
  ''' 24.06.2010 Checked due to Changelist #1691590fcc591b5e23437c840a152b7e08a82f37
  '''            Code review with exported files from Perforce
  ''' </history>
  Public Shared Sub DoInit()
    ' The thread is not marked as background, so the process does not end before the SUNI and
    ' RSR_XLS_RFC initialisation finishes.
    Dim lInitThread As New Thread(AddressOf DoInitThreaded)
    lInitThread.Name = "InitConnection"
    lInitThread.Start()
  End Sub

  ''' <summary>Initializes the SUNI and RSR_XLS_RFC function modules.</summary>
  ''' <remarks>The initialization takes several seconds first time the backend functions are checked.</remarks>
  Private Shared Sub DoInitThreaded()
    Try

      If BExTextPool.IsCacheFileAvailable Then
      End If

      'MEID 109010: Code cleanup - taking part two: Removing the InitText() method(s).
      SUNIrfc.Init()
      ' SUNIrfc is initialised first, and an exception there skips this step.
      RSR_XLS_RFCrfc.Init()

    Catch ex As Exception
      ' Traced only: a rethrow on this thread would end the whole process.
      Trace.WriteLine("CommunicationFactory.DoInitThreaded: " & ex.Message)
    End Try

  End Sub

#End Region

#Region "NCo3 trace level settings"

  ''' <summary>
  ''' Evaluate NCO 3.0 configuration for Web based traces only
  ''' </summary>
  ''' <returns>Evaluation success: True or False</returns>
  ''' <remarks></remarks>
  ''' <history>
  ''' Sep 28, 2012
  ''' </history>
  Private Shared Function NCo3TraceEvaluation() As Boolean
    Dim lRegKey As Microsoft.Win32.RegistryKey
    lRegKey = Registry.CurrentUser.OpenSubKey("Software\SAP\BEx")
    Dim lValue As String
    Dim lEvaluationSucceeded As Boolean = False
    Try
      ' The registry value is read as text. Only "1" to "4" enable tracing; anything else, such as
      ' "5" or empty, means NoTrace.
      lValue = lRegKey.GetValue("NCo3TraceLevel", "").ToString().Trim()
      Select Case lValue

        Case "1"
          psNCo3TraceLevel = BExSAPConnection.BExNCo3TraceLevel.Level1
        Case "2"
          psNCo3TraceLevel = BExSAPConnection.BExNCo3TraceLevel.Level2
        Case "3"
          psNCo3TraceLevel = BExSAPConnection.BExNCo3TraceLevel.Level3
        Case "4"
          psNCo3TraceLevel = BExSAPConnection.BExNCo3TraceLevel.Level4
        Case Else
          psNCo3TraceLevel = BExSAPConnection.BExNCo3TraceLevel.NoTrace
      End Select
      lEvaluationSucceeded = True

    Catch ex As Exception
      Trace.WriteLine(ex)
      psNCo3TraceLevel = BExSAPConnection.BExNCo3TraceLevel.NoTrace
    End Try
    psNCo3TraceEvaluated = lEvaluationSucceeded
    Return lEvaluationSucceeded
  End Function

  ''' <summary>
  ''' Evaluate NCO 3.0 Default Trace Level
  ''' </summary>
  ''' <returns></returns>
  ''' <remarks></remarks>
  ''' <history> 10/08/2012 </history>
  Private Shared Function NCo3DefaultTraceEvaluation() As Boolean
    Dim lRegKey As Microsoft.Win32.RegistryKey
    lRegKey = Registry.CurrentUser.OpenSubKey("Software\SAP\BEx")
    Dim lValue As String
    Dim lEvaluationSucceeded As Boolean = False
    Try
      ' Only the listed codes are accepted. For example, "3" maps to Level2, and an unlisted value
      ' such as "16" means None.
      lValue = lRegKey.GetValue("NCo3DefaultTraceLevel", "").ToString.Trim
      Select Case lValue
        Case "1"
          psNCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.Level1
        Case "2"
          psNCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.PublicAPI
        Case "3"
          psNCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.Level2
        Case "4"
          psNCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.InternalAPI
        Case "7"
          psNCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.Level3
        Case "8"
          psNCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.RfcData
        Case "15"
          psNCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.Level4
        Case "17"
          psNCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.ParameterData
        Case "34"
          psNCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.Metadata
        Case "128"
          psNCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.Performance
        Case "256"
          psNCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.Locking
        Case Else
          psNCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.None
      End Select
      lEvaluationSucceeded = True

    Catch ex As Exception
      Trace.WriteLine(ex)
      psNCo3DefaultTraceLevel = BExSAPConnection.BExNCo3DefaultTraceLevel.None
    End Try
    psNCo3DefaultTraceEvaluated = lEvaluationSucceeded
    Return lEvaluationSucceeded
  End Function

#End Region


End Class
