' Wraps one RFC destination and holds the system information a frontend reads after logon.
' ObtainSystemInformationandCheckVersion has to run first. Its GetSystemInformation asks the
' server for GET_SYSTEM_INFORMATION through RSR_NET_INTERFACE, deserializes the MEMBERS XML into
' mSystemInfo, copies each MEMBERS child into mSystemProperties and the property bag into
' mProperties, or falls back to the older control-texts call. Most properties read those three
' stores, so until that call (or the simulated constructor) they give Nothing, empty or false.
' Version checks compare ServerVersion as strings, the debug-level methods send further
' RSR_NET_INTERFACE commands and write results back into mSystemInfo, and Close ends the RFC
' context.
Option Explicit On 
Option Strict On
Imports com.sap.bi.et.common
Imports [SAP].Middleware.Connector
Imports com.sap.bi.et.R3ConnectionLayer

Public Class BExSAPConnection
    ''' <summary>
    ''' Flag fields from the server carry this value for true. The properties test them with =, and
    ''' VB string comparison treats Nothing as "", so a flag the server did not send reads as false.
    ''' </summary>
    Public Const ABAP_TRUE As String = "X"

#Region " Statics "
    ''' <summary>
    ''' Field names must match the child element names of the MEMBERS XML, because
    ''' GetSystemInformation deserializes that element straight into this structure. Elements the
    ''' server does not send leave their field as Nothing. Most fields are strings, either "X"-style
    ''' flags or raw texts.
    ''' </summary>
    Public Structure MEMBERS
        Public LANGU As String
        Public BWUSER As String
        Public SERVER_VERSION As String
        Public HTTP_PREFIX As String
        Public HTTPS_PREFIX As String
        Public SHOW_FOLDERS As String
        Public SHOW_HISTORY As String
        Public PORTAL_AVAILABLE As String
        Public PORTAL50_AVAILABLE As String
        Public CLIENT As String
        Public HOST As String
        Public SYSID As String
        Public SYSAPRL As String
        Public WAD_START_AUTH As String
        ''' <summary>
        ''' IsNullable:=False only affects serialization: a Nothing value is left out instead of
        ''' written as a nil element. On reading, a missing element still leaves the field as
        ''' Nothing.
        ''' </summary>
        <Xml.Serialization.XmlElement(IsNullable:=False)> Public GUI_ATTACHED As String ' new in 4.0A 
        Public CTO_DLG_ACTIVE As String ' new in 4.6A 
        Public LOG_SYS_NAME As String ' new in 4.6C 
        Public BROADCASTER_AVAILABLE As String ' new in 4.6C 
        ''' <summary>
        ''' The XML holds PROPERTY_BAG as a wrapper element with one RSFRONTENDINIT child per
        ''' ID/DATA pair. GetSystemInformation copies these pairs into mProperties, which the
        ''' B4Hana, TLOGO and BEx tool properties read.
        ''' </summary>
        <Xml.Serialization.XmlArray("PROPERTY_BAG"), Xml.Serialization.XmlArrayItem("RSFRONTENDINIT")> Public PROPERTY_BAG As PropertyEntry() ' new in 7.01
        Public DB_CODEPAGE As String ' new in 7.00
        Public APPL_CODEPAGE As String ' new in 7.00
        Public NLS_BIDI_PAGE As String ' new in 8.0.1.3
        Public DEFAULT_WORKBOOK As String ' new in 7.01
        <Xml.Serialization.XmlElement(IsNullable:=False)> Public DEFAULT_WORKBOOK_TITLE As String ' new in BW BPS
        Public BC_USE_3X_WEBRUNTIME As String
        Public BC_NO_PRECALC_SERVER As String
        Public BC_NO_PORTAL_CONNECTED As String ' new in 7.10
        Public PORTAL_RFCDEST As String ' new in 7.30
        Public PORTAL_SYSTEM_NAME As String ' new in 7.30
        Public PORTAL_IS_DEFAULT_PORTAL As String ' new in 7.30
        Public PORTAL_URL_PREFIX As String ' new in 7.30
        Public PORTAL_KM_RM_PREFIX As String ' new in 7.30
        Public PORTAL_KM_SERVICE_URL As String ' new in 7.30
        Public PORTAL_KM_BI_PAGE_CACHE As String ' new in 7.30
        Public BI_RUNTIME_URL_PREFIX As String ' new in 7.30
        <Xml.Serialization.XmlElement(IsNullable:=False)> Public WEBDYNPRO_URL_PREFIX As String ' new in 700
        <Xml.Serialization.XmlElement(IsNullable:=False)> Public SYSTEM_CATEGORY As String ' new in 620X 
        <Xml.Serialization.XmlElement(IsNullable:=False)> Public IS_CONTENT_SYSTEM As String ' new in 6.30 
        <Xml.Serialization.XmlElement(IsNullable:=False)> Public CAN_CHANGE_PFCG_ROLES As String ' new in 7.00
        <Xml.Serialization.XmlElement(IsNullable:=False)> Public NGAP_SYSTEM As String ' new in 7.20
        <Xml.Serialization.XmlElement(IsNullable:=False)> Public ORIGINAL_DEFAULT_WORKBOOK As String ' new in BW 701 #IN 215030/2003B
        <Xml.Serialization.XmlElement(IsNullable:=False)> Public IS_SYSTEM_CHANGEABLE As String ' new in BW 701 #IN 215030/2003B
        <Xml.Serialization.XmlElement(IsNullable:=False)> Public USER_DEBUG_SETTING As String ' new in 7.0
        <Xml.Serialization.XmlElement(IsNullable:=False)> Public CURRENT_DEBUG_SETTING As String ' new in 7.0
        <Xml.Serialization.XmlElement(IsNullable:=False)> Public MASK_DATE As String
        <Xml.Serialization.XmlElement(IsNullable:=False)> Public MASK_TIME As String
        <Xml.Serialization.XmlElement(IsNullable:=False)> Public DCPCHAR As String
        <Xml.Serialization.XmlElement(IsNullable:=False)> Public GROUPCHAR As String
        <Xml.Serialization.XmlElement(IsNullable:=False)> Public PLANNING_MODELER_URL As String 'new in 7.50
    End Structure


    ''' <summary>
    ''' Both delegates take the event args, not the connection itself. Receivers get the connection
    ''' from BExCommunicationEventArgs.
    ''' </summary>
    Public Delegate Sub NewValidConnectionEventHandler(ByVal oConnection As BExCommunicationEventArgs)
    Public Delegate Sub InvalidateConnectionEventHandler(ByVal oConnection As BExCommunicationEventArgs)


    ''' <summary>
    ''' These events are Shared, so every subscriber hears about every connection instance. A
    ''' handler has to look at the event args to tell which connection is meant.
    ''' </summary>
    Public Shared Event NewValidConnection As NewValidConnectionEventHandler
    Public Shared Event InvalidateConnection As InvalidateConnectionEventHandler

    ''' <summary>
    ''' Wraps the connection in BExCommunicationEventArgs and raises the shared event. Code outside
    ''' the class can only raise it through this helper.
    ''' </summary>
    Public Shared Sub RaiseEvent_NewValidConnection(ByVal iBexSAPCOnnection As BExSAPConnection)
        RaiseEvent NewValidConnection(New BExCommunicationEventArgs(iBexSAPCOnnection))
    End Sub


    Public Shared Sub RaiseEvent_InvalidateConnection(ByVal iBexSAPCOnnection As BExSAPConnection)
        RaiseEvent InvalidateConnection(New BExCommunicationEventArgs(iBexSAPCOnnection))
    End Sub

    ''' <summary>
    ''' Values 1 to 4 go to the server as their integer text, for example sapDebug goes as "3".
    ''' useDefault (-1) is never sent: GetSystemInformation and SetDebugLevel skip the parameter for
    ''' it.
    ''' </summary>
    Public Enum BExDebugLevel
        useDefault = -1
        endUser = 1
        customerDebug = 2
        sapDebug = 3
        sapDetailDebug = 4
    End Enum

    ''' <summary>
    ''' Parameter names sent with RSR_NET_INTERFACE requests. C_FRONTEND_TOOL and
    ''' C_FRONTEND_TOOL_VERSION are also the keys GetSystemInformation looks up in the caller's
    ''' tool/version Hashtable.
    ''' </summary>
    Public Const C_FRONTEND_TOOL As String = "FRONTEND_TOOL"
    Public Const C_FRONTEND_TOOL_VERSION As String = "FRONTEND_TOOL_VERSION"
    Public Const C_DEBUG_LEVEL As String = "DEBUG_LEVEL"
