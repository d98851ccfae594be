' Keeps one process-wide cache of localized texts (messages, table texts, program texts and
' documents), keyed by text class, object and key, and stores it per language as an XML file plus
' a version file under the temp folder. After login, CheckAfterLogin compares the stored version
' with the one given. If the stored cache is out of date, it rebuilds the cache from the server
' (CacheCreate) or from a supplied legacy table (CacheCreateFrom30); if not, the file is read on
' the first lookup. Every public accessor funnels into CacheAccess. It reads the file once, looks
' up the key, and fetches a missing group from the server when connected. It then falls back to
' the caller's default and substitutes parameters. Each change to the cache schedules a
' low-priority background thread that rewrites both files after a delay, and registry switches
' read in the shared constructor add debugging decorations to returned texts.
Option Explicit On 

Imports com.sap.bi.et.common
Imports com.sap.bi.et.common.BExDeSerHelpers
Imports com.sap.bi.et.common.BExRegistryServices
Imports com.sap.bi.et.Communication.RSR_XLS_RFC

Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Text

#Region "Documentation"
'
'----------------------------------------------------------------------------------------------------
' BExTextPool implements a highly specialized interface to the original BW Tab/Prog/Mesg Texts repository
'
' Who ever needs to access these could use these functions
'     BWMessage(MsgClass,MsgNo,Default,DocuExist)
'      directly wraps function CacheAccess(EnumTextTLOGO.MESG, MsgClass, MsgNo, Default, DocuExists)
'     BWText(TextKey, Default)
'      directly wraps function CacheAccess(EnumTextTLOGO.TABU, "_", TextKey, Default, DocuExists)
' The f-name for the cache file: depends on the language. It resides in 
'      <TempPath>bw\COMMON\texts\BExTexts_<TwoLetterISOCode>.xml
'The version f-name is "<TempPath>bw\COMMON\texts\BExTexts_<TwoLetterISOCode>_Version.txt"
'
' Cache Key Structure:
'      <TextClass>^<TextObject>^<ObjectKey>
'      Example: MESG^00^026
'
' Usage Example:
'   BWMessage("00", 26, "Error Message &1", vDocuExist, "Variables")
' Usage Example:
'   BWText("_S0TCSTC_BAS.WWELOAD.CP", "Info area")
'     Results with debugging ShowTextKeys:
'                [<ObjectKey>|<TextObject>|<TextClass>]<Text>
'
'----------------------------------------------------------------------------------------------------

#End Region