#End Region


#Region " Classes "
    ''' <summary>
    ''' Its Message is fixed, whatever text the exception is built with.
    ''' </summary>
    Public Class InvalidRequest
        Inherits System.Exception
        Public Overrides ReadOnly Property Message() As String
            Get
                Return "This property is only available in pre Apollo releases"
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Thrown when the server offers neither RS_SYSTEM_INFORMATION nor RSZ_X_CONTROL_TEXTS_GET, or
    ''' when the control-texts call returns an empty tree. It derives from SystemException, so a
    ''' Catch for Exception also catches it.
    ''' </summary>
    Public Class ForeignSystem
        Inherits SystemException
        Public Overrides ReadOnly Property Message() As String
            Get
                Return "The current system is not a BW System"
            End Get
        End Property
    End Class

    ''' <summary>
    ''' One property bag entry. ID becomes the key in mProperties and DATA becomes the value.
    ''' </summary>
    Public Class PropertyEntry
        Public ID As String 'Id of Property like WAD_LOAD_EXPOR = false
        Public DATA As String 'Value of Property like rekz for Plant
    End Class

#End Region


#Region "Members"
    Private mNCo3RfcDestination As RfcDestination
    Private mRfcSystemAttributes As RfcSystemAttributes
    Private mRfcSessionProvider As BExRfcSessionProvider
    Private mSystemInfo As MEMBERS
    ''' <summary>
    ''' Holds every direct child of the MEMBERS element by name with its inner text, including
    ''' elements MEMBERS has no field for. It is rebuilt on each GetSystemInformation.
    ''' StringDictionary keys ignore case.
    ''' </summary>
    Private mSystemProperties As New System.Collections.Specialized.StringDictionary
    ''' <summary>
    ''' Holds the property bag plus the cached SP_LEVEL_SAP_BW entry. Keys ignore case, and a
    ''' missing key reads as Nothing through Item.
    ''' </summary>
    Private mProperties As New System.Collections.Specialized.StringDictionary
    ''' <summary>
    ''' Every constructor sets this to the instance itself, so callers that lock on LockObject are
    ''' locking on the connection object.
    ''' </summary>
    Public LockObject As Object

#End Region

#Region "Interfaces"

    ''' <summary>
    ''' Close sets the backing field to Nothing. After that, members that use the destination see
    ''' Nothing.
    ''' </summary>
    Friend Property NCoDestination() As RfcDestination
        Get
            Return mNCo3RfcDestination
        End Get
        Set(ByVal value As RfcDestination)
            mNCo3RfcDestination = value
        End Set
    End Property

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Leaves mRfcSessionProvider as Nothing, so Close later unregisters Nothing. This constructor
    ''' also stops in the debugger when one is attached.
    ''' </summary>
    Sub New(ByVal iNCo3RfcDestination As RfcDestination)
        If System.Diagnostics.Debugger.IsAttached Then
            System.Diagnostics.Debugger.Break()
        End If
        mNCo3RfcDestination = iNCo3RfcDestination
        LockObject = Me
    End Sub

    ''' <summary>
    ''' Takes ready-made system info, so the properties answer without any server call.
    ''' GetSystemInformation is not needed unless real data is wanted.
    ''' </summary>
    Friend Sub New(ByVal iNCo3RfcDestination As RfcDestination, ByVal iSystemInfoSimulated As MEMBERS)
        mNCo3RfcDestination = iNCo3RfcDestination
        mSystemInfo = iSystemInfoSimulated
        LockObject = Me
    End Sub

#End Region

#Region "Methods"

#Region "Public"
    ''' <summary>
    ''' The only constructor that stores a session provider. Close and the ForeignSystem path in
    ''' GetSystemInformation pass it to UnregisterSessionProvider.
    ''' </summary>
    Public Sub New(ByVal iNCo3RfcDestination As RfcDestination, ByVal iRfcSessionProvider As BExRfcSessionProvider)
        mNCo3RfcDestination = iNCo3RfcDestination
        mRfcSessionProvider = iRfcSessionProvider
        LockObject = Me
    End Sub

    ''' <summary>
    ''' Read from the destination the first time it is needed and cached after that. It stays
    ''' Nothing while there is no destination, so members that read its fields need one.
    ''' </summary>
    Friend ReadOnly Property RfcSystemAttributes() As RfcSystemAttributes
        Get
            If mRfcSystemAttributes Is Nothing And Not NCoDestination Is Nothing Then
                mRfcSystemAttributes = NCoDestination.SystemAttributes
            End If
            Return mRfcSystemAttributes
        End Get
    End Property

    Public Function GetNCoDestination() As RfcDestination
        Return NCoDestination
    End Function

    ''' <summary>
    ''' Entry point after logon. The server call must succeed before BExTextPool.CheckAfterLogin
    ''' runs, because that call reads ServerVersion and BWLanguage from the freshly loaded info. Any
    ''' failure is traced and thrown again, so the text pool is not touched.
    ''' </summary>
    Public Sub ObtainSystemInformationandCheckVersion(Optional ByRef iToolVersionMapping As Hashtable = Nothing, _
        Optional ByVal iKeepStatisticInfo As Boolean = False, _
        Optional ByVal iDebugLevel As BExDebugLevel = BExDebugLevel.useDefault)
        Try
            Dim lPerformanceMeassurementStart As Long = Date.Now.Ticks
            GetSystemInformation(iToolVersionMapping, iKeepStatisticInfo, iDebugLevel)
        Catch ex As Exception
            BExTrace.WriteException("GetSystemInformation failed: ", ex)
            Throw ex
        End Try
        ' pControlTexts is filled only on the older control-texts path. On the
        ' RS_SYSTEM_INFORMATION path this method leaves it as it was, so CheckAfterLogin may get
        ' Nothing.
        Dim lPerformanceMeassurementEnd1 As Long = Date.Now.Ticks
        'Take over the session language into the textpool
        BExTextPool.CheckAfterLogin(ServerVersion, BWLanguage, pControlTexts)
    End Sub


    ''' <summary>
    ''' Runs only while a destination is set. Because the field is cleared, a second Close does
    ''' nothing.
    ''' </summary>
    Friend Sub Close()
        If Not NCoDestination Is Nothing Then
            RfcSessionManager.EndContext(mNCo3RfcDestination)
            mNCo3RfcDestination = Nothing
            RfcSessionManager.UnregisterSessionProvider(mRfcSessionProvider)
        End If
    End Sub

    ''' <summary>
    ''' Hands the ticket to the SUNI proxy of CommunicationFactory. This instance keeps no ticket
    ''' state.
    ''' </summary>
    Public Sub SetTicket(ByVal iTicket As String, ByVal iIndex As Integer)
        CommunicationFactory.SUNI.SetTicket(iTicket, iIndex)
    End Sub
    'get the current user ticket
    Public Function GetTicket() As String
        Return CommunicationFactory.SUNI.GetTicket
    End Function
    'how was the user logged on
    ' 0 logon by energy/user pwd etc..
    ' 1 logon by ticket
    ' 2 logon by CTS
    Public Function GetCallType() As Integer
        Return CommunicationFactory.SUNI.GetCallType
    End Function

    ''' <summary>
    ''' True only when GUI_ATTACHED is exactly "X". The older path always sets that value.
    ''' </summary>
    Public ReadOnly Property IsGUIAttached() As Boolean
        Get
            Return mSystemInfo.GUI_ATTACHED = ABAP_TRUE
        End Get
    End Property

    Public ReadOnly Property BWSystem() As String
        Get
            Return mSystemInfo.SYSID
        End Get
    End Property

    Public ReadOnly Property BWAppServer() As String
        Get
            Return NCoDestination.AppServerHost
        End Get
    End Property

    Public ReadOnly Property BWLogSystemName() As String
        Get
            Return mSystemInfo.LOG_SYS_NAME
        End Get
    End Property

    Public ReadOnly Property BWUser() As String
        Get
            Return mSystemInfo.BWUSER
        End Get
    End Property

    Public ReadOnly Property BWClient() As String
        Get
            Return mSystemInfo.CLIENT
        End Get
    End Property

    ''' <summary>
    ''' Converts the client string to a number, so a client of "007" gives 7.
    ''' </summary>
    Public ReadOnly Property BWClientInteger() As Integer
        Get
            Return CInt(BWClient)
        End Get
    End Property

    Public ReadOnly Property BWLanguage() As String
        Get
            Return mSystemInfo.LANGU
        End Get
    End Property

    Public ReadOnly Property BWHost() As String
        Get
            Return mSystemInfo.HOST
        End Get
    End Property

    ''' <summary>
    ''' Here any non-empty value counts as true, not only "X". Nothing compares equal to "", so a
    ''' missing field gives false. WADStartAuth and CTODlgActive follow the same rule.
    ''' </summary>
    Public ReadOnly Property ShowFolders() As Boolean
        Get
            Return mSystemInfo.SHOW_FOLDERS <> ""
        End Get
    End Property

    Public ReadOnly Property ShowHistory() As Boolean
        Get
            Return mSystemInfo.SHOW_HISTORY <> ""
        End Get
    End Property

    Public ReadOnly Property CTODlgActive() As Boolean
        Get
            Return mSystemInfo.CTO_DLG_ACTIVE <> ""
        End Get
    End Property

    ''' <summary>
    ''' Only the value "R" counts as right-to-left. Nothing and any other text give false.
    ''' </summary>
    Public ReadOnly Property BWisRTLLanguage() As Boolean
        Get
            Return mSystemInfo.NLS_BIDI_PAGE = "R"
        End Get
    End Property

    Public ReadOnly Property BWIsContentSystem() As Boolean
        Get
            Return mSystemInfo.IS_CONTENT_SYSTEM = ABAP_TRUE
        End Get
    End Property

    ''' <summary>
    ''' An empty or missing SYSTEM_CATEGORY also counts as such a system. Older servers that do not
    ''' send the field therefore land here and not in BWIsCustomerSystem.
    ''' </summary>
    Public ReadOnly Property BWIsSAPSystem() As Boolean
        Get
            Return mSystemInfo.SYSTEM_CATEGORY = "SAP" OrElse mSystemInfo.SYSTEM_CATEGORY = ""
        End Get
    End Property

    Public ReadOnly Property BWIsCustomerSystem() As Boolean
        Get
            Return mSystemInfo.SYSTEM_CATEGORY = "CUS"
        End Get
    End Property

    Public ReadOnly Property CanChangePFCGRoles() As Boolean
        Get
            Return mSystemInfo.CAN_CHANGE_PFCG_ROLES = ABAP_TRUE
        End Get
    End Property

    Public ReadOnly Property NGAP_SYSTEM() As Boolean
        Get
            Return mSystemInfo.NGAP_SYSTEM = ABAP_TRUE
        End Get
    End Property

    ''' <summary>
    ''' A missing field (Nothing) means changeable. A field sent empty, or with any value other than
    ''' "X", means not changeable.
    ''' </summary>
    Public ReadOnly Property IsSystemChangeable() As Boolean
        Get
            If mSystemInfo.IS_SYSTEM_CHANGEABLE Is Nothing Then
                Return True
            Else
                Return mSystemInfo.IS_SYSTEM_CHANGEABLE = ABAP_TRUE
            End If
        End Get
    End Property

    ''' <summary>
    ''' Uses the server's character only when CheckServerVersion("17","17") holds (server version
    ''' "70017" up to before "701", or "70117" and above) and the field was sent. Otherwise it uses
    ''' the current thread culture. NumberGroupSeperator follows the same rule.
    ''' </summary>
    Public ReadOnly Property NumberDecimalSeperator() As String
        Get
            If CheckServerVersion("17", "17") AndAlso mSystemInfo.DCPCHAR IsNot Nothing Then
                Return mSystemInfo.DCPCHAR
            Else
                Return System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator
            End If
        End Get
    End Property

    Public ReadOnly Property NumberGroupSeperator() As String
        Get
            If CheckServerVersion("17", "17") AndAlso mSystemInfo.GROUPCHAR IsNot Nothing Then
                Return mSystemInfo.GROUPCHAR
            Else
                Return System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberGroupSeparator
            End If
        End Get
    End Property

    ''' <summary>
    ''' The server mask is lowercased and then every m becomes M, to match the month letter of .NET
    ''' date patterns. For example, "DD.MM.YYYY" becomes "dd.mm.yyyy" and then "dd.MM.yyyy".
    ''' </summary>
    Public ReadOnly Property DateMask() As String
        Get
            If CheckServerVersion("17", "17") AndAlso mSystemInfo.MASK_DATE IsNot Nothing Then
                Return mSystemInfo.MASK_DATE.ToLower().Replace("m"c, "M"c)
            Else
                Return System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
            End If
        End Get
    End Property

    Public ReadOnly Property PlanningModellerURL() As String
        Get
            Return mSystemInfo.PLANNING_MODELER_URL
        End Get
    End Property

    ' Codepage from RFC_GET_SYSTEM_INFO (7.00)
    Public ReadOnly Property BWCodepageDB() As String
        Get
            ' Falls back to the destination's codepage only when the server sent no DB_CODEPAGE.
            ' With neither one available it returns Nothing.
            If mSystemInfo.DB_CODEPAGE Is Nothing AndAlso Not NCoDestination Is Nothing Then
                Return NCoDestination.Codepage
            Else
                Return mSystemInfo.DB_CODEPAGE
            End If

        End Get
    End Property

    Public ReadOnly Property WebDynproUrlPrefix() As String
        Get
            Return mSystemInfo.WEBDYNPRO_URL_PREFIX
        End Get
    End Property

    ' Codepage from RFC_GET_SYSTEM_INFO (7.00)
    Public ReadOnly Property BWCodepageAppl() As String
        Get
            Return mSystemInfo.APPL_CODEPAGE
        End Get
    End Property

    ' Codepage from RFC_GET_SYSTEM_INFO (7.00)
    Public ReadOnly Property isUnicodeABAPStack() As Boolean
        Get
            ' Reads BWCodepageDB, so the destination fallback applies. Nothing means the answer
            ' cannot be known, which gives false plus a trace line.
            If BWCodepageDB Is Nothing Then
                BExTrace.WriteLine("Unicode cannot be determined, assume none")
                Return False
            End If
            ' Returns true only for the four listed codepages. A first character other than "4"
            ' rules a value out before the full comparison.
            If Not BWCodepageDB.Chars(0) = "4"c Then Return False
            Return BWCodepageDB = "4102" OrElse BWCodepageDB = "4103" OrElse BWCodepageDB = "4110" OrElse BWCodepageDB = "4120"
        End Get
    End Property

    Public ReadOnly Property ServerVersion() As String
        Get
            Return mSystemInfo.SERVER_VERSION
        End Get
    End Property

    ''' <summary>
    ''' Reads from the property bag. If the server did not send the key, StringDictionary returns
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property ServerRelease() As String
        Get
            Return mProperties.Item("SYSTEM_RELEASE")
        End Get
    End Property

    Public ReadOnly Property ServerReleaseBW() As String
        Get
            Return mProperties.Item("SYSTEM_BW_RELEASE")
        End Get
    End Property

    ''' <summary>
    ''' Any value other than STRICT or PREPARE gives Standard, including a missing key.
    ''' </summary>
    Public ReadOnly Property B4HanaMode() As B4HanaModeValues
        Get
            Dim iTemp As String = mProperties.Item("B4HANAMODE")
            Select Case iTemp
                Case "STRICT"
                    Return B4HanaModeValues.Strict
                Case "PREPARE"
                    Return B4HanaModeValues.Prepare
                Case "STANDARD"
                    Return B4HanaModeValues.Standard
                Case Else
                    Return B4HanaModeValues.Standard
            End Select
        End Get
    End Property

    ''' <summary>
    ''' A missing key gives Nothing, which Select Case matches against "" and so maps to Standard.
    ''' Any value not listed maps to AllowedWithRestrictions, not Standard.
    ''' </summary>
    Public ReadOnly Property B4HanaWadMode() As B4HanaWadModeValues
        Get
            Dim iTemp As String = mProperties.Item("B4HWAD")
            Select Case iTemp
                Case "FORBIDDEN"
                    Return B4HanaWadModeValues.Forbidden
                Case "ALLOWED_WITH_RESTRICTIONS", "RESTRICTIONS"
                    Return B4HanaWadModeValues.AllowedWithRestrictions
                Case "STANDARD", "ALLOWED", ""
                    Return B4HanaWadModeValues.Standard
                Case Else
                    Return B4HanaWadModeValues.AllowedWithRestrictions
            End Select
        End Get
    End Property

    Public Enum B4HanaModeValues
        Strict
        Prepare
        Standard
    End Enum
    Public Enum B4HanaWadModeValues
        AllowedWithRestrictions
        Forbidden
        Standard
    End Enum

    ''' <summary>
    ''' Default property, so connection("BITM") reads it. Only the five listed object types can
    ''' return true, and only when their TLOGO_*_SUPPORTED entry is "X". Any other type name gives
    ''' false.
    ''' </summary>
    Default Public ReadOnly Property IsTlogoSupported(ByVal Tlogo As String) As Boolean
        Get
            Select Case Tlogo
                Case "BITM"
                    If mProperties.Item("TLOGO_BITM_SUPPORTED") = ABAP_TRUE Then
                        Return True
                    End If
                Case "BTMP"
                    If mProperties.Item("TLOGO_BTMP_SUPPORTED") = ABAP_TRUE Then
                        Return True
                    End If
                Case "ERPT"
                    If mProperties.Item("TLOGO_ERPT_SUPPORTED") = ABAP_TRUE Then
                        Return True
                    End If
                Case "THEM"
                    If mProperties.Item("TLOGO_THEM_SUPPORTED") = ABAP_TRUE Then
                        Return True
                    End If
                Case "XLWB"
                    If mProperties.Item("TLOGO_XLWB_SUPPORTED") = ABAP_TRUE Then
                        Return True
                    End If
            End Select
            Return False
        End Get
    End Property

    ''' <summary>
    ''' If BEX_APPS_ACCESS is not "X", every tool name is allowed, even unknown ones. If it is "X",
    ''' only the four listed tools can pass, each needing its own flag set to "X". Any other name
    ''' then gives false.
    ''' </summary>
    Public ReadOnly Property IsBExSupported(ByVal BExtooolname As String) As Boolean
        Get
            If mProperties.Item("BEX_APPS_ACCESS") = ABAP_TRUE Then
                Select Case BExtooolname
                    Case "BEXANALYZER"
                        If mProperties.Item("BEXANALYZER") = ABAP_TRUE Then
                            Return True
                        Else
                            Return False
                        End If
                    Case "BEXQDEF"
                        If mProperties.Item("BEXQDEF") = ABAP_TRUE Then
                            Return True
                        Else
                            Return False
                        End If
                    Case "BEXWAD"
                        If mProperties.Item("BEXWAD") = ABAP_TRUE Then
                            Return True
                        Else
                            Return False
                        End If
                    Case "BEXRD"
                        If mProperties.Item("BEXRD") = ABAP_TRUE Then
                            Return True
                        Else
                            Return False
                        End If
                End Select
            Else
                Return True
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Gives the server text with key Z01 from the text pool, or the English fallback when the pool
    ''' has no such text.
    ''' </summary>
    Public ReadOnly Property BExAccessTool() As String
        Get
            Return BExTextPool.BWTextReport("RSR_BEXANALYZER_TEXT", "Z01", "You are not authorized to access this tool.")
        End Get
    End Property

    Public ReadOnly Property WAD_VALIDATE_TNTITEM() As String
        Get
            Return mProperties.Item("WAD_VALIDATE_TNTITEM")
        End Get
    End Property


    ''' <summary>
    ''' True when ServerVersion sorts at or above "40A00" in string order, through the one-argument
    ''' check.
    ''' </summary>
    Public ReadOnly Property IsNW70ServerOrHigher() As Boolean
        Get
            Return CheckServerVersion("40A00")
        End Get
    End Property

    ''' <summary>
    ''' Any minimum above "70016" in string order gives false, whatever the server version. For
    ''' example, "70017" is always false. Lower minimums are compared with ServerVersion as strings,
    ''' where Nothing acts as "".
    ''' </summary>
    Public Function CheckServerVersion(ByVal iMinimumVersion As String) As Boolean
        If iMinimumVersion > "70016" Then
            Return False
        Else
            Return ServerVersion >= iMinimumVersion
        End If
    End Function


    ''' <summary>
    ''' Each argument is either a full five-character version or a two-character level that gets
    ''' "700" or "701" put in front. Any other length makes the result false.
    ''' </summary>
    Public Function CheckServerVersion(ByVal iMinimumVersion700 As String, ByVal iMinimumVersion701 As String) As Boolean
        Dim lMinimumVersion700 As String = ""
        Dim lMinimumVersion701 As String = ""
        Dim lret As Boolean = True

        If iMinimumVersion700.Length = 5 Then
            lMinimumVersion700 = iMinimumVersion700
        Else
            If iMinimumVersion700.Length = 2 Then
                lMinimumVersion700 = "700" & iMinimumVersion700
            Else
                lret = False
            End If
        End If

        If iMinimumVersion701.Length = 5 Then
            lMinimumVersion701 = iMinimumVersion701
        Else
            If iMinimumVersion701.Length = 2 Then
                lMinimumVersion701 = "701" & iMinimumVersion701
            Else
                lret = False
            End If
        End If
        If lret Then
            ' Example: with ("17","17") the bounds are "70017" and "70117". Server "70020" passes,
            ' because it is at least "70017" and sorts below "701". Server "70110" fails: it sorts
            ' after "701" and below "70117".
            lret = (ServerVersion >= lMinimumVersion700 AndAlso ServerVersion < "701") OrElse (ServerVersion >= lMinimumVersion701)
        End If
        Return lret
    End Function

    Public ReadOnly Property WADStartAuth() As Boolean
        Get
            Return mSystemInfo.WAD_START_AUTH <> ""
        End Get
    End Property

    ''' <summary>
    ''' Nothing becomes "", and other values lose surrounding blanks. A prefix of only spaces
    ''' therefore reads as empty, and WithHTTPS is false for it. HttpPrefix works the same way.
    ''' </summary>
    Public ReadOnly Property HttpsPrefix() As String
        Get
            If mSystemInfo.HTTPS_PREFIX Is Nothing Then
                Return ""
            Else
                Return mSystemInfo.HTTPS_PREFIX.Trim
            End If
        End Get
    End Property

    Public ReadOnly Property HttpPrefix() As String
        Get
            If mSystemInfo.HTTP_PREFIX Is Nothing Then
                Return ""
            Else
                Return mSystemInfo.HTTP_PREFIX.Trim
            End If
        End Get
    End Property


    Friend ReadOnly Property BI_RUNTIME_URL_PREFIX() As String
        Get
            Return mSystemInfo.BI_RUNTIME_URL_PREFIX
        End Get
    End Property
    ''' <summary>
    ''' Nothing becomes "". The value is not trimmed, unlike the HTTP prefixes.
    ''' </summary>
    Public ReadOnly Property PortalURLPrefix() As String
        Get
            If mSystemInfo.PORTAL_URL_PREFIX Is Nothing Then
                Return ""
            Else
                Return mSystemInfo.PORTAL_URL_PREFIX
            End If
        End Get
    End Property

    ''' <summary>
    ''' Depends on the trimmed prefix, so the protocol counts as available only when the server sent
    ''' non-blank text.
    ''' </summary>
    Public ReadOnly Property WithHTTP() As Boolean
        Get
            Return Len(HttpPrefix) > 0
        End Get
    End Property

    Public ReadOnly Property WithHTTPS() As Boolean
        Get
            Return Len(HttpsPrefix) > 0
        End Get
    End Property

    Friend ReadOnly Property PORTAL_RFCDEST() As String
        Get
            Return mSystemInfo.PORTAL_RFCDEST
        End Get
    End Property

    Friend ReadOnly Property PORTAL_IS_DEFAULT_PORTAL() As String
        Get
            Return mSystemInfo.PORTAL_IS_DEFAULT_PORTAL
        End Get
    End Property

    Friend ReadOnly Property PORTAL_SYSTEM_NAME() As String
        Get
            Return mSystemInfo.PORTAL_SYSTEM_NAME
        End Get
    End Property

    ''' <summary>
    ''' Set to the server's DEFAULT_WORKBOOK at load time and not changed by the DefaultWorkbook
    ''' setter. The loaded value stays here when the default is changed locally.
    ''' </summary>
    Public Property OriginalDefaultWorkbook() As String
        Get
            Return mSystemInfo.ORIGINAL_DEFAULT_WORKBOOK
        End Get
        Set(ByVal value As String)
            mSystemInfo.ORIGINAL_DEFAULT_WORKBOOK = value
        End Set
    End Property

    ''' <summary>
    ''' The setter only changes the local copy in mSystemInfo. Nothing here sends the change to the
    ''' server.
    ''' </summary>
    Public Property DefaultWorkbook() As String
        Get
            Return mSystemInfo.DEFAULT_WORKBOOK
        End Get
        Set(ByVal value As String)
            mSystemInfo.DEFAULT_WORKBOOK = value
        End Set
    End Property

    Public Property DefaultWorkbookTitle() As String
        Get
            Return mSystemInfo.DEFAULT_WORKBOOK_TITLE
        End Get
        Set(ByVal value As String)
            mSystemInfo.DEFAULT_WORKBOOK_TITLE = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the text stored by GetDebugLevelSettings or by the server info, and maps its first
    ''' digit through StringToDebugLevel.
    ''' </summary>
    Public ReadOnly Property UserDebugSetting() As BExDebugLevel
        Get
            Return StringToDebugLevel(mSystemInfo.USER_DEBUG_SETTING)
        End Get
    End Property

    Public ReadOnly Property CurrentDebugSetting() As BExDebugLevel
        Get
            Return StringToDebugLevel(mSystemInfo.CURRENT_DEBUG_SETTING)
        End Get
    End Property

    'A comforting one line string with key system  and client infos about the current system
    Public ReadOnly Property TraceInfoStringShort() As String
        Get
            ' Builds a slash-separated line of log system name, client, system ID, host, server
            ' version, language and then "GUI=" with True or False. Missing values show as empty
            ' segments.
            Return BWLogSystemName & "/" & BWClient & "/" & BWSystem & "/" & BWHost & "/" & ServerVersion & "/" & BWLanguage & "/GUI=" & IsGUIAttached.ToString
        End Get
    End Property

    'An even more comforting one line string with  system  and client infos about the current system
    Public ReadOnly Property TraceInfoStringLong() As String
        Get
            ' Reads several RfcSystemAttributes fields, so it needs a live destination. Only the
            ' other lines come from the loaded system info.
            Return "System            = " & BWSystem & vbCrLf & _
                    "LogSystem         = " & BWLogSystemName & vbCrLf & _
                    "Client            = " & BWClient & vbCrLf & _
                    "BWHost            = " & BWHost & vbCrLf & _
                    "BW Server Version = " & ServerVersion & vbCrLf & _
                    "LANG              = " & BWLanguage & vbCrLf & _
                    "IsUnicodeABAPStack= " & isUnicodeABAPStack.ToString & vbCrLf & _
                    "UC/App/DB-Codepage= " & isUnicodeABAPStack.ToString & "/" & BWCodepageAppl & "/" & BWCodepageDB & vbCrLf & _
                    "RFC:OwnCP/PartnerCP=" & RfcSystemAttributes.CodePage & "/" & RfcSystemAttributes.PartnerCodePage & vbCrLf & _
                    "HTTP(s)Prefix     = " & HttpsPrefix & vbCrLf & _
                    "User              = " & BWUser & vbCrLf & _
                    "AppServer         = " & RfcSystemAttributes.PartnerHost() & vbCrLf & _
                    "SystemNumber      = " & RfcSystemAttributes.SystemNumber & vbCrLf & _
                    "SystemRelease     = " & RfcSystemAttributes.PartnerRelease() & vbCrLf & _
                    "KernelRel         = " & RfcSystemAttributes.KernelRelease & vbCrLf & _
                    "Language/RTL      = " & BWLanguage & "/" & BWisRTLLanguage & vbCrLf & _
                    "IsGUIAttached     = " & IsGUIAttached.ToString & vbCrLf & _
                    "CTODlgActive      = " & CTODlgActive & vbCrLf & _
                    "Portal RFCDEST    = " & PORTAL_RFCDEST & vbCrLf & _
                    "Portal System Name= " & PORTAL_SYSTEM_NAME & vbCrLf & _
                    "Portal is default = " & (mSystemInfo.PORTAL_IS_DEFAULT_PORTAL = ABAP_TRUE).ToString & vbCrLf & _
                    "BIRT URL Prefix   = " & BI_RUNTIME_URL_PREFIX & vbCrLf & _
                    ""
        End Get
    End Property