''' <summary>
''' All members are Shared and the instance constructor is Private, so the class is used only
''' through its static accessors and holds one cache per process.
''' </summary>
Public Class BExTextPool
    ''' <summary>
    ''' Raised on the thread that rebuilt the cache: by CacheCreate only when the server entries
    ''' were added, and by CacheCreateFrom30 every time.
    ''' </summary>
    Public Shared Event TextCacheCreated()
    Private Const cCacheName As String = "BExTexts"
    Public Const cLangUnknown As String = "??"
    ''' <summary>
    ''' Written between the translated text and the default by the menu-entry overloads of
    ''' BWTextReport.
    ''' </summary>
    Public Const MenuSeparator As String = "%/%"
    ''' <summary>
    ''' Created by the shared constructor before any file name is derived from it.
    ''' </summary>
    Private Shared ReadOnly mCachePath As String = Path.Combine(Path.GetTempPath(), "bw\COMMON\texts")
    ''' <summary>
    ''' Maps a '^'-separated key to its TextEntry. Rebuilds, file reads and file snapshots lock
    ''' SyncRoot, but lookups and CacheAppend work on it without that lock.
    ''' </summary>
    Private Shared mCache As New Hashtable
    ''' <summary>
    ''' Set by CheckAfterLogin before any rebuild, because CacheFileWriteInternal writes it as the
    ''' only line of the version file.
    ''' </summary>
    Private Shared mCacheVersion As String                      '<-- this is also the file-version
    ''' <summary>
    ''' Cleared by FileNameInit on a language change and by CheckAfterLogin before a rebuild, so the
    ''' next CacheAccess reads the file again.
    ''' </summary>
    Private Shared mCacheLoaded As Boolean                      '<-- indicates that the cache has been loaded
    Private Shared mCacheVersionFileName As String
    Private Shared mCacheFileName As String
    ''' <summary>
    ''' One serializer used both to read the cache file or server reply and to write the cache file.
    ''' </summary>
    Private Shared mXml As XmlSerializer
    ''' <summary>
    ''' Its TextEntries are replaced with a fresh snapshot of the cache before every file write.
    ''' </summary>
    Private Shared mXmlData As MEMBERS
    ''' <summary>
    ''' The most recent writer thread. The writer clears this field itself after writing, and
    ''' CacheFileWriteThreaded aborts a writer still running before starting a new one.
    ''' </summary>
    Private Shared mCacheFileWriteThread As System.Threading.Thread
    ''' <summary>
    ''' Used only as a lock object, so that aborting the previous writer cannot interleave with a
    ''' file write in progress.
    ''' </summary>
    Private Shared mSyncWritingCache As New TextEntry

    ''' <summary>
    ''' Debug switches read from the registry in the shared constructor. All default to False and
    ''' change what CacheAccess returns, not what is cached.
    ''' </summary>
    Private Shared smShowTextKeys As Boolean = False
    Private Shared smShowMissingTextKeys As Boolean = False
    Private Shared smCountTextLength As Boolean = False
    Private Shared smAlwaysShowDefalutTexts As Boolean = False
    Private Shared smFillToTheMaxLength As Boolean = False
    Private Shared smWriteTextsTrace As Boolean = False
    Private Shared smLocalFileNameForTextsTrace As String = ""
    Private Shared smBrakeOnMissingTexts As Boolean = False
    ''' <summary>
    ''' Percent factors for the estimated translated length in CacheAccess. The first applies to
    ''' default texts of 9 to 50 characters, the second to 51 to 80, and the third to longer texts.
    ''' </summary>
    Private Shared smLanguageRatio8 As Integer = 140
    Private Shared smLanguageRatio50 As Integer = 130
    Private Shared smLanguageRatio80 As Integer = 125

    Private Sub New()
    End Sub

    '-------------------------------------------------------------------------------------
    ' SHARED PROPS AND FCTs DEFINING THE INTERNAL FILES CONTENT AND LOCALISATION --------
    '-------------------------------------------------------------------------------------
    Shared Sub New()
        ' Uses the current culture, upper-cased, so "de" gives files named BExTexts_DE.xml until
        ' CheckAfterLogin passes the login language.
        Dim vTwoLetterISOLanguageName As String = System.Globalization.CultureInfo.CurrentCulture.TwoLetterISOLanguageName.ToUpper
        ' The folder must exist before CacheFileWriteInternal creates files in it.
        BExFileServices.CreatePathFull(mCachePath)
        FileNameInit(vTwoLetterISOLanguageName)
        mXml = New BExTextPoolMembersSerializer

        ' Each registry value is read in its own Try, so one failing read keeps only that default
        ' and does not stop the others.
        Try
            smShowTextKeys = RegistryGetBool("Common", "SHOWTEXTKEYS", False)
        Catch ex As Exception
            Trace.WriteLine(ex.Message)
            Trace.Flush()
        End Try
        Try
            smShowMissingTextKeys = RegistryGetBool("Common", "SHOWMISSINGTEXTKEYS", False)
        Catch ex As Exception
            Trace.WriteLine(ex.Message)
            Trace.Flush()
        End Try
        Try
            smCountTextLength = RegistryGetBool("Common", "COUNTTEXTLENGTH", False)
        Catch ex As Exception
            Trace.WriteLine(ex.Message)
            Trace.Flush()
        End Try
        ' Unlike the other switches, a failure here is discarded without a trace line.
        Try
            smAlwaysShowDefalutTexts = RegistryGetBool("Common", "ALWAYSSHOWDEFAULTTEXTS", False)
        Catch ex As Exception
        End Try
        Try
            smFillToTheMaxLength = RegistryGetBool("Common", "FILLTOTHEMAXLENGTH", False)
        Catch ex As Exception
            Trace.WriteLine(ex.Message)
            Trace.Flush()
        End Try
        Try
            smWriteTextsTrace = RegistryGetBool("Common", "WRITETEXTSTRACE", False)
            ' The trace file is deleted at startup even when tracing is off, so each process
            ' starts a new CSV to which CacheAccess appends.
            smLocalFileNameForTextsTrace = BExFileServices.GetTempPathFN() & "BExTexts.csv"
            BExFileServices.RemoveFileForcedFN(smLocalFileNameForTextsTrace)
        Catch ex As Exception
            Trace.WriteLine(ex.Message)
            Trace.Flush()
        End Try
        Try
            smBrakeOnMissingTexts = RegistryGetBool("Common", "BREAKONMISSINGTEXTS", False)
        Catch ex As Exception
            Trace.WriteLine(ex.Message)
            Trace.Flush()
        End Try
        Try
            smLanguageRatio8 = RegistryGetInt("Common", "LANGUAGERATIO8", 140)
        Catch ex As Exception
            Trace.WriteLine(ex.Message)
            Trace.Flush()
        End Try
        Try
            smLanguageRatio50 = RegistryGetInt("Common", "LANGUAGERATIO50", 130)
        Catch ex As Exception
            Trace.WriteLine(ex.Message)
            Trace.Flush()
        End Try
        Try
            smLanguageRatio80 = RegistryGetInt("Common", "LANGUAGERATIO80", 125)
        Catch ex As Exception
            Trace.WriteLine(ex.Message)
            Trace.Flush()
        End Try
    End Sub
    ''' <summary>
    ''' Only a change of language resets the loaded flag; calling again with the same code keeps the
    ''' in-memory cache. For "EN" the names become BExTexts_EN_Version.txt and BExTexts_EN.xml in
    ''' mCachePath.
    ''' </summary>
    Shared Sub FileNameInit(ByVal iLanguage As String)
        Dim vFNBase As String = Path.Combine(mCachePath, "BExTexts_" & iLanguage)
        Dim vCacheVersionFileName As String = vFNBase & "_Version.txt"
        If vCacheVersionFileName <> mCacheVersionFileName Then
            mCacheLoaded = False
            mCacheVersionFileName = vCacheVersionFileName             '"BExTexts_" & iLanguage & "_Version.txt"
            mCacheFileName = vFNBase & ".xml"                       '"BExTexts_" & iLanguage & ".xml"
        End If
    End Sub
    Private Shared ReadOnly Property IsConnected() As Boolean
        Get
            Return CommunicationFactory.Connected
        End Get
    End Property
    ''' <summary>
    ''' Both files are needed, because the XML holds the entries and the version file holds the
    ''' version they belong to.
    ''' </summary>
    Public Shared ReadOnly Property IsCacheFileAvailable() As Boolean
        Get
            Return (File.Exists(mCacheFileName) AndAlso File.Exists(mCacheVersionFileName))
        End Get
    End Property

    '-------------------------------------------------------------------------------------
    ' FCTs +PROPs TO GET/REQUEST/CREATE THE TEXTS FROM THE BEXCACHE AND/OR BACKEND ------
    '-------------------------------------------------------------------------------------
    Public Shared Function CheckAfterLogin(ByVal iVersion As String, ByVal iLanguage As String, ByVal itText30 As RZX0.RSZ_X_CONTROL_TEXTTable) As Boolean
        ' Decides whether the persisted cache fits the login language and server version, and
        ' always returns True. A rebuild happens when the XML file or version file is missing, or
        ' when the stored version compares lower than iVersion. StrComp compares strings, so a
        ' stored "700" against "701" rebuilds, while "9" ranks above "10".
        Dim vCacheCreateThreaded As Boolean
        Dim vUpdateCache As Boolean
        Dim vCacheVersionFromFile As String
        Dim vVersionFile As StreamReader

        ' Must run first, because it may switch both file names to the login language and clear
        ' the loaded flag.
        FileNameInit(iLanguage)
        ' Stored before any rebuild so the background writer writes this version next to the new
        ' entries.
        mCacheVersion = iVersion
        If File.Exists(mCacheFileName) = False Then vUpdateCache = True
        ' A missing XML file already sets the flag, and the Else branch covers a missing version
        ' file; both lead to a rebuild.
        If vUpdateCache = False AndAlso File.Exists(mCacheVersionFileName) Then
            vVersionFile = File.OpenText(mCacheVersionFileName)
            vCacheVersionFromFile = vVersionFile.ReadLine
            vVersionFile.Close()
            If StrComp(vCacheVersionFromFile, mCacheVersion) < 0 Then vUpdateCache = True
        Else
            vUpdateCache = True
        End If
        If vUpdateCache Then
            ' The flag is fixed at False here, so CacheCreate runs synchronously on the calling
            ' thread and the cache is complete when CheckAfterLogin returns.
            vCacheCreateThreaded = False
            mCacheLoaded = False
            ' A version ranking below "40" as a string, such as "35", fills the cache from the
            ' table passed in instead of asking the server. When no rebuild is needed, the file is
            ' read later by the first CacheAccess.
            If StrComp(iVersion, "40") < 0 Then
                CacheCreateFrom30(itText30)
            Else
                If vCacheCreateThreaded Then
                    CacheCreateThreaded()
                Else
                    CacheCreate()
                End If
            End If
        End If
        CheckAfterLogin = True
    End Function
    '
    ' GetServerTexts connects to the backend and gets an updated texts file
    '
    Private Shared Function GetServerTexts(Optional ByVal iKey As String = "") As XmlTextReader
        ' Returns Nothing unless the process is connected to a server of release NW70 or higher.
        ' Callers pass Nothing on to CacheAddEntries, which then adds nothing and returns False.
        Dim vParams As BExParameter
        Dim vAck As String
        Dim vXmlDoc As XmlDocument
        Dim vElements As XmlNodeList
        Dim rSAPMessages As BICS_PROV_T_MESSAGE
        If IsConnected AndAlso CommunicationFactory.SAPConnection.IsNW70ServerOrHigher Then
            vParams = New BExParameter()
            vXmlDoc = New XmlDocument()
            vParams.Add("APPLICATION", "SERVICES")
            vParams.Add("CMD", "GET_TEXTS")
            vParams.Add("KEY", iKey)
            ' An RFC failure is only traced. vAck stays Nothing, and VB compares Nothing as equal
            ' to "", so the function then returns Nothing.
            Try
                CommunicationFactory.RSR_XLS_RFC.RSR_NET_INTERFACE(vParams.ToString, vAck, Nothing, rSAPMessages, Nothing)
            Catch vX As BExRfcException
                Trace.WriteLine("BExTextPool.GetServerTexts: " & vX.Message)
                Trace.Flush()
            End Try
            If vAck <> "" Then
                vAck = BExFileServices.StripBOM(vAck)
                ' A reply that is not well-formed XML makes LoadXml throw, and this method does
                ' not catch that exception.
                vXmlDoc.LoadXml(vAck)
                ' The first MEMBERS element is handed over as a fragment reader so the
                ' deserializer sees MEMBERS as its root. A reply without that element makes
                ' Item(0) Nothing, and reading OuterXml then throws to the caller.
                vElements = vXmlDoc.GetElementsByTagName("MEMBERS")
                Return New System.Xml.XmlTextReader(vElements.Item(0).OuterXml, XmlNodeType.Element, Nothing)
            End If
        End If
    End Function

    '-------------------------------------------------------------------------------------
    ' FCTs TO DEAL WITH THE CACHE FILES -------------------------------------------------
    '-------------------------------------------------------------------------------------
    Private Shared Sub CacheCreateThreaded()
        'A new thread is used as only this process can change texts and we dont want to block bex start because of that.
        Dim vThread As New Threading.Thread(AddressOf CacheCreate) With {
            .Name = "TextEntry::CacheCreateThreaded - Creating cache"
        }
        ' Runs CacheCreate on a named worker thread, so TextCacheCreated is raised on that thread,
        ' not the caller's.
        vThread.Start()
        'maybe give the thread time to request a lock
        System.Threading.Thread.Sleep(10)
    End Sub
    Private Shared Sub CacheCreate()
        Dim vRes As Boolean
        Dim vTextReader As XmlTextReader

        ' The fetch, clear and reload run under SyncRoot, so a concurrent CacheFileRead or file
        ' snapshot waits for the complete set instead of seeing a half-filled table.
        SyncLock (mCache.SyncRoot)
            vTextReader = GetServerTexts("") '<-- Critical Point if the current process wants to change texts from other users than himself
            mCache.Clear()
            ' No existing-key check, because the table was just cleared. A duplicate key in the
            ' reply still makes Add throw, which ends loading at that entry.
            vRes = CacheAddEntries(vTextReader, False)
            ' Set even when the fetch failed, so CacheAccess will not fall back to the old file.
            ' Texts then come per group from the server, or else from defaults.
            mCacheLoaded = True
        End SyncLock
        If vRes Then RaiseEvent TextCacheCreated()
        ' Scheduled whether or not the fetch succeeded, so the written file holds whatever the
        ' cache holds at snapshot time, even nothing.
        CacheFileWriteThreaded()
    End Sub
    Private Shared Sub CacheCreateFrom30(ByVal itText As RZX0.RSZ_X_CONTROL_TEXTTable)
        Dim vText30 As RZX0.RSZ_X_CONTROL_TEXT
        Dim vTextEntry As BExDeSerHelpers.TextEntry

        mCache.Clear()
        For Each vText30 In itText
            vTextEntry = New BExDeSerHelpers.TextEntry
            ' Builds the same key BWText uses: TARGETID "ABC" becomes "TABU^_^ABC", so
            ' BWText("ABC", ...) returns this CAPTION. A repeated TARGETID makes Add throw.
            vTextEntry.Key = CacheKeyCreate(EnumTextTLOGO.TABU, "_", vText30.TARGETID)
            vTextEntry.Text = vText30.CAPTION
            mCache.Add(vTextEntry.Key, vTextEntry)
        Next
        ' As in CacheCreate: the old cache file is not read back over these texts.
        mCacheLoaded = True
        RaiseEvent TextCacheCreated()
        CacheFileWriteThreaded()
    End Sub
    Private Shared Sub CacheFileWriteThreaded()
        'If the thread was running cancel it before starting a new one
        SyncLock mSyncWritingCache
            If Not mCacheFileWriteThread Is Nothing Then mCacheFileWriteThread.Abort()
        End SyncLock
        mCacheFileWriteThread = New System.Threading.Thread(AddressOf CacheFileWrite)
        mCacheFileWriteThread.Name = "TextEntry::CacheFileWriteThreaded - Updating text cache"
        ' Lowest priority so file writing does not compete with the foreground work of the
        ' process.
        mCacheFileWriteThread.Priority = Threading.ThreadPriority.Lowest
        mCacheFileWriteThread.Start()
    End Sub
    Private Shared Sub CacheFileWrite()
        Dim vSW As New System.IO.StringWriter
        Try
            System.Threading.Thread.Sleep(3000)  '<-- Critical Point if the current process wants to change texts from other users than himself

            Dim vCounter As Integer
            Dim vTextEntries As BExDeSerHelpers.TextEntry()
            Dim vTextEntry As BExDeSerHelpers.TextEntry
            ' The values are copied under SyncRoot so enumeration is not disturbed by a rebuild;
            ' serialization then works from the array. An empty cache gives Count - 1 = -1, which
            ' is an empty array.
            SyncLock (mCache.SyncRoot)
                ReDim vTextEntries(mCache.Count - 1)
                For Each vTextEntry In mCache.Values
                    vTextEntries(vCounter) = vTextEntry
                    vCounter += 1
                Next
                mXmlData.TextEntries = vTextEntries
            End SyncLock
            'a lock here should ensure that if the thread is aborted, it entirely completes and reclaims its lock before dying
            SyncLock mSyncWritingCache
                Try
                    ' If an abort arrives during the write, the whole write is run again before
                    ' ResetAbort, so an abort does not leave the files half-written.
                    CacheFileWriteInternal()
                Catch ex As Threading.ThreadAbortException
                    CacheFileWriteInternal()
                    Threading.Thread.ResetAbort()
                End Try
                ' Cleared inside the lock so a later CacheFileWriteThreaded sees no writer to
                ' abort.
                mCacheFileWriteThread = Nothing
            End SyncLock
        Catch ex As Threading.ThreadAbortException
            Threading.Thread.ResetAbort()
        Catch ex As Exception
            Trace.WriteLine("TextEntry::CacheFileWrite - Exception: " & ex.Message & vbCr & ex.ToString())
            Trace.Flush()
        End Try
    End Sub
    Private Shared Sub CacheFileWriteInternal()
        Dim vXmlWriter As XmlTextWriter
        Dim vTextWriter As StreamWriter
        ' Both files are deleted first. A failure part-way leaves one or both absent, which
        ' IsCacheFileAvailable and CheckAfterLogin treat as "no usable cache".
        If File.Exists(mCacheFileName) Then BExFileServices.RemoveFileForcedFN(mCacheFileName)
        If File.Exists(mCacheVersionFileName) Then BExFileServices.RemoveFileForcedFN(mCacheVersionFileName)
        Try
            vXmlWriter = New XmlTextWriter(mCacheFileName, Encoding.UTF8)
            mXml.Serialize(vXmlWriter, mXmlData)
            ' The version file is created only after serialization succeeded, so its presence with
            ' this version implies the XML was written completely.
            vTextWriter = File.CreateText(mCacheVersionFileName)
            vTextWriter.WriteLine(mCacheVersion)
        Catch ex As Exception
            ' Rethrown so CacheFileWrite can trace it; the Finally block still closes both
            ' writers, which flushes them.
            Throw ex
        Finally
            If Not vXmlWriter Is Nothing Then
                vXmlWriter.Close()
            End If
            If Not vTextWriter Is Nothing Then
                vTextWriter.Close()
            End If
        End Try
    End Sub
    Private Shared Function CacheFileRead() As Boolean
        '.....TextEntry::CacheFileRead
        'read the cache from an xml file
        '.....
        Dim vCacheReader As XmlTextReader
        ' The flag is checked again inside the lock, so concurrent first lookups read the file
        ' only once.
        SyncLock (mCache.SyncRoot)
            If mCacheLoaded = False Then
                If IsCacheFileAvailable Then
                    vCacheReader = New XmlTextReader(mCacheFileName)
                    ' With no resolver, external resources referenced from the file are not
                    ' fetched while parsing.
                    vCacheReader.XmlResolver = Nothing
                    mCache.Clear()
                    CacheFileRead = CacheAddEntries(vCacheReader, False)
                    vCacheReader.Close()
                Else
                    ' Missing files give False but still mark the cache as loaded, so the read is
                    ' not retried on every lookup.
                    CacheFileRead = False
                End If
                mCacheLoaded = True
            End If
        End SyncLock
    End Function
    Private Shared Function CacheAddEntries(ByVal iCacheReader As XmlTextReader, ByVal iCheckExisting As Boolean) As Boolean
        ' Returns True only when a reader was given and its content deserialized as MEMBERS. A
        ' Nothing reader falls through to the default False. Any other exception, such as
        ' malformed XML, is swallowed and also gives False, but entries added before the failure
        ' stay in the cache.
        Try
            If Not iCacheReader Is Nothing Then
                Dim vTextEntry As BExDeSerHelpers.TextEntry
                Dim vDeserialized As MEMBERS
                Try
                    'Strangely the deserialize function ALWAYS returns a result even if MEMBERS is the wrong type of object it SEEMS to take the maximum sized alternate object
                    vDeserialized = CType(mXml.Deserialize(iCacheReader), MEMBERS)
                Catch vX As InvalidCastException
                    Return False
                End Try
                For Each vTextEntry In vDeserialized.TextEntries
                    ' The server and file use '/' between tokens, and the cache uses '^', so
                    ' "MESG/00/026" is stored as "MESG^00^026" to match CacheKeyCreate.
                    vTextEntry.Key = vTextEntry.Key.Replace("/"c, cCacheKeySeparatorChar)
                    ' With iCheckExisting, a fetched entry replaces the cached one. Without it, a
                    ' duplicate key makes Add throw, which ends the loop.
                    If iCheckExisting AndAlso mCache.ContainsKey(vTextEntry.Key) Then
                        mCache.Remove(vTextEntry.Key)
                    End If
                    mCache.Add(vTextEntry.Key, vTextEntry)
                Next
                Return True
            End If
        Catch ex As Exception
        End Try
    End Function
    '
    ' CacheAppend reads texts for one entry from the back end and adds them to the cache
    '
    Private Shared Function CacheAppend(ByVal iXmlTextReader As XmlTextReader, ByVal iShortKey As String) As Boolean
        ' Runs without the SyncRoot lock, merging the server reply over existing entries.
        CacheAppend = CacheAddEntries(iXmlTextReader, True)
        ' Stores the short key itself as an entry with no text. CacheAccess then does not ask the
        ' server for the same group again, and CacheHit treats the entry as a miss because its
        ' text is empty.
        If Not mCache.ContainsKey(iShortKey) Then
            Dim vTextEntry As New BExDeSerHelpers.TextEntry(iShortKey, Nothing, False)
            mCache.Add(iShortKey, vTextEntry)
        End If
        ' The group and its marker are persisted as well, so a later process also skips the server
        ' for this group.
        CacheFileWriteThreaded()
    End Function

    '
    ' HERE WE CREATE THE KEY IN THE FORM
    ' TEXTCLASS^TEXTOBJECT or TEXTCLASS^TEXTOBJECT^OBJECTKEY
    '
    Private Shared Function CacheKeyCreate(ByVal iTextClass As EnumTextTLOGO, ByVal iTextObject As String) As String
        ' Enum names become the first token: (MESG, "00") gives "MESG^00", the short key used for
        ' message groups.
        CacheKeyCreate = String.Format(cCacheKey2TokenFormat, iTextClass.ToString, iTextObject.ToString)
    End Function
    Private Shared Function CacheKeyCreate(ByVal iTextClass As EnumTextTLOGO, ByVal iTextObject As String, ByVal iObjectKey As String) As String
        ' (MESG, "00", "026") gives "MESG^00^026"; renaming an enum member therefore changes every
        ' key written to the cache file.
        CacheKeyCreate = String.Format(cCacheKey3TokenFormat, iTextClass.ToString, iTextObject.ToString, iObjectKey.ToString)
    End Function
    Private Const cCacheKey2TokenFormat As String = "{0}^{1}"
    Private Const cCacheKey3TokenFormat As String = "{0}^{1}^{2}"
    Private Const cCacheKeySeparatorChar As Char = "^"c

    '
    ' HERE WE SPLIT A KEY IN ITS TEXT-CLASS, TEXT-OBJECT AND OBJECT-KEY
    '
    Private Shared Function CacheKeySplit(ByVal iCacheKey As String, ByRef eTextClass As EnumTextTLOGO, _
                               ByRef eTextObject As String, ByRef eObjectKey As String) As Boolean
        ' Needs at least three tokens; extra tokens are ignored, and the two-token group markers
        ' from CacheAppend fail here. getMessageIndexList relies on that to skip them.
        Dim vSub As String() = iCacheKey.Split(cCacheKeySeparatorChar)
        If vSub.Length >= 3 Then
            Try
                ' An unknown class name makes Enum.Parse throw, which gives False instead of
                ' propagating.
                eTextClass = CInt([Enum].Parse(GetType(EnumTextTLOGO), vSub(0)))
            Catch ex As Exception
                Return False
            End Try
            eTextObject = vSub(1)
            eObjectKey = vSub(2)
            Return (eTextObject <> String.Empty AndAlso eObjectKey <> String.Empty)
        End If
        Return False
    End Function
    '
    ' HERE WE CHECK IF A GIVEN KEY IS A MATCH FOR THE TEXT-CLASS AND TEXT-OBJECT
    ' iObjectKey is possibly a place holder '*'; so only the prefix
    ' in the form TEXTCLASS^TEXTOBJECT^ is considered
    '
    Private Shared Function isCacheKeyMatch(ByVal iKey As String, ByVal iTextClass As EnumTextTLOGO, _
                                     ByVal iTextObject As String, ByVal iObjectKey As String) As Boolean
        ' The empty third token leaves a trailing separator, so "MESG^00^" matches "MESG^00^026"
        ' but not "MESG^001^026" or the group marker "MESG^00". Any object key is accepted.
        Dim vKey As String = String.Format(cCacheKey3TokenFormat, iTextClass.ToString, iTextObject.ToString, "")
        If iKey Is Nothing Then
            Return False
        Else
            Return iKey.StartsWith(vKey)
        End If
    End Function
    '
    ' HERE WE GET THE TEXT AND THE EXIST-DOCU-FLAG
    '
    Private Shared Function CacheHit(ByVal iKey As String, ByRef eText As String, ByRef eDocuExists As Boolean) As Boolean
        ' A hit needs an entry with non-empty text. eText is left untouched on a miss, and
        ' eDocuExists is only ever set to True, so the caller's initial value survives a miss or a
        ' DocuExist other than "X".
        Dim vEntry As BExDeSerHelpers.TextEntry
        If mCache.ContainsKey(iKey) Then
            vEntry = CType(mCache(iKey), BExDeSerHelpers.TextEntry)
            If vEntry.Text <> "" Then
                If vEntry.DocuExist = "X" Then
                    eDocuExists = True
                End If
                eText = vEntry.Text
                Return True
            End If
        End If
    End Function
    '
    ' for a given text class and text object, get all matching
    ' prefixed keys from the hash table.
    ' Return a list of keys.
    '
    Private Shared Function getCacheMatches(ByVal iTextClass As EnumTextTLOGO, _
                                     ByVal iTextObject As String, ByVal iObjectKey As String) As ArrayList
        ' A linear scan over every key, with no lock, returning keys in hashtable order; callers
        ' sort if order matters.
        Dim vKey As String
        Dim vList As New ArrayList
        For Each vKey In mCache.Keys
            If isCacheKeyMatch(vKey, iTextClass, iTextObject, iObjectKey) Then
                vList.Add(vKey)
            End If
        Next
        getCacheMatches = vList
    End Function

    '-------------------------------------------------------------------------------------
    ' HERE WE CREATE, CHECK IF A CREATION EXISTS OR RETURN THE CREATED
    ' STRING FROM THE INPUT OR FROM THE DEFAULT
    '-------------------------------------------------------------------------------------
    '.....(frm/cls)BExTextPool.CacheAccess
    '     create cache key
    '     cache hit?
    '     if not and connected, create the short key
    '     ok, the text should go to the server, add to cache with the short key
    'in CacheAddEntries: (including parse of the XMLData Entries)
    '         add or overwrite existing entries into the hashtable
    '
    ' so iDefault is used only, if no text was found!
    '.....
    Private Shared Function CacheAccess(ByVal iTextClass As EnumTextTLOGO, ByVal iTextObject As String, _
                                        ByVal iObjectKey As String, _
                                        ByVal iDefault As String, ByRef eDocuExists As Boolean, ByVal iRawText As Boolean, _
                                        ByVal ParamArray iParameter() As String) As String
        ' BWMessage("00", 26, ...) builds "MESG^00^026". On a miss while connected, it asks the
        ' server for "MESG/00", merges the whole group, records marker "MESG^00" and looks again.
        ' A group is therefore fetched at most once per cache lifetime. Documents use their full
        ' key, so each is fetched alone.
        Dim vShortKey As String
        Dim vKey As String
        Dim vFoundText As String
        Dim vCacheHit As Boolean
        Dim vReturnValue As String
        '-- cache not read then read it from persistent sorage
        vKey = CacheKeyCreate(iTextClass, iTextObject, iObjectKey)
        ' Checked without the lock; CacheFileRead checks again inside it.
        If mCacheLoaded = False Then
            '--- cache file (xml) to be read?
            CacheFileRead()   '<-- Critical Point if the current process wants to change texts from other users than himself 
        End If

        '--- (in memory) cache hit?
        vCacheHit = CacheHit(vKey, vFoundText, eDocuExists)
        If vCacheHit = False AndAlso IsConnected Then
            ' try to load missing text from the server
            If IsDocumentClass(iTextClass) Then
                'this == a specific document
                vShortKey = vKey
            Else
                'for non-document texts, select (possible) entries w/o the OBJECT_ID
                vShortKey = CacheKeyCreate(iTextClass, iTextObject)
            End If
            ' When the group was fetched before, no server call is made even if this key is still
            ' missing, and the default is used.
            If Not mCache.ContainsKey(vShortKey) Then
                CacheAppend(GetServerTexts(vShortKey.Replace(cCacheKeySeparatorChar, "/"c)), vShortKey)
                vCacheHit = CacheHit(vKey, vFoundText, eDocuExists)
            End If
        End If

        ' The default is used on a miss and, with the always-default switch, even on a hit; the
        ' found text is then overwritten below.
        If vCacheHit = False Or smAlwaysShowDefalutTexts = True Then
            vReturnValue = iDefault
            ' Estimates the room a translation may need: length 1 gives 3, 3 gives 6, 5 gives 9,
            ' 20 gives 28 with ratio 140, 60 gives 78, and 100 gives 125. Assigning the Double to
            ' Integer rounds, so 7 * 1.8 = 12.6 becomes 13.
            If smCountTextLength = True Then
                Dim vMaxTextLength As Integer = vReturnValue.Length
                If vReturnValue.Length = 1 Then
                    vMaxTextLength = 3
                ElseIf vReturnValue.Length < 4 Then
                    vMaxTextLength = vReturnValue.Length * 2
                ElseIf vReturnValue.Length < 9 Then
                    vMaxTextLength = vReturnValue.Length * 1.8
                ElseIf vReturnValue.Length < 51 Then
                    vMaxTextLength = vReturnValue.Length * smLanguageRatio8 / 100
                ElseIf vReturnValue.Length < 81 Then
                    vMaxTextLength = vReturnValue.Length * smLanguageRatio50 / 100
                Else
                    vMaxTextLength = vReturnValue.Length * smLanguageRatio80 / 100
                End If
                ' A 20-character default becomes "|L-28|" plus the text, and a "!" is put in front
                ' when the estimate exceeds 132.
                vReturnValue = "|L-" & vMaxTextLength & "|" & vReturnValue
                If vMaxTextLength > 132 Then vReturnValue = "!" & vReturnValue
                If smFillToTheMaxLength = True Then
                    Dim vLengthToPresent As Integer = vReturnValue.Length
                    Dim vDif As Integer = vMaxTextLength - vLengthToPresent
                    ' vDif is measured against the already prefixed text, and the loop from -2
                    ' adds vDif + 3 '#' characters. For the 20-character example, the prefixed
                    ' text has 26 characters, vDif is 2, and 5 '#' are added, giving 31.
                    For i As Integer = -2 To vDif
                        vReturnValue = vReturnValue & "#"
                    Next
                End If
            End If
            If smShowMissingTextKeys = True Then
                ' Wraps the text with its object key, for example "|Info area|K-026|".
                vReturnValue = "|" & vReturnValue & "|K-" & iObjectKey & "|"
            End If
            If smWriteTextsTrace = True Then
                If vCacheHit = True Then
                    ' One CSV line per use of a default: class number, object, key, default, its
                    ' length, returned length, and the found text. The found text appears only
                    ' when the always-default switch replaced a real hit.
                    BExFileServices.AppendStringToFileFN(smLocalFileNameForTextsTrace, CInt(iTextClass) & ";" & _
                        iTextObject & ";" & iObjectKey & ";" & iDefault & ";" & iDefault.Length & ";" & vReturnValue.Length & ";" & vFoundText & ";" & vbCrLf)
                Else
                    BExFileServices.AppendStringToFileFN(smLocalFileNameForTextsTrace, CInt(iTextClass) & ";" & _
                        iTextObject & ";" & iObjectKey & ";" & iDefault & ";" & iDefault.Length & ";" & vReturnValue.Length & ";N/A;" & vbCrLf)
                End If
            End If
            vFoundText = vReturnValue
            ' Shown only for a real miss; the modal box blocks the calling thread until closed.
            If vCacheHit = False And smBrakeOnMissingTexts = True Then
                MsgBox("Missing Text: " & vReturnValue, MsgBoxStyle.Information, "Text Missing")
            End If
        End If
        ' Substitution runs after the debug decorations, so placeholders in a decorated default
        ' are still replaced. A miss with a Nothing default skips it.
        If iRawText = False AndAlso vFoundText IsNot Nothing Then
            ReplaceParameters(iTextClass, vFoundText, iParameter)
        End If

        ' Prefixes the key parts, for example "[026|00|MESG]" followed by the text.
        If smShowTextKeys Then
            CacheAccess = "[" & iObjectKey & "|" & iTextObject & "|" & iTextClass.ToString & "]" & vFoundText
        Else
            CacheAccess = vFoundText
        End If
    End Function
    Private Shared Sub ReplaceParameters(ByVal iTextClass As EnumTextTLOGO, ByRef cText As String, ByVal ParamArray iParameter() As String)
        Dim s As String
        Dim vTarget As String, vSource As String
        Dim vCount As Integer

        ' With no parameters the text is returned unchanged, including any unnumbered '&'
        ' placeholders.
        If Not iParameter Is Nothing AndAlso iParameter.Length > 0 Then
            ' The placeholder pattern is picked by the numeric value of the text class: MESG,
            ' TABU and PROG use "&1", "&2"…, DOCU uses "&V1&" and HTML uses the XML-escaped
            ' "&amp;V1&amp;". Reordering EnumTextTLOGO or adding a member before HTML breaks
            ' this table.
            Static lTarget() As String = {"&{0:0}", "&{0:0}", "&{0:0}", "&V{0:0}&", "&amp;V{0:0}&amp;"}
            vCount = 0
            ' The enum value picks the pattern, so MESG gives "&1" and DOCU gives "&V1&".
            vTarget = lTarget(iTextClass)
            vSource = String.Format(vTarget, vCount + 1)
            ' For MESG, TABU and PROG texts without "&1", each '&' that follows a space is
            ' numbered in order. "File & not found in &" becomes "File &1 not found in &2". The
            ' loop stops at the first search without a match or after eleven replacements. An '&'
            ' at the very start or after a non-space is not numbered.
            If iTextClass <= EnumTextTLOGO.PROG AndAlso cText.IndexOf(vSource) < 0 Then
                Dim vPos As Integer = -2
                Do
                    vSource = String.Format(vTarget, vCount + 1)
                    vCount = vCount + 1
                    vPos = cText.IndexOf(" &", vPos + 2)
                    If vPos >= 0 Then
                        cText = cText.Substring(0, vPos + 1) & vSource & cText.Substring(vPos + 2)
                    Else
                        Exit Do
                    End If
                Loop While vCount <= 10
            End If
            ' Parameter n replaces every occurrence of placeholder n; a Nothing parameter leaves
            ' its placeholder in the text.
            For vCount = 0 To ((iParameter.Length - 1))
                s = iParameter(vCount)
                If Not s Is Nothing Then
                    vSource = String.Format(vTarget, vCount + 1)
                    cText = cText.Replace(vSource, s)
                End If
            Next
        End If
    End Sub
    Private Shared Function IsDocumentClass(ByVal iTextClass As EnumTextTLOGO) As Boolean
        ' Documents and HTML long texts are fetched one by one with their full key, not per group.
        Return (iTextClass = EnumTextTLOGO.DOCU) OrElse (iTextClass = EnumTextTLOGO.HTML)
    End Function

    '-------------------------------------------------------------------------------------
    ' SHARED PROPS AND FCTs DEFINING THE TEXT-ACCESSOR-FUNCTOR FOR PARTIAL CLASSES ------
    '-------------------------------------------------------------------------------------
    Public Shared Function getMessageIndexList(ByVal iMsgClass As String) As ArrayList
        Dim vDummy As Boolean
        ' Looking up message "000" first loads the file or fetches the whole class from the
        ' server. "--" coming back means that entry has no text, and the method returns Nothing.
        Dim vSampleEntry As String = BWMessage(iMsgClass, "000", "--", vDummy, Nothing)
        If vSampleEntry = "--" Then
            Return Nothing
        Else
            ' Collects the numbers from all three-token keys of the class, for example
            ' "MESG^00^026" gives 26. Non-numeric keys are skipped, and the result is sorted
            ' ascending.
            Dim vList As ArrayList = getCacheMatches(EnumTextTLOGO.MESG, iMsgClass, "*")
            Dim vIndexList As New ArrayList(vList.Count)
            Dim vTextClass As EnumTextTLOGO
            Dim vTextObject As String
            Dim vObjectKey As String
            Dim vMsgNumber As Integer
            Dim vItem As String
            For Each vItem In vList
                If CacheKeySplit(vItem, vTextClass, vTextObject, vObjectKey) Then
                    Try
                        vMsgNumber = Integer.Parse(vObjectKey)
                        vIndexList.Add(vMsgNumber)
                    Catch vEx As Exception
                    End Try
                End If
            Next
            vIndexList.Sort()
            Return vIndexList
        End If
    End Function

    Public Shared Function BWText(ByVal iTextKey As String, ByVal iDefault As String, _
                                  ByVal ParamArray iParameter() As String) As String
        Dim vDexists As Boolean
        ' Table texts always use "_" as text object, matching keys built by CacheCreateFrom30.
        BWText = CacheAccess(EnumTextTLOGO.TABU, "_", iTextKey, iDefault, vDexists, False, iParameter)
    End Function

    'iReport.ToString = iReport.SAPLRRSV
    Public Enum EnumTextpools
        SAPLRRSV  '--- R/3 ones ---
        RSZTEXTS  '--- BW object related ones ---
        RSR_BEXANALYZER_TEXT  '--- BEx Workbench related ones ---
    End Enum
    Public Shared Function BWTextReport(ByVal iReportName As String, ByVal iKey As String, ByVal iDefault As String, _
                                        ByVal ParamArray iParameter() As String) As String
        ' Without a menu flag, the text is returned as found or defaulted.
        Return BWTextReport(iReportName, iKey, False, iDefault, iParameter)
    End Function
    Public Shared Function BWTextReport(ByVal iReport As EnumTextpools, ByVal iKey As String, ByVal iDefault As String, _
                                        ByVal ParamArray iParameter() As String) As String
        ' The enum member name becomes the report name, such as "SAPLRRSV".
        Return BWTextReport(iReport.ToString, iKey, iDefault, iParameter)
    End Function
    Public Shared Function BWTextReport(ByVal iReportName As String, ByVal iKey As String, ByVal iIsMenuEntry As Boolean, _
                        ByVal iDefault As String, ByVal ParamArray iParameter() As String) As String
        Dim vDexists As Boolean
        BWTextReport = CacheAccess(EnumTextTLOGO.PROG, iReportName, iKey, iDefault, vDexists, False, iParameter)
        ' iDefault is a ByVal copy, so substituting into it leaves the caller's string alone. A
        ' found "Open" with default "Open" returns "Open %/%Open123456789".
        If iIsMenuEntry Then
            ReplaceParameters(EnumTextTLOGO.PROG, iDefault, iParameter)
            BWTextReport = BWTextReport & " " & MenuSeparator & iDefault & "123456789"   '<-- for the functional DemoContent-Adaptation-Tool
        End If
    End Function
    Public Shared Function BWTextReport(ByVal iReport As EnumTextpools, ByVal iKey As String, ByVal iIsMenuEntry As Boolean, _
                        ByVal iDefault As String, ByVal ParamArray iParameter() As String) As String
        Return BWTextReport(iReport.ToString, iKey, iIsMenuEntry, iDefault, iParameter)
    End Function

    'iMsgClass.ToString, =  R9
    Public Enum EnumMessageClasses
        R9
    End Enum
    Public Shared Function BWMessage(ByVal iMsgClass As String, ByVal iMsgNo As String, ByVal iDefault As String, ByRef eDocuExists As Boolean, _
                                     ByVal ParamArray iParameter() As String) As String
        Return CacheAccess(EnumTextTLOGO.MESG, iMsgClass, iMsgNo, iDefault, eDocuExists, False, iParameter)
    End Function
    Public Shared Function BWMessage(ByVal iMsgClass As String, ByVal iMsgNo As Integer, ByVal iDefault As String, ByRef eDocuExists As Boolean, _
                                     ByVal ParamArray iParameter() As String) As String
        ' Pads to three digits, so 26 becomes "026"; numbers with more digits are kept as they
        ' are.
        Return BWMessage(iMsgClass, iMsgNo.ToString.PadLeft(3, "0"c), iDefault, eDocuExists, iParameter)
    End Function
    Public Shared Function BWMessage(ByVal iMsgClass As EnumMessageClasses, ByVal iMsgNo As String, ByVal iDefault As String, _
                                     ByRef eDocuExists As Boolean, _
                                     ByVal ParamArray iParameter() As String) As String
        Return BWMessage(iMsgClass.ToString, iMsgNo, iDefault, eDocuExists, iParameter)
    End Function
    Public Shared Function BWMessage(ByVal iMsgClass As EnumMessageClasses, ByVal iMsgNo As Integer, ByVal iDefault As String, _
                                     ByRef eDocuExists As Boolean, _
                                     ByVal ParamArray iParameter() As String) As String
        Return BWMessage(iMsgClass.ToString, iMsgNo, iDefault, eDocuExists, iParameter)
    End Function
    Public Shared Function BWMessageRaw(ByVal iMsgClass As String, ByVal iMsgNo As String, ByVal iDefault As String, ByRef eDocuExists As Boolean) As String
        ' Raw mode skips parameter substitution, so placeholders such as "&1" reach the caller
        ' unchanged.
        Return CacheAccess(EnumTextTLOGO.MESG, iMsgClass, iMsgNo, iDefault, eDocuExists, True, Nothing)
    End Function
    Public Shared Function BWMessageLongText(ByVal iMsgClass As String, ByVal iMsgNo As String, ByVal iDefault As String, _
                                     ByVal ParamArray iParameter() As String) As String
        ' The literal False is passed for the ByRef documentation flag, so whether documentation
        ' exists is not reported to the caller.
        Return CacheAccess(EnumTextTLOGO.HTML, iMsgClass, iMsgNo, iDefault, False, False, iParameter)
    End Function
    Public Shared Function BWMessageLongText(ByVal iMsgClass As String, ByVal iMsgNo As Integer, ByVal iDefault As String, _
                                     ByVal ParamArray iParameter() As String) As String
        Return BWMessageLongText(iMsgClass, iMsgNo.ToString.PadLeft(3, "0"c), iDefault, iParameter)
    End Function
    Public Shared Function BWMessageLongText(ByVal iMsgClass As EnumMessageClasses, ByVal iMsgNo As String, ByVal iDefault As String, _
                                     ByVal ParamArray iParameter() As String) As String
        Return BWMessageLongText(iMsgClass.ToString, iMsgNo, iDefault, iParameter)
    End Function
    Public Shared Function BWMessageLongText(ByVal iMsgClass As EnumMessageClasses, ByVal iMsgNo As Integer, ByVal iDefault As String, _
                                     ByVal ParamArray iParameter() As String) As String
        Return BWMessageLongText(iMsgClass.ToString, iMsgNo, iDefault, iParameter)
    End Function

    ''' <summary>
    ''' The values 3 and 4 are the positions of DOCU and HTML in EnumTextTLOGO; BWTextLong passes
    ''' iMsgType straight as the text class and relies on this match.
    ''' </summary>
    Public Enum EnumMessageType
        ASCII = 3
        HTML = 4
    End Enum

    Public Shared Function BWTextLong(ByVal iMsgType As EnumMessageType, ByVal iMsgClass As String, ByVal iMsgNo As String, _
                                      ByVal iDefault As String, ByVal ParamArray iParameter() As String) As String
        ' ASCII maps to DOCU and HTML to HTML, so the placeholders follow "&V1&" or "&amp;V1&amp;"
        ' respectively.
        Return CacheAccess(iMsgType, iMsgClass, iMsgNo, iDefault, False, False, iParameter)
    End Function
    Public Shared Function BWTextLong(ByVal iMsgType As EnumMessageType, ByVal iMsgClass As String, ByVal iMsgNo As Integer, _
                                      ByVal iDefault As String, ByVal ParamArray iParameter() As String) As String
        Return BWTextLong(iMsgType, iMsgClass, iMsgNo.ToString.PadLeft(3, "0"c), iDefault, iParameter)
    End Function
    Public Shared Function BWTextLong(ByVal iMsgType As EnumMessageType, ByVal iMsgClass As EnumMessageClasses, ByVal iMsgNo As String, _
                                      ByVal iDefault As String, ByVal ParamArray iParameter() As String) As String
        Return BWTextLong(iMsgType, iMsgClass.ToString, iMsgNo, iDefault, iParameter)
    End Function
    Public Shared Function BWTextLong(ByVal iMsgType As EnumMessageType, ByVal iMsgClass As EnumMessageClasses, ByVal iMsgNo As Integer, _
                                      ByVal iDefault As String, ByVal ParamArray iParameter() As String) As String
        Return BWTextLong(iMsgType, iMsgClass.ToString, iMsgNo, iDefault, iParameter)
    End Function

    ''' <summary>
    ''' Uses the message pattern, including the numbering of bare " &amp;" placeholders. iText is
    ''' ByVal, so the caller receives a modified copy.
    ''' </summary>
    Public Shared Function ReplaceParametersAsInMessages(ByVal iText As String, ByVal ParamArray iParameter() As String) As String
        ReplaceParameters(EnumTextTLOGO.MESG, iText, iParameter)
        ReplaceParametersAsInMessages = iText
    End Function

    '----- Professional aliasing without any side effect on existing unknown application ----
    Public Shared Function R3Text(ByVal iKey As String, ByVal iDefault As String) As String
        ' Same lookup as BWText, for callers that use this name.
        Return BWText(iKey, iDefault)
    End Function
    Public Shared Function R3Text(ByVal iKey As String, ByVal iDefault As String, ByVal ParamArray iParameter() As String) As String
        Return BWText(iKey, iDefault, iParameter)
    End Function

    '-------------------------------------------------------------------------------------
    ' NESTED CLASSES --------------------------------------------------------------------
    '-------------------------------------------------------------------------------------

    '.....(enum)BExTextPool.EnumTextTLOGO (Private)
    '    Enums wl tab tx...
    '    Initially implemented to resolve the BWTab(), BWText20() and BWText30() inconsistencies
    Private Enum EnumTextTLOGO
        MESG
        TABU
        PROG
        DOCU
        HTML
    End Enum

End Class