#End Region

#Region "Private"
    ''' <summary>
    ''' Picks one of three paths by which function module the server has: RS_SYSTEM_INFORMATION,
    ''' then RSZ_X_CONTROL_TEXTS_GET, otherwise close the connection and throw ForeignSystem.
    ''' </summary>
    Private Sub GetSystemInformation(ByVal Optional iToolVersionMapping As Hashtable = Nothing, _
            ByVal Optional iKeepStatisticInfo As Boolean = False, _
            ByVal Optional iDebugLevel As BExDebugLevel = BExDebugLevel.useDefault)
        Dim lPerformanceMeassurementStart As Long = Date.Now.Ticks
        Dim iInput As BExParameter
        Dim iReturn As String

        Dim lXmlSerializer As System.Xml.Serialization.XmlSerializer
        Dim xmlDoc As New Xml.XmlDocument
        Dim xmlNods As System.Xml.XmlNodeList

        Dim lXmlTextReader As System.Xml.XmlTextReader

        iInput = New BExParameter
        ' Both proxies have to point at this connection before FUNCTION_EXISTS or
        ' RSR_NET_INTERFACE is called, because those calls go through them.
        CommunicationFactory.SUNI.SAPConnection = Me
        CommunicationFactory.RSR_XLS_RFC.SAPConnection = Me

        'in any case the info is required in this from
        If CommunicationFactory.SUNI.FUNCTION_EXISTS("RS_SYSTEM_INFORMATION") Then
            ' The request is a BExParameter list. Its string form is what RSR_NET_INTERFACE gets
            ' as input.
            iInput.Add("APPLICATION", "SERVICES")
            iInput.Add("CMD", "GET_SYSTEM_INFORMATION")
            If iKeepStatisticInfo Then
                iInput.Add("KEEP_STATISTIC", "X")
            Else
                iInput.Add("KEEP_STATISTIC", "")
            End If
            ' Only values above useDefault (-1) are sent. With the default, the server keeps its
            ' own debug level.
            If iDebugLevel > BExDebugLevel.useDefault Then
                iInput.Add(C_DEBUG_LEVEL, CInt(iDebugLevel).ToString)
            End If

            Dim lNewFrontendVersion As String
            Dim lNewFrontendTool As String
            ' Without a mapping, the running application's prefix and entry assembly file version
            ' are sent.
            If iToolVersionMapping Is Nothing Then
                iInput.Add(C_FRONTEND_TOOL, BExTrace.APPPrefix)
                iInput.Add(C_FRONTEND_TOOL_VERSION, BExTrace.GetEntryAssemblyFileVersion)
            Else
                ' With a mapping, tool and version are sent only if both keys exist and the
                ' version is a String. A mapping without the version key sends neither, unlike
                ' passing Nothing. A non-string tool value goes out as Nothing.
                If iToolVersionMapping.ContainsKey(C_FRONTEND_TOOL) Then
                    Dim lObj As Object = iToolVersionMapping.Item(C_FRONTEND_TOOL)
                    If TypeOf lObj Is String Then
                        lNewFrontendTool = CType(lObj, String)
                    End If
                    If iToolVersionMapping.ContainsKey(C_FRONTEND_TOOL_VERSION) Then
                        lObj = iToolVersionMapping.Item(C_FRONTEND_TOOL_VERSION)
                        If TypeOf lObj Is String Then
                            lNewFrontendVersion = CType(lObj, String)
                            iInput.Add(C_FRONTEND_TOOL, lNewFrontendTool)
                            iInput.Add(C_FRONTEND_TOOL_VERSION, lNewFrontendVersion)
                        End If
                    End If
                End If
            End If


            Dim oMsg As RSR_XLS_RFC.BICS_PROV_T_MESSAGE
            ' iReturn receives the XML answer. The message output is not read.
            CommunicationFactory.RSR_XLS_RFC.RSR_NET_INTERFACE(iInput.ToString, iReturn, Nothing, oMsg, Nothing)
            ' The byte-order mark has to go before LoadXml, which would otherwise reject the text.
            iReturn = BExFileServices.StripBOM(iReturn)

            xmlDoc.LoadXml(iReturn)
            xmlNods = xmlDoc.GetElementsByTagName("MEMBERS")
            ' The answer must contain a MEMBERS element. Item(0) is used here and in the next step
            ' with no count check.
            ExtractSystemPropertiesIntoDictionary(xmlNods)
            lXmlTextReader = New Xml.XmlTextReader(xmlNods.Item(0).OuterXml, Xml.XmlNodeType.Element, Nothing)
            lXmlSerializer = New Xml.Serialization.XmlSerializer(mSystemInfo.GetType)
            ' The serializer's root name for the structure is MEMBERS, so the first MEMBERS
            ' element's outer XML can be read straight into the structure. The result replaces
            ' every earlier field.
            mSystemInfo = CType(lXmlSerializer.Deserialize(lXmlTextReader), MEMBERS)
            ' Keeps the server's default workbook apart from later local changes through the
            ' DefaultWorkbook setter.
            mSystemInfo.ORIGINAL_DEFAULT_WORKBOOK = mSystemInfo.DEFAULT_WORKBOOK

            ' Releases before 7.01 send no property bag.
            If Not mSystemInfo.PROPERTY_BAG Is Nothing Then
                ' The first entry for an ID wins. Since keys ignore case, IDs that differ only in
                ' case also count as duplicates.
                For Each lProperty As PropertyEntry In mSystemInfo.PROPERTY_BAG
                    If Not mProperties.ContainsKey(lProperty.ID) Then
                        mProperties.Add(lProperty.ID, lProperty.DATA)
                    Else
                        ' A duplicate is skipped. With a debugger attached, execution stops here
                        ' first.
                        If System.Diagnostics.Debugger.IsAttached Then
                            System.Diagnostics.Debugger.Break()
                        End If
                    End If
                Next
            End If

            ' Compares the version of CommunicationFactory.SAPConnection with "70007" as strings.
            ' Below it, role changes are always allowed, whatever the server sent.
            If CommunicationFactory.SAPConnection.ServerVersion < "70007" Then
                mSystemInfo.CAN_CHANGE_PFCG_ROLES = ABAP_TRUE
            End If

            ' String comparison, so SYSAPRL "750" gives "" and "816" gives "X". A missing SYSAPRL
            ' acts as "" and gives "".
            mSystemInfo.NGAP_SYSTEM = IIf(mSystemInfo.SYSAPRL > "800", ABAP_TRUE, "").ToString

        ElseIf CommunicationFactory.SUNI.FUNCTION_EXISTS("RSZ_X_CONTROL_TEXTS_GET") Then
            ' The older path fills the structure from control texts. ORIGINAL_DEFAULT_WORKBOOK and
            ' the property bag loop are not run for it.
            mSystemInfo = GetSystemInformation3x()
        Else
            ' Same steps as Close, so the destination is released before ForeignSystem reaches the
            ' caller.
            If Not NCoDestination Is Nothing Then
                RfcSessionManager.EndContext(mNCo3RfcDestination)
                mNCo3RfcDestination = Nothing
                RfcSessionManager.UnregisterSessionProvider(mRfcSessionProvider)
            End If
            Throw New ForeignSystem()
        End If
    End Sub

    ''' <summary>
    ''' The first call asks rszx_scsiGetSystemInfo for the component versions and caches the SAP_BW
    ''' release in mProperties. Later calls use that cache. If no SAP_BW row exists, nothing is
    ''' cached and each call asks again and returns 0.
    ''' </summary>
    Public ReadOnly Property ServerSupportPackage() As Integer
        Get
            Dim iSPPackage As Integer = 0
            If Not mProperties.ContainsKey("SP_LEVEL_SAP_BW") Then
                Dim oTargetVersions As RZX0.CVERSTable
                CommunicationFactory.RZX0.rszx_scsiGetSystemInfo(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, oTargetVersions)

                ' Only the first SAP_BW row is used. Its EXTRELEASE text is turned into an integer
                ' with CInt before it is cached.
                If oTargetVersions.Count > 0 Then
                    For Each ov As RZX0.CVERS In oTargetVersions
                        If ov.COMPONENT = "SAP_BW" Then
                            iSPPackage = CInt(ov.EXTRELEASE)
                            mProperties.Add("SP_LEVEL_SAP_BW", iSPPackage.ToString)
                            Exit For
                        End If
                    Next
                End If
            Else
                ' A value already in the property bag, from the server or an earlier call, is used
                ' as is. Text that is not numeric gives 0.
                Dim iSP As String
                iSP = mProperties.Item("SP_LEVEL_SAP_BW")
                If IsNumeric(iSP) Then
                    Return CInt(iSP)
                End If
            End If
            Return iSPPackage
        End Get
    End Property

    ''' <summary>
    ''' Clears the dictionary and then adds every direct child of the first node with its inner
    ''' text. For a child such as PROPERTY_BAG, the inner text is all nested text joined together.
    ''' </summary>
    Private Sub ExtractSystemPropertiesIntoDictionary(ByVal iNodelist As Xml.XmlNodeList)
        mSystemProperties.Clear()
        For Each xmlNod As Xml.XmlNode In iNodelist.Item(0).ChildNodes
            Dim iInt As Integer
            If xmlNod.HasChildNodes Then iInt = xmlNod.ChildNodes.Count
            ' StringDictionary.Add throws on a key already present. Two children with the same
            ' name (ignoring case) would make the whole load fail.
            mSystemProperties.Add(xmlNod.Name, xmlNod.InnerText)
        Next
    End Sub


#Region "Old Systems"
    ''' <summary>
    ''' Builds system info for servers that have only RSZ_X_CONTROL_TEXTS_GET. Fields this call does
    ''' not provide, such as codepages or the system category, stay Nothing, so the fallbacks in the
    ''' properties apply.
    ''' </summary>
    Private Function GetSystemInformation3x() As MEMBERS
        Dim iCTG_IPARAMS As New RZX0.RSZ_X_CTG_IPARAMSTable
        Dim iLANG As String
        Dim iShowFolders As String
        Dim iShowHistory As String
        Dim iExportParam As String
        Dim iTreeCount As Integer
        Dim iCTG_EPARAMS As New RZX0.RSZ_X_CTG_EPARAMSTable
        Dim iTreeStructure As New RZX0.RSZ_X_TREESTRUCTURETable
        Dim SystemInfos As MEMBERS

        '' Get User
        pControlTexts = New RZX0.RSZ_X_CONTROL_TEXTTable
        ' Also fills pControlTexts and BExCompatibility.OperatorTable.
        ' ObtainSystemInformationandCheckVersion later passes pControlTexts to the text pool.
        CommunicationFactory.RZX0.rszxControlTextsGet("", "", iCTG_IPARAMS, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, iLANG, iShowFolders, iShowHistory, iExportParam, iCTG_EPARAMS, pControlTexts, BExCompatibility.OperatorTable, iTreeStructure, iTreeCount)
        ' An empty tree structure means the server is not accepted. The session is logged off
        ' before ForeignSystem is thrown.
        If iTreeStructure.Count = 0 Then
            CommunicationFactory.LogOff()
            Throw New ForeignSystem()
        End If
        ' User, language, client, host, system ID and release come from control texts matched by
        ' TARGETID. Texts with other IDs are ignored, and IDs that do not appear leave their field
        ' Nothing.
        For Each oControlText As RZX0.RSZ_X_CONTROL_TEXT In pControlTexts
            Dim strAttr As String
            strAttr = oControlText.TARGETID
            Select Case strAttr
                Case "SYUNAME"
                    SystemInfos.BWUSER = oControlText.CAPTION
                Case "SYLANGUISO"
                    SystemInfos.LANGU = oControlText.CAPTION
                Case "SYMANDT"
                    SystemInfos.CLIENT = oControlText.CAPTION
                Case "SYHOST"
                    SystemInfos.HOST = oControlText.CAPTION
                Case "SYSYSID"
                    SystemInfos.SYSID = oControlText.CAPTION
                Case "SYSAPRL"
                    SystemInfos.SYSAPRL = oControlText.CAPTION
            End Select
        Next

        ' The export parameters are read from the first row only, so the call must return at least
        ' one row.
        Dim iEPARM As RZX0.RSZ_X_CTG_EPARAMS = iCTG_EPARAMS.Item(0)
        SystemInfos.SERVER_VERSION = iEPARM.SERVER_VERSION
        SystemInfos.LOG_SYS_NAME = iEPARM.LOG_SYS_NAME
        SystemInfos.BROADCASTER_AVAILABLE = iEPARM.BROADCASTER_AVAILABLE
        SystemInfos.CTO_DLG_ACTIVE = iEPARM.CTO_DLG_ACTIVE
        SystemInfos.HTTPS_PREFIX = iEPARM.HTTPS_PREFIX
        SystemInfos.PORTAL50_AVAILABLE = iEPARM.PORTAL50_AVAILABLE
        SystemInfos.PORTAL_AVAILABLE = iEPARM.PORTAL_AVAILABLE
        ' This path always reports a GUI as attached.
        SystemInfos.GUI_ATTACHED = ABAP_TRUE
        SystemInfos.WAD_START_AUTH = iEPARM.WAD_START_AUTH
        SystemInfos.SHOW_FOLDERS = iShowFolders
        SystemInfos.SHOW_HISTORY = iShowHistory
        ' An empty array, not Nothing, so mProperties stays empty and bag lookups give Nothing or
        ' "".
        SystemInfos.PROPERTY_BAG = New PropertyEntry() {}
        GetSystemInformation3x = SystemInfos
    End Function
#End Region

#End Region


#End Region

#Region "Properties"
    ''' <summary>
    ''' Control texts from the older path. The field is shared with the text pool check after logon.
    ''' </summary>
    Friend pControlTexts As RZX0.RSZ_X_CONTROL_TEXTTable

    ''' <summary>
    ''' Gives the raw MEMBERS child text for the name, ignoring case, or "" when that element was
    ''' not in the last answer.
    ''' </summary>
    Public Function SystemPropertyGet(ByVal iId As String) As String
        If mSystemProperties.ContainsKey(iId) Then
            Return mSystemProperties(iId)
        End If
        Return ""
    End Function


    ''' <summary>
    ''' Gives the property bag value for the ID, ignoring case, or "". This includes the
    ''' SP_LEVEL_SAP_BW entry once ServerSupportPackage has cached it.
    ''' </summary>
    Public Function CustomPropertyGet(ByVal iId As String) As String
        If mProperties.ContainsKey(iId) Then
            Return mProperties(iId)
        End If
        Return ""
    End Function

#End Region

#Region "Debug Level"

    ''' <summary>
    ''' The root must be OUTPUT and the child elements exactly user_setting and current_probclass,
    ''' because XML names are case-sensitive when the answer is read into this structure.
    ''' </summary>
    <Xml.Serialization.XmlRoot("OUTPUT")> _
    Public Structure GetDebugLevelReturnType
        Public user_setting As String
        Public current_probclass As String
    End Structure

    ''' <summary>
    ''' Reads the user's and the current debug level from the server and stores them as text in
    ''' mSystemInfo. UserDebugSetting and CurrentDebugSetting then map that text.
    ''' </summary>
    Public Sub GetDebugLevelSettings()
        Dim lPerformanceMeassurementStart As Long = Date.Now.Ticks

        Dim iInput As BExParameter
        Dim iReturn As String
        Dim xmlDoc As New Xml.XmlDocument
        Dim xmlNods As System.Xml.XmlNodeList
        Dim rOutputXml As String

        Dim lXmlTextReader As System.Xml.XmlTextReader

        Trace.WriteLine("BExSAPConnection.GetDebugLevel")
        ' Runs only when ServerVersion is at least "70016". With any other version the stored
        ' settings stay as they are.
        If CheckServerVersion("70016") Then
            iInput = New BExParameter()
            iInput.Add("APPLICATION", "SERVICES")
            iInput.Add("CMD", "DEBUG_LEVEL_GET")

            Dim oMsg As RSR_XLS_RFC.BICS_PROV_T_MESSAGE
            CommunicationFactory.RSR_XLS_RFC.RSR_NET_INTERFACE(iInput.ToString, iReturn, Nothing, oMsg, Nothing)
            ' DateTime ticks are 100 ns, so dividing by 10^6 logs tenths of a second. For example,
            ' 2,500,000 ticks (0.25 s) is logged as 2.5.
            Trace.WriteLine("BExSAPConnection.GetDebugLevel (RSR_XLS_NET_INTERFACE)): " & ((Date.Now.Ticks - lPerformanceMeassurementStart) / 10 ^ 6).ToString)

            iReturn = BExFileServices.StripBOM(iReturn)
            xmlDoc.LoadXml(iReturn)
            xmlNods = xmlDoc.GetElementsByTagName("OUTPUT")
            ' Without an OUTPUT element the earlier settings are kept.
            If xmlNods.Count > 0 Then
                Dim rDebugLevel As GetDebugLevelReturnType
                rOutputXml = xmlNods.Item(0).OuterXml
                lXmlTextReader = New Xml.XmlTextReader(rOutputXml, Xml.XmlNodeType.Element, Nothing)

                Dim lXmlSerializer As New Xml.Serialization.XmlSerializer(rDebugLevel.GetType)
                rDebugLevel = CType(lXmlSerializer.Deserialize(lXmlTextReader), GetDebugLevelReturnType)
                mSystemInfo.USER_DEBUG_SETTING = rDebugLevel.user_setting
                mSystemInfo.CURRENT_DEBUG_SETTING = rDebugLevel.current_probclass
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends DEBUG_LEVEL_SET with the level's integer text. useDefault and servers below "70016"
    ''' are skipped without any call.
    ''' </summary>
    Public Sub SetDebugLevel(ByVal iDebugLevel As BExDebugLevel)
        Dim lPerformanceMeassurementStart As Long = Date.Now.Ticks

        Dim iInput As BExParameter
        Dim iReturn As String
        Dim xmlDoc As New Xml.XmlDocument

        Trace.WriteLine("BExSAPConnection.SetDebugLevel: " & iDebugLevel.ToString)

        If iDebugLevel <> BExDebugLevel.useDefault AndAlso CheckServerVersion("70016") Then
            iInput = New BExParameter()
            iInput.Add("APPLICATION", "SERVICES")
            iInput.Add("CMD", "DEBUG_LEVEL_SET")
            iInput.Add(C_DEBUG_LEVEL, CInt(iDebugLevel).ToString)

            Dim oMsg As RSR_XLS_RFC.BICS_PROV_T_MESSAGE
            CommunicationFactory.RSR_XLS_RFC.RSR_NET_INTERFACE(iInput.ToString, iReturn, Nothing, oMsg, Nothing)
            Trace.WriteLine("BExSAPConnection.SetDebugLevel (RSR_XLS_NET_INTERFACE)): " & ((Date.Now.Ticks - lPerformanceMeassurementStart) / 10 ^ 6).ToString)
            ' The local current setting is set to the requested level after the call returns. The
            ' server is not read back, and the user setting is not changed.
            mSystemInfo.CURRENT_DEBUG_SETTING = CInt(iDebugLevel).ToString
        End If

    End Sub

    ''' <summary>
    ''' Only the first character counts. "3" and "30" both give sapDebug, while Nothing, "" or any
    ''' other first character gives useDefault.
    ''' </summary>
    Private Shared Function StringToDebugLevel(ByVal iString As String) As BExDebugLevel
        If iString Is Nothing Then
            Return BExDebugLevel.useDefault
        End If

        If iString.StartsWith("1") Then
            Return BExDebugLevel.endUser
        ElseIf iString.StartsWith("2") Then
            Return BExDebugLevel.customerDebug
        ElseIf iString.StartsWith("3") Then
            Return BExDebugLevel.sapDebug
        ElseIf iString.StartsWith("4") Then
            Return BExDebugLevel.sapDetailDebug
        Else
            Return BExDebugLevel.useDefault
        End If
    End Function
#End Region

    ''' <summary>
    ''' The combined levels are ORs of the members below them: Level2 is 3 (1 or 2), Level3 is 7 (3
    ''' or 4), and Level4 is 15 (7 or 8).
    ''' </summary>
    Public Enum BExNCo3DefaultTraceLevel
        None = 0
        Level1 = 1
        PublicAPI = 2
        Level2 = 3
        InternalAPI = 4
        Level3 = 7
        RfcData = 8
        Level4 = 15
        ParameterData = 17
        Metadata = 34
        Performance = 128
        Locking = 256
    End Enum

    ''' <summary>
    ''' A plain 0 to 4 scale with no combined values, unlike BExNCo3DefaultTraceLevel.
    ''' </summary>
    Public Enum BExNCo3TraceLevel
        NoTrace = 0
        Level1 = 1
        Level2 = 2
        Level3 = 3
        Level4 = 4
    End Enum

    Public ReadOnly Property BytesTransferred() As Integer
        Get
            Return 0
        End Get
    End Property
End Class
