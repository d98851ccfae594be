''' <summary>
''' Serves the IRZX0 interface from local data files instead of back-end calls, so query components
''' and InfoObject metadata can be loaded without a connection. Reading members pass FileIsXML and
''' DefaultPath, which the caller sets beforehand, to BExTableServices.TableFromFile, and that call
''' fills the row tables handed to it. Those two values are the only state shared between calls.
''' rszxComponentGet and rszxSingleInfoObjectGet add lookup logic on top of the loaded tables, and
''' the latter walks base and compounded InfoObjects recursively through GetInfoObjects. Many of the
''' remaining members only set a status code, show a message box, signal a debugger break or do
''' nothing.
''' </summary>
Public Class RZX0file
    Implements IRZX0
    ''' <summary>
    ''' Folder that every file-backed member reads from. It starts empty, so the caller assigns it
    ''' before any read. rszxComponentGet may add a template-type subfolder, but only to a local
    ''' copy, so this field is never changed inside the class.
    ''' </summary>
    Public DefaultPath As String = ""

#Region "implement IRZX0"

    ''' <summary>
    ''' Backing flag for FileIsXML. It is passed unchanged as the first argument of every
    ''' TableFromFile call, so all reads in this class use the same setting.
    ''' </summary>
    Private mFileIsXML As Boolean = False

    Public Property FileIsXML() As Boolean
        Get
            Return mFileIsXML
        End Get
        Set(ByVal Value As Boolean)
            mFileIsXML = Value
        End Set
    End Property

    ''' <summary>
    ''' Private with Implements, so it can be reached only through the IRZX0 interface. The empty
    ''' getter returns Nothing and the setter discards the value, so this class keeps no connection
    ''' object.
    ''' </summary>
    Private Property IRZX0_SAPConnection() As BExSAPConnection Implements IRZX0.SAPConnection
        Get

        End Get
        Set(ByVal Value As BExSAPConnection)

        End Set
    End Property
    ''' <summary>
    ''' The table is a local that is cleared and then dropped, so the call performs no file read and
    ''' leaves no state behind.
    ''' </summary>
    Public Sub InitPrepare() Implements IRZX0.InitPrepare
        'No BW call in function in File scenario
        Dim lTab As New RZX0.RSZ_X_CTG_IPARAMSTable
        lTab.Clear()
    End Sub
    ''' <summary>
    ''' This method is not part of IRZX0. The shared OperatorTable is pointed at the new table
    ''' before the read, and because the same object is then passed to TableFromFile, the rows added
    ''' afterwards are visible through OperatorTable too.
    ''' </summary>
    Public Sub SimulateQueryDesignerInit()
        'Data for OperatorTable in File scenario
        Dim lTree As New RZX0.RSZ_X_TREECONTENTTable
        com.sap.bi.et.Communication.BExCompatibility.OperatorTable = lTree
        BExTableServices.TableFromFile(FileIsXML, DefaultPath, "E_T_OPERATOR", "RSZ_X_TREECONTENT", lTree, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_TREECONTENT))
    End Sub
    ''' <summary>
    ''' Returns the same file data and fixed capability flags for every cube, because iInfoCubeName
    ''' is never read.
    ''' </summary>
    Public Sub rszxInfoObjectsGet(ByVal iInfoCubeName As String, _
                                    ByRef eTextLong As String, _
                                    ByRef eCalculatedExist As Boolean, _
                                    ByRef eRestrictedExist As Boolean, _
                                    ByRef eTemplatesExist As Boolean, _
                                    ByRef esInfoProvCapabilities As RZX0.RSZ_X_INFOPROV_CAPABILITIES, _
                                    ByRef etCobPro As RZX0.RSZ_X_COBPROTable, _
                                    ByRef etIObjCmp As RZX0.RSZ_X_IOBJ_CMPTable, _
                                    ByRef etDimeT As RZX0.RSZ_X_DIMETTable, _
                                    ByRef etIObjHier As RZX0.RSZ_X_IOBJ_HIETable, _
                                    ByRef eSubrc As Integer) Implements IRZX0.rszxInfoObjectsGet
        ' Each output is replaced with a new instance before the reads, so rows from an earlier
        ' call that the caller still holds are never appended to.
        esInfoProvCapabilities = New RZX0.RSZ_X_INFOPROV_CAPABILITIES
        etCobPro = New RZX0.RSZ_X_COBPROTable
        etIObjCmp = New RZX0.RSZ_X_IOBJ_CMPTable
        etDimeT = New RZX0.RSZ_X_DIMETTable
        etIObjHier = New RZX0.RSZ_X_IOBJ_HIETable
        ' Each read passes the format flag, the folder, a table name and a row-type name, plus the
        ' target table and its row Type.
        BExTableServices.TableFromFile(FileIsXML, DefaultPath, "E_T_COB_PRO", "RSZ_X_COBPRO", etCobPro, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_COBPRO))
        BExTableServices.TableFromFile(FileIsXML, DefaultPath, "E_T_IOBJ_CMP", "RSZ_X_IOBJ_CMP", etIObjCmp, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_IOBJ_CMP))
        BExTableServices.TableFromFile(FileIsXML, DefaultPath, "E_T_DIMET", "RSZ_X_DIMET", etDimeT, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_DIMET))
        BExTableServices.TableFromFile(FileIsXML, DefaultPath, "E_T_IOBJ_HIE", "RSZ_X_IOBJ_HIE", etIObjHier, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_IOBJ_HIE))

        ' Flags use the single-character "X" convention for true, as the REUSABLE = "X" test in
        ' rszxComponentGet does. The three Boolean existence outputs are forced to True and eSubrc
        ' to 0, so this method always reports success.
        esInfoProvCapabilities.FILTER_EXIST = "X"
        esInfoProvCapabilities.INPUT_ALLOWED = "X"
        esInfoProvCapabilities.SHEET_EXIST = "X"
        eTextLong = "InfoCube created from File"
        eCalculatedExist = True
        eRestrictedExist = True
        eTemplatesExist = True
        eSubrc = 0
    End Sub
    ''' <summary>
    ''' Grants every check: eSubRc is 0 whatever activity or component is passed.
    ''' </summary>
    Public Sub rszxComponentAuthtyCheck( _
                 ByVal iActivity As String, _
                 ByVal iCompId As String, _
                 ByVal iCompType As String, _
                 ByVal iCompUid As String, _
                 ByVal iGenUniId As String, _
                 ByVal iInfoCubeName As String, _
                 ByRef eSubRc As Integer) Implements IRZX0.rszxComponentAuthtyCheck

        'No BW call in function in File scenario
        eSubRc = 0

    End Sub

    ''' <summary>
    ''' Neither dequeue nor the enqueue below keeps any lock state; both just report 0.
    ''' </summary>
    Public Sub rszxComponentDequeue( _
                ByVal iCompId As String, _
                 ByVal iCompUid As String, _
                 ByVal iGenUniId As String, _
                 ByVal iMode As String, _
                 ByRef eSubRc As Integer) Implements IRZX0.rszxComponentDequeue

        'No BW call in function in File scenario
        eSubRc = 0

    End Sub
    ''' <summary>
    ''' eCanceled and etEltTask are not assigned, so the caller's values pass through unchanged.
    ''' </summary>
    Public Sub rszxComponentEnqueue( _
                 ByVal iCompId As String, _
                 ByVal iCompUid As String, _
                 ByVal iGenUniId As String, _
                  ByVal iMode As String, _
                 ByRef eCanceled As Boolean, _
                 ByRef etEltTask As RZX0.RSZ_X_ELTTASKTable, _
                 ByRef eSubrc As Integer) Implements IRZX0.rszxComponentEnqueue

        'No BW call in function in File scenario
        eSubrc = 0

    End Sub
    ''' <summary>
    ''' Shows a modal message box, which blocks until the user closes it, and then reports 100
    ''' instead of 0. The parameter tables are left untouched.
    ''' </summary>
    Public Sub rszxBDNLaunch( _
                   ByRef itParams As RZX0.RSZX_IPAR_BDN_LAUNCHTable, _
                   ByRef etParams As RZX0.RSZX_EPAR_BDN_LAUNCHTable, _
                   ByRef eSubRc As Integer) Implements IRZX0.rszxBDNLaunch

        'No BW call in function in File scenario
        MsgBox("No documentation for from file!")
        eSubRc = 100

    End Sub
    ''' <summary>
    ''' Only shows a message box. Neither etWhereUsedInfo nor eSubRc is assigned, so both keep the
    ''' values the caller passed in.
    ''' </summary>
    Public Sub rszxWhereUsedListGet( _
                  ByVal iEltUid As String, _
                  ByVal iIsQuery As Boolean, _
           ByRef etWhereUsedInfo As RZX0.RSZ_X_WHERE_USED_INFOTable, _
           ByRef eSubRc As Integer) Implements IRZX0.rszxWhereUsedListGet

        'No BW call in function in File scenario
        MsgBox("No reference list from file!")

    End Sub
    ''' <summary>
    ''' This overload takes a table of names but has an empty body, so etCobPro, etIObjCmp and
    ''' eSubRc keep whatever the caller passed.
    ''' </summary>
    Public Sub rszxSingleInfoObjectGet(ByVal itInfoObjectNames As RZX0.RSZX_INFO_OBJECTTable, _
                                       ByRef etCobPro As RZX0.RSZ_X_COBPROTable, _
                                       ByRef etIObjCmp As RZX0.RSZ_X_IOBJ_CMPTable, _
                                       ByRef eSubRc As Integer) Implements IRZX0.rszxSingleInfoObjectGet

        'No BW call in function in File scenario

    End Sub

    ''' <summary>
    ''' Both whole files are loaded into local tables on each call and indexed by IOBJNM. Only the
    ''' rows reachable from iInfoObjectName are then copied into the outputs through GetInfoObjects.
    ''' </summary>
    Public Sub rszxSingleInfoObjectGet(ByVal iInfoObjectName As String, _
                                       ByRef eTextLong As String, _
                                       ByRef etCobPro As RZX0.RSZ_X_COBPROTable, _
                                       ByRef etIObjCmp As RZX0.RSZ_X_IOBJ_CMPTable, _
                                       ByRef eSubRc As Integer) Implements IRZX0.rszxSingleInfoObjectGet
        Dim lRsz_X_COBPRO As com.sap.bi.et.Communication.RZX0.RSZ_X_COBPRO
        Dim lCobPro As New RZX0.RSZ_X_COBPROTable
        Dim lIObjCmp As New RZX0.RSZ_X_IOBJ_CMPTable

        ' The outputs are replaced before the lookup, so even the not-found path returns two empty
        ' tables rather than the caller's previous ones.
        etCobPro = New RZX0.RSZ_X_COBPROTable
        etIObjCmp = New RZX0.RSZ_X_IOBJ_CMPTable
        BExTableServices.TableFromFile(FileIsXML, DefaultPath, "E_T_COB_PRO", "RSZ_X_COBPRO", lCobPro, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_COBPRO))
        BExTableServices.TableFromFile(FileIsXML, DefaultPath, "E_T_IOBJ_CMP", "RSZ_X_IOBJ_CMP", lIObjCmp, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_IOBJ_CMP))

        Dim lCobProIndex As Hashtable = BExTableServices.CreateHashIndex("IOBJNM", lCobPro, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_COBPRO))
        ' A Hashtable returns Nothing for a missing key, and that Nothing is the not-found signal
        ' tested next.
        lRsz_X_COBPRO = lCobProIndex(iInfoObjectName)
        If lRsz_X_COBPRO Is Nothing Then
            ' When the name is not found, eSubRc becomes 1 and eTextLong is left as passed. On
            ' success eSubRc is not assigned anywhere in this method, so it keeps the caller's
            ' incoming value.
            eSubRc = 1
            Exit Sub
        End If

        ' The long text comes from the requested object only. Texts of the base and compounded
        ' objects gathered below are available only through their rows in etCobPro.
        eTextLong = lRsz_X_COBPRO.TXTLG
        GetInfoObjects(iInfoObjectName, lCobProIndex, lIObjCmp, etCobPro, etIObjCmp)
    End Sub
    ''' <summary>
    ''' Depth-first walk that appends the row for iInfoObjectName, then its base characteristic,
    ''' then each compounding row followed by the object that row points to. Example: A has CHABASNM
    ''' B and one compounding row (A, C), while B and C have neither. The call for A yields etCobPro
    ''' with A, B, C in that order and etIObjCmp holding only (A, C). Names missing from the index
    ''' are skipped silently. There is no visited set, so an object reachable by two paths is
    ''' appended once per path.
    ''' </summary>
    Private Sub GetInfoObjects(ByVal iInfoObjectName As String, ByVal iCobProIndex As Hashtable, ByVal itIObjCmp As RZX0.RSZ_X_IOBJ_CMPTable, _
                               ByVal ctCobPro As RZX0.RSZ_X_COBPROTable, ByVal ctIObjCmp As RZX0.RSZ_X_IOBJ_CMPTable)
        Dim lRsz_X_COBPRO As com.sap.bi.et.Communication.RZX0.RSZ_X_COBPRO
        lRsz_X_COBPRO = iCobProIndex(iInfoObjectName)
        If Not lRsz_X_COBPRO Is Nothing Then
            ctCobPro.Add(lRsz_X_COBPRO)

            ' The self-comparison stops an object that names itself as its base from recursing on
            ' itself. VB string equality treats Nothing like "", so a null CHABASNM is skipped as
            ' well. And evaluates both sides, which does no harm with plain string comparisons.
            If Not lRsz_X_COBPRO.CHABASNM = "" And Not lRsz_X_COBPRO.CHABASNM = lRsz_X_COBPRO.IOBJNM Then
                GetInfoObjects(lRsz_X_COBPRO.CHABASNM, iCobProIndex, itIObjCmp, ctCobPro, ctIObjCmp) 'recursive call
            End If

            ' The whole compounding table is scanned once for each visited object, so the cost
            ' grows with the number of visited objects times the number of compounding rows.
            For Each lRsz_X_IOBJ_CMP As com.sap.bi.et.Communication.RZX0.RSZ_X_IOBJ_CMP In itIObjCmp
                If lRsz_X_IOBJ_CMP.IOBJNM = iInfoObjectName Then
                    'Here we get all compounded info objects of this info object
                    ctIObjCmp.Add(lRsz_X_IOBJ_CMP)

                    ' Recursing on IOBJCMP pulls in the compounded object's own row, base and
                    ' compounding rows, so nested compounding is resolved to any depth.
                    GetInfoObjects(lRsz_X_IOBJ_CMP.IOBJCMP, iCobProIndex, itIObjCmp, ctCobPro, ctIObjCmp) 'recursive call
                End If
            Next

        End If

    End Sub
    ''' <summary>
    ''' Shows a message box only; eSubRc is not assigned.
    ''' </summary>
    Public Sub rszxQueryCheck( _
                ByVal iCompUID As String, _
                ByVal iExecutable As Boolean, _
                ByVal iTables As Hashtable, _
                ByRef eSubRc As Integer) Implements IRZX0.rszxQueryCheck

        'No BW call in function in File scenario
        MsgBox("No query check from file!")
    End Sub
    ''' <summary>
    ''' iChaBasNm and iInfoCube are ignored. Every call returns the full attributes file in a new
    ''' table with eSubrc 0.
    ''' </summary>
    Public Sub rszxAttributesGet( _
        ByVal iChaBasNm As String, _
        ByVal iInfoCube As String, _
        ByRef etAttributes As RZX0.RSZ_X_ATTRIBUTESTable, _
        ByRef eSubrc As Integer) Implements IRZX0.rszxAttributesGet

        'No BW call in function in File scenario
        etAttributes = New RZX0.RSZ_X_ATTRIBUTESTable
        BExTableServices.TableFromFile(FileIsXML, DefaultPath, "E_T_ATTRIBUTES", "RSZ_X_ATTRIBUTES", etAttributes, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_ATTRIBUTES))
        eSubrc = 0
    End Sub
    ''' <summary>
    ''' Nothing is removed from the files; the call just reports success.
    ''' </summary>
    Public Sub rszxComponentDelete( _
                ByVal iCompUid As String, _
                ByVal iEnqMode As String, _
                ByVal iDeleteVariables As Boolean, _
                ByRef eSubrc As Integer) Implements IRZX0.rszxComponentDelete

        'No BW call in function in File scenario
        eSubrc = 0

    End Sub
    ''' <summary>
    ''' Always reports the component as not found with eSubrc 0 and echoes the given id and uid
    ''' back. eDefTp, eInfoCube and eTxtLg are left as passed, and the three flag inputs are not
    ''' read.
    ''' </summary>
    Public Sub rszxComponentExist( _
                  ByVal iCompId As String, _
                  ByVal iCompUid As String, _
                  ByVal iCheckName As Boolean, _
                  ByVal iReturnDeftp As Boolean, _
                  ByVal iReturnTxtLg As Boolean, _
                  ByRef eCompId As String, _
                  ByRef eCompUid As String, _
                  ByRef eComponentNotFound As Boolean, _
                  ByRef eDefTp As String, _
                  ByRef eInfoCube As String, _
                  ByRef eTxtLg As String, _
                  ByRef eSubrc As Integer) Implements IRZX0.rszxComponentExist

        'No BW call in function in File scenario
        eCompUid = iCompUid
        eCompId = iCompId
        eComponentNotFound = True
        eSubrc = 0
    End Sub
    ''' <summary>
    ''' Loads the fourteen query tables from files and then picks the uid of the component to use.
    ''' eSubrc is not assigned, and several inputs, including the optional version, are never read.
    ''' </summary>
    Public Sub rszxComponentGet( _
                  ByVal iCompId As String, _
                  ByVal iCompUid As String, _
                  ByVal iGenUniId As String, _
                  ByVal iWithTemplates As Boolean, _
                  ByVal iTemplateType As String, _
                  ByVal iByInfoCube As String, _
                  ByVal iVariableInfoObject As String, _
                  ByVal iVariableTypes As String, _
                  ByRef eCompUid As String, _
                  ByRef eBackupExists As Boolean, _
                  ByRef eTables As Hashtable, _
                  ByRef eSubrc As Integer, Optional ByVal iQDVersion As String = "") Implements IRZX0.rszxComponentGet

        Dim lRSZ_X_CALC As New RZX0.RSZ_X_CALCTable
        Dim lRSZ_X_CEL As New RZX0.RSZ_X_CELTable
        Dim lRSZ_X_COMPDIR As New RZX0.RSZ_X_COMPDIRTable
        Dim lRSZ_X_COMPIC As New RZX0.RSZ_X_COMPICTable
        Dim lRSZ_X_ELTATTR As New RZX0.RSZ_X_ELTATTRTable
        Dim lRSZ_X_ELTDIR As New RZX0.RSZ_X_ELTDIRTable
        Dim lRSZ_X_ELTPRIO As New RZX0.RSZ_X_ELTPRIOTable
        Dim lRSZ_X_ELTPROP As New RZX0.RSZ_X_ELTPROPTable
        Dim lRSZ_X_ELTXREF As New RZX0.RSZ_X_ELTXREFTable
        Dim lRSZ_X_RANGE As New RZX0.RSZ_X_RANGETable
        Dim lRSZ_X_SELECT As New RZX0.RSZ_X_SELECTTable
        Dim lRSZ_X_VAR As New RZX0.RSZ_X_VARTable
        Dim lRSZ_X_UID_SERVER As New RZX0.RSZ_X_UID_SERVERTable
        Dim lRSZ_X_HIER_INFO As New RZX0.RSZ_X_HIER_INFOTable
        Dim lRSZ_X_COMPDIR_Row As com.sap.bi.et.Communication.RZX0.RSZ_X_COMPDIR
        Dim lRSZ_X_ELTDIR_Row As com.sap.bi.et.Communication.RZX0.RSZ_X_ELTDIR
        ' Local copy of DefaultPath, so adding the template subfolder below does not change the
        ' field for later calls.
        Dim lPath As String = DefaultPath

        ' The Hashtable holds references to the still-empty tables, so the tables the caller
        ' receives through eTables are the same objects that TableFromFile fills afterwards.
        ' Hashtable.Add throws on a repeated key, so each QueryTableName value may appear only
        ' once.
        eTables = New Hashtable
        eTables.Add(IRZX0.QueryTableName.RszCalc, lRSZ_X_CALC)
        eTables.Add(IRZX0.QueryTableName.RszCell, lRSZ_X_CEL)
        eTables.Add(IRZX0.QueryTableName.RszCompDir, lRSZ_X_COMPDIR)
        eTables.Add(IRZX0.QueryTableName.RszCompIc, lRSZ_X_COMPIC)
        eTables.Add(IRZX0.QueryTableName.RszEltAttr, lRSZ_X_ELTATTR)
        eTables.Add(IRZX0.QueryTableName.RszEltDir, lRSZ_X_ELTDIR)
        eTables.Add(IRZX0.QueryTableName.RszEltPrio, lRSZ_X_ELTPRIO)
        eTables.Add(IRZX0.QueryTableName.RszEltProp, lRSZ_X_ELTPROP)
        eTables.Add(IRZX0.QueryTableName.RszEltXRef, lRSZ_X_ELTXREF)
        eTables.Add(IRZX0.QueryTableName.RszRange, lRSZ_X_RANGE)
        eTables.Add(IRZX0.QueryTableName.RszSelect, lRSZ_X_SELECT)
        eTables.Add(IRZX0.QueryTableName.RszVar, lRSZ_X_VAR)
        eTables.Add(IRZX0.QueryTableName.RszUidServer, lRSZ_X_UID_SERVER)
        eTables.Add(IRZX0.QueryTableName.RszHierInfo, lRSZ_X_HIER_INFO)

        ' Templates other than "REP" are read from a subfolder named after the type. Example:
        ' DefaultPath "Data" and iTemplateType "STR" read from "Data\STR", while "REP" reads from
        ' "Data" itself. An empty iTemplateType also differs from "REP", but Path.Combine with an
        ' empty second part returns the first path unchanged.
        If Not iTemplateType = "REP" Then
            lPath = System.IO.Path.Combine(lPath, iTemplateType)
        End If

        'Read from file
        BExTableServices.TableFromFile(Me.FileIsXML, lPath, "C_T_CALC", "RSZ_X_CALC", lRSZ_X_CALC, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_CALC))
        BExTableServices.TableFromFile(Me.FileIsXML, lPath, "C_T_CELL", "RSZ_X_CEL", lRSZ_X_CEL, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_CEL))
        BExTableServices.TableFromFile(Me.FileIsXML, lPath, "C_T_COMPDIR", "RSZ_X_COMPDIR", lRSZ_X_COMPDIR, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_COMPDIR))
        BExTableServices.TableFromFile(Me.FileIsXML, lPath, "C_T_COMPIC", "RSZ_X_COMPIC", lRSZ_X_COMPIC, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_COMPIC))
        BExTableServices.TableFromFile(Me.FileIsXML, lPath, "C_T_ELTATTR", "RSZ_X_ELTATTR", lRSZ_X_ELTATTR, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_ELTATTR))
        BExTableServices.TableFromFile(Me.FileIsXML, lPath, "C_T_ELTDIR", "RSZ_X_ELTDIR", lRSZ_X_ELTDIR, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_ELTDIR))
        BExTableServices.TableFromFile(Me.FileIsXML, lPath, "C_T_ELTPRIO", "RSZ_X_ELTPRIO", lRSZ_X_ELTPRIO, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_ELTPRIO))
        BExTableServices.TableFromFile(Me.FileIsXML, lPath, "C_T_ELTPROP", "RSZ_X_ELTPROP", lRSZ_X_ELTPROP, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_ELTPROP))
        BExTableServices.TableFromFile(Me.FileIsXML, lPath, "C_T_ELTXREF", "RSZ_X_ELTXREF", lRSZ_X_ELTXREF, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_ELTXREF))
        BExTableServices.TableFromFile(Me.FileIsXML, lPath, "C_T_RANGE", "RSZ_X_RANGE", lRSZ_X_RANGE, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_RANGE))
        BExTableServices.TableFromFile(Me.FileIsXML, lPath, "C_T_SELECT", "RSZ_X_SELECT", lRSZ_X_SELECT, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_SELECT))
        BExTableServices.TableFromFile(Me.FileIsXML, lPath, "C_T_VAR", "RSZ_X_VAR", lRSZ_X_VAR, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_VAR))
        BExTableServices.TableFromFile(Me.FileIsXML, lPath, "C_T_UID_SERVER", "RSZ_X_UID_SERVER", lRSZ_X_UID_SERVER, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_UID_SERVER))
        BExTableServices.TableFromFile(Me.FileIsXML, lPath, "E_T_HIER_INFO", "RSZ_X_HIER_INFO", lRSZ_X_HIER_INFO, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_HIER_INFO))

        ' The directory scan runs only when an id or a uid is supplied, and the first COMPDIR row
        ' that matches either one wins.
        If Not iCompId = "" OrElse Not iCompUid = "" Then
            'If a uid is given, the component is looked up by uid only
            If Not iCompUid = "" Then
                ' iCompId is ByVal, so overwriting it changes only this method's copy and leaves
                ' the caller's argument untouched.
                iCompId = "#*!'+ ,"
            End If
            For Each lRSZ_X_COMPDIR_Row In lRSZ_X_COMPDIR
                If lRSZ_X_COMPDIR_Row.COMPID = iCompId OrElse lRSZ_X_COMPDIR_Row.COMPUID = iCompUid Then
                    ' eCompUid is assigned only on a match. Otherwise it keeps whatever value the
                    ' caller passed in, and the next test sees that value.
                    eCompUid = lRSZ_X_COMPDIR_Row.COMPUID
                    Exit For
                End If
            Next
        End If
        ' Fallback when no uid is known yet: the first element-directory row flagged reusable with
        ' the requested template type. Example: with no id or uid and iTemplateType "REP", it
        ' selects the ELTUID of the first reusable "REP" row. If no row fits, eCompUid stays
        ' empty.
        If eCompUid = "" Then
            For Each lRSZ_X_ELTDIR_Row In lRSZ_X_ELTDIR
                If lRSZ_X_ELTDIR_Row.REUSABLE = "X" And lRSZ_X_ELTDIR_Row.DEFTP = iTemplateType Then
                    eCompUid = lRSZ_X_ELTDIR_Row.ELTUID
                    Exit For
                End If
            Next
        End If
        ' Always False, whatever was loaded.
        eBackupExists = False 'reset no template
    End Sub
    Public Sub rszxComponentNameCheck( _
        ByVal iCompId As String, _
        ByRef eSubrc As Integer) Implements IRZX0.rszxComponentNameCheck

        'Not used anymore - can be deleted. But for breakpoint.
        System.Diagnostics.Debugger.Break()
    End Sub
    ''' <summary>
    ''' Signals a breakpoint to an attached debugger, and eURL keeps the caller's value.
    ''' </summary>
    Public Sub rszxDocuUrlGet(ByVal iTLogo As String, ByVal iObjnm As String, ByRef eURL As String) Implements IRZX0.rszxDocuUrlGet

        'No BW call in File scenario
        System.Diagnostics.Debugger.Break()
    End Sub
    ''' <summary>
    ''' Reports success without storing iTables anywhere and without assigning eGenUniId or
    ''' eForceMessageRead.
    ''' </summary>
    Public Sub rszxComponentSetNew( _
                ByVal iCompUid As String, _
                ByVal iCopyMode As String, _
                ByVal iLanguage As String, _
                ByVal iRole As String, _
                ByVal iNode As String, _
                ByVal iTables As Hashtable, _
                ByRef eForceMessageRead As Boolean, _
                ByRef eGenUniId As String, _
                ByRef eSubrc As Integer) Implements IRZX0.rszxComponentSetNew

        eSubrc = 0

    End Sub
    ''' <summary>
    ''' This member and the others below that only call Debugger.Break assign no output, eSubrc
    ''' included, so callers get back exactly what they passed in.
    ''' </summary>
    Public Sub rszxControlTextsGet( _
                ByVal iLangu As String, _
                ByVal iTextGroup As String, _
                ByVal itParams As RZX0.RSZ_X_CTG_IPARAMSTable, _
                ByRef eFrontendMajorVersion As String, _
                ByRef eFrontendMinorVersion As String, _
                ByRef eFrontendRevision As String, _
                ByRef eMaxFrontendMajorVersion As String, _
                ByRef eMaxFrontendMinorVersion As String, _
                ByRef eMaxFrontendRevision As String, _
                ByRef eServerVersion As String, _
                ByRef eShowFolders As String, _
                ByRef eShowHistory As String, _
                ByRef eUrlPrefix As String, _
                ByRef etParams As RZX0.RSZ_X_CTG_EPARAMSTable, _
                ByRef etControlText As RZX0.RSZ_X_CONTROL_TEXTTable, _
                ByRef etOperator As RZX0.RSZ_X_TREECONTENTTable, _
                ByRef etTreeStructure As RZX0.RSZ_X_TREESTRUCTURETable, _
                ByRef eSubrc As Integer) Implements IRZX0.rszxControlTextsGet

        'No BW call in function in File scenario
        System.Diagnostics.Debugger.Break()

    End Sub
    Public Sub rszxGeoCoordsGet( _
        ByVal itParams As RZX0.RSZX_IPAR_GEO_COORD_GETTable, _
        ByRef etParams As RZX0.RSZX_EPAR_GEO_COORD_GETTable, _
        ByRef etGeoCoord As RZX0.RSZX_GEO_COORDTable, _
        ByRef eSubrc As Integer) Implements IRZX0.rszxGeoCoordsGet

        'No BW call in function in File scenario
        System.Diagnostics.Debugger.Break()
    End Sub
    ''' <summary>
    ''' No hierarchy levels are read from file; etHValues stays as passed.
    ''' </summary>
    Public Sub rszxHierlevelGet(ByVal itParams As RZX0.RSZX_IPAR_HLVL_GETTable, _
            ByRef etParams As RZX0.RSZX_EPAR_HLVL_GETTable, _
            ByRef etHValues As RZX0.RSZX_HVALUESTable, _
            ByRef eSubrc As Integer) Implements IRZX0.rszxHierlevelGet

        'No BW call in function in File scenario
        System.Diagnostics.Debugger.Break()

    End Sub

    Public Sub rszxHiernodePropGet(ByVal itParams As RZX0.RSZX_IPAR_HIER_PROP_GETTable, _
           ByRef etParams As RZX0.RSZX_EPAR_HIER_PROP_GETTable, _
           ByRef eSubrc As Integer) Implements IRZX0.rszxHiernodePropGet

        'No BW call in function in File scenario
        System.Diagnostics.Debugger.Break()

    End Sub
    Public Sub rszxInfo4SelectorGet(ByVal itParams As RZX0.RSZX_IPAR_I4SEL_GETTable, _
          ByRef etParams As RZX0.RSZX_EPAR_I4SEL_GETTable, _
          ByRef etAttributes As RZX0.RSZX_ATTRIBUTETable, _
          ByRef etHierarchies As RZX0.RSZX_HIERARCHYTable, _
          ByRef eSubrc As Integer) Implements IRZX0.rszxInfo4SelectorGet

        'No BW call in function in File scenario
        System.Diagnostics.Debugger.Break()

    End Sub
    ''' <summary>
    ''' No cube list is read from file, so etInfoCubeF4 and etTreeStructure are returned as passed.
    ''' </summary>
    Public Sub rszxInfoCubesGet( _
       ByVal itParams As RZX0.RSZX_IPAR_IC_LIST_GETTable, _
       ByRef etParams As RZX0.RSZX_EPAR_IC_LIST_GETTable, _
       ByRef etInfoCubeF4 As RZX0.RSZ_X_TREECONTENTTable, _
       ByRef etTreeStructure As RZX0.RSZ_X_TREESTRUCTURETable, _
       ByRef eSubrc As Integer) Implements IRZX0.rszxInfoCubesGet

        'No BW call in function in File scenario
        System.Diagnostics.Debugger.Break()

    End Sub
    ''' <summary>
    ''' No member list is produced. etMemberList, eMoreMembersExist and ctDep keep the caller's
    ''' values, and iLimit is not read.
    ''' </summary>
    Public Sub rszxMembersGet( _
          ByVal iMemberExt As String, _
          ByVal iIObjNm As String, _
          ByVal iIObjTp As String, _
          ByVal iInfoCube As String, _
          ByVal iDateTo As String, _
          ByVal iGiveAll As String, _
          ByVal iLimit As Integer, _
          ByRef eMoreMembersExist As Boolean, _
          ByRef etMemberList As RZX0.RSZ_X_MEMBER_LISTTable, _
          ByRef ctDep As RZX0.RSRDEPTable, _
          ByRef eSubrc As Integer) Implements IRZX0.rszxMembersGet

        'No BW call in function in File scenario

        System.Diagnostics.Debugger.Break()

    End Sub
    ''' <summary>
    ''' Behaves the same as rszxMembersGet and differs only in the type of the ctDep table.
    ''' </summary>
    Public Sub rszxMembersGet740( _
     ByVal iMemberExt As String, _
     ByVal iIObjNm As String, _
     ByVal iIObjTp As String, _
     ByVal iInfoCube As String, _
     ByVal iDateTo As String, _
     ByVal iGiveAll As String, _
     ByVal iLimit As Integer, _
     ByRef eMoreMembersExist As Boolean, _
     ByRef etMemberList As RZX0.RSZ_X_MEMBER_LISTTable, _
      ByRef ctDep As RZX0.RSR_X_DEPTable, _
     ByRef eSubrc As Integer) Implements IRZX0.rszxMembersGet740


        'No BW call in function in File scenario

        System.Diagnostics.Debugger.Break()

    End Sub
    Public Sub rszxMessageHelpGet( _
           ByVal iMsgClass As String, _
           ByVal iMsgNumber As String, _
           ByVal iMsgVar1 As String, _
           ByVal iMsgVar2 As String, _
           ByVal iMsgVar3 As String, _
           ByVal iMsgVar4 As String, _
           ByRef etHtml As RZX0.HTMLLINETable, _
           ByRef eSubrc As Integer) Implements IRZX0.rszxMessageHelpGet

        'No BW call in function in File scenario

        System.Diagnostics.Debugger.Break()

    End Sub
    Public Sub rszxMessagesGet( _
        ByVal iLastNCalls As String, _
        ByRef etMesg As RZX0.RRX_MESGTable, _
        ByRef eSubrc As Integer) Implements IRZX0.rszxMessagesGet

        ' No BW call in function in File scenario

        System.Diagnostics.Debugger.Break()

    End Sub
    ''' <summary>
    ''' Empty body with no debugger break: ctMembers and ctDep come back exactly as passed, and
    ''' eSubrc is not set.
    ''' </summary>
    Public Sub rszxMultiMemberTextGet( _
          ByVal itParams As RZX0.RSZX_IPAR_MMTEXT_GETTable, _
          ByRef etParams As RZX0.RSZX_EPAR_MMTEXT_GETTable, _
          ByRef ctMembers As RZX0.RSZX_MEMBERTable, _
          ByRef ctDep As RZX0.RSRDEPTable, _
          ByRef eSubrc As Integer) Implements IRZX0.rszxMultiMemberTextGet

        'No BW call in function in File scenario

    End Sub
    ''' <summary>
    ''' Same empty behaviour as the member above, with the RSR_X_DEP dependency table type.
    ''' </summary>
    Public Sub rszxMultiMemberTextGet740( _
             ByVal itParams As RZX0.RSZX_IPAR_MMTEXT_GETTable, _
             ByRef etParams As RZX0.RSZX_EPAR_MMTEXT_GETTable, _
             ByRef ctMembers As RZX0.RSZX_MEMBERTable, _
             ByRef ctDep As RZX0.RSR_X_DEPTable, _
             ByRef eSubrc As Integer) Implements IRZX0.rszxMultiMemberTextGet740

        'No BW call in function in File scenario

    End Sub
    ''' <summary>
    ''' Empty body: eMemberExt, eMemberInt, eTxtLg, eTxtSh and eSubrc all keep the caller's values.
    ''' </summary>
    Public Sub rszxMemberTextGet( _
         ByVal iObjNm As String, _
         ByVal iMemberExt As String, _
         ByVal iMemberInt As String, _
         ByRef eMemberExt As String, _
         ByRef eMemberInt As String, _
         ByVal iCheckExistance As String, _
         ByVal iLangu As String, _
         ByVal iSelTp As String, _
         ByRef eTxtLg As String, _
         ByRef eTxtSh As String, _
         ByVal itParams As RZX0.RSZX_IPAR_MEMBER_TEXT_GETTable, _
         ByRef etParams As RZX0.RSZX_EPAR_MEMBER_TEXT_GETTable, _
           ByRef ctDep As RZX0.RSRDEPTable, _
          ByRef eSubrc As Integer) Implements IRZX0.rszxMemberTextGet

        'No BW call in function in File scenario


    End Sub
    ''' <summary>
    ''' Same empty behaviour as rszxMemberTextGet, with the RSR_X_DEP dependency table type.
    ''' </summary>
    Public Sub rszxMemberTextGet740( _
              ByVal iObjNm As String, _
              ByVal iMemberExt As String, _
              ByVal iMemberInt As String, _
              ByRef eMemberExt As String, _
              ByRef eMemberInt As String, _
              ByVal iCheckExistance As String, _
              ByVal iLangu As String, _
              ByVal iSelTp As String, _
              ByRef eTxtLg As String, _
              ByRef eTxtSh As String, _
              ByVal itParams As RZX0.RSZX_IPAR_MEMBER_TEXT_GETTable, _
              ByRef etParams As RZX0.RSZX_EPAR_MEMBER_TEXT_GETTable, _
                ByRef ctDep As RZX0.RSR_X_DEPTable, _
               ByRef eSubrc As Integer) Implements IRZX0.rszxMemberTextGet740

        'No BW call in function in File scenario

    End Sub
    ''' <summary>
    ''' No uid is generated, and etParams stays as passed.
    ''' </summary>
    Public Sub rszxNewUidGet(ByVal itParams As RZX0.RSZX_IPAR_UID_GETTable, _
           ByRef etParams As RZX0.RSZX_EPAR_UID_GETTable, _
           ByRef eSubrc As Integer) Implements IRZX0.rszxNewUidGet

        'No BW call in function in File scenario

        System.Diagnostics.Debugger.Break()

    End Sub
    ''' <summary>
    ''' The four tree tables are only inputs here and are not inspected.
    ''' </summary>
    Public Sub rszxOpenDelete( _
            ByVal itParams As RZX0.RSZX_IPAR_OPEN_DELETETable, _
            ByVal itAlerts As RZX0.RSZ_X_TREECONTENTTable, _
          ByVal itNodesTree As RZX0.RSBB_NODES_TREETable, _
          ByVal itRRI As RZX0.RSZX_RRI_TREECONTENTTable, _
          ByVal itTreeContent As RZX0.RSZ_X_TREECONTENTTable, _
          ByRef etParams As RZX0.RSZX_EPAR_OPEN_DELETETable, _
          ByRef eSubrc As Integer) Implements IRZX0.rszxOpenDelete

        'No BW call in function in File scenario

        System.Diagnostics.Debugger.Break()


    End Sub
    Public Sub rszxOpenFind(ByVal itParams As RZX0.RSZX_IPAR_OPEN_FINDTable, _
            ByRef etParams As RZX0.RSZX_EPAR_OPEN_FINDTable, _
            ByRef etAlerts As RZX0.RSZ_X_TREECONTENTTable, _
            ByRef etRRI As RZX0.RSZX_RRI_TREECONTENTTable, _
            ByRef etNodesTree As RZX0.RSBB_NODES_TREETable, _
            ByRef etTreeContent As RZX0.RSZ_X_TREECONTENTTable, _
            ByRef etTreeStructure As RZX0.RSZ_X_TREESTRUCTURETable, _
            ByRef eSubrc As Integer) Implements IRZX0.rszxOpenFind

        'No BW call in function in File scenario
        System.Diagnostics.Debugger.Break()

    End Sub
    Public Sub rszxOpenPropTxtGet(ByVal itParams As RZX0.RSZX_IPAR_OPEN_PROP_GETTable, _
                                   ByVal itAlerts As RZX0.RSZ_X_TREECONTENTTable, _
                                 ByVal itNodesTree As RZX0.RSBB_NODES_TREETable, _
                                 ByVal itRRI As RZX0.RSZX_RRI_TREECONTENTTable, _
                                 ByVal itTreeContent As RZX0.RSZ_X_TREECONTENTTable, _
                                 ByRef etParams As RZX0.RSZX_EPAR_OPEN_PROP_GETTable, _
                                 ByRef etPropTxt As RZX0.RSZX_PROP_TEXTSTable, _
                                 ByRef eSubrc As Integer) Implements IRZX0.rszxOpenPropTxtGet

        'No BW call in function in File scenario
        System.Diagnostics.Debugger.Break()


    End Sub
    ''' <summary>
    ''' The ct tables are ByRef in-out parameters, but they are returned unchanged.
    ''' </summary>
    Public Sub rszxOpenTreeGet( _
           ByVal itParams As RZX0.RSZX_IPAR_OPEN_TREE_GETTable, _
           ByRef etParams As RZX0.RSZX_EPAR_OPEN_TREE_GETTable, _
         ByRef ctAlerts As RZX0.RSZ_X_TREECONTENTTable, _
        ByRef ctNodesTree As RZX0.RSBB_NODES_TREETable, _
        ByRef ctRRI As RZX0.RSZX_RRI_TREECONTENTTable, _
        ByRef ctTreeContent As RZX0.RSZ_X_TREECONTENTTable, _
        ByRef etTreeStructure As RZX0.RSZ_X_TREESTRUCTURETable, _
        ByRef eSubrc As Integer) Implements IRZX0.rszxOpenTreeGet

        'No BW call in function in File scenario
        System.Diagnostics.Debugger.Break()


    End Sub
    Public Sub rszxShapefilesDownload( _
                ByVal itParams As RZX0.RSZX_IPAR_SHAPE_DOWNLOADTable, _
                ByRef etParams As RZX0.RSZX_EPAR_SHAPE_DOWNLOADTable, _
                ByRef etShapefileList As RZX0.RSZX_SHAPEFILE_LISTTable, _
                ByRef eSubrc As Integer) Implements IRZX0.rszxShapefilesDownload
        'No BW call in function in File scenario
        System.Diagnostics.Debugger.Break()
    End Sub
    ''' <summary>
    ''' All three input tables are ignored, and a fixed list of country rows is returned. The array
    ''' alternates key and text, so the loop steps by two and reads the text at i + 1. Its ten
    ''' entries give five rows, the first with key "DE" and text "Deutschland". The array must keep
    ''' an even length, or the last read at i + 1 would go past its end.
    ''' </summary>
    Public Sub rszxValuesGet( _
         ByVal itParams As RZX0.RSZX_IPAR_VAL_GETTable, _
         ByVal itAttriNm As RZX0.RSZX_ATTRINMTable, _
         ByVal itSelOpt As RZX0.RSZX_SELOPTTable, _
         ByRef etParams As RZX0.RSZX_EPAR_VAL_GETTable, _
         ByRef etAtrValues As RZX0.RSZX_VALUESTable, _
         ByRef etValues As RZX0.RSZX_CHAVLKEYTEXTTable, _
         ByRef eSubrc As Integer) Implements IRZX0.rszxValuesGet


        'No BW call in function in File scenario
        Dim lCountries() As String = New String() {"DE", "Deutschland", "EN", "England", "FR", "Frankreich", "CA", "Kanada", "USA", "Amerika"}
        ' etParams and etAtrValues become empty tables, only etValues receives rows, and eSubrc is
        ' not assigned.
        etParams = New RZX0.RSZX_EPAR_VAL_GETTable
        etAtrValues = New RZX0.RSZX_VALUESTable
        etValues = New RZX0.RSZX_CHAVLKEYTEXTTable

        For i As Integer = 0 To lCountries.Length - 1 Step 2
            Dim lRow As New RZX0.RSZX_CHAVLKEYTEXT
            ' The same key is written to all four value fields, internal and external alike.
            lRow.CHAVL = lCountries(i)
            lRow.CHAVL_EXT = lCountries(i)
            lRow.CHAVL_EXT_NC = lCountries(i)
            lRow.CHAVL_NC = lCountries(i)
            lRow.TEXT = lCountries(i + 1)
            etValues.Add(lRow)
        Next

    End Sub
    ''' <summary>
    ''' No variables are returned: all five variable tables and etParams keep the caller's values.
    ''' </summary>
    Public Sub rszxVariablesGet( _
    ByVal itParams As RZX0.RSZX_IPAR_VAR_GETTable, _
    ByRef etParams As RZX0.RSZX_EPAR_VAR_GETTable, _
    ByRef etDateVars As RZX0.RSZX_VARIABLESTable, _
    ByRef etHierVars As RZX0.RSZX_VARIABLESTable, _
    ByRef etHNodeVars As RZX0.RSZX_VARIABLESTable, _
    ByRef etValueVars As RZX0.RSZX_VARIABLESTable, _
    ByRef etVersVars As RZX0.RSZX_VARIABLESTable, _
    ByRef eSubrc As Integer) Implements IRZX0.rszxVariablesGet

        'No BW call in function in File scenario
        System.Diagnostics.Debugger.Break()

    End Sub
    ''' <summary>
    ''' Empty body: none of the eight result tables is assigned, nor are eCompUid or eSubRc.
    ''' </summary>
    Public Sub rszxQueryGet( _
       ByVal iCompId As String, _
       ByVal iCompUid As String, _
       ByVal iGenUniId As String, _
       ByRef eCompUid As String, _
       ByRef eSubRc As Integer, _
       ByRef etDim As RZX0.RRX_X_DIMTable, _
       ByRef etMem As RZX0.RRX_X_MEMTable, _
       ByRef etAtr As RZX0.RRX_ATRTable, _
       ByRef etCel As RZX0.RRX_CELTable, _
       ByRef etCon As RZX0.RRX_CONTable, _
       ByRef etFac As RZX0.RRX_X_FACTable, _
       ByRef etMap As RZX0.RSZX_MAPTable, _
       ByRef etProperties As RZX0.RRX_PROPERTIESTable, _
       Optional ByVal iCheckMode As Boolean = False) Implements IRZX0.rszxQueryGet

    End Sub
    ''' <summary>
    ''' Reads a different table and row type from SimulateQueryDesignerInit, E_T_OPERATOR_40 into
    ''' RSZ_X_OPERATOR rows. The result goes back to the caller and is not stored in the shared
    ''' OperatorTable.
    ''' </summary>
    Public Sub rszxQueryDesignerInit(ByRef etOperator As RZX0.RSZ_X_OPERATORTable, ByRef eSubrc As Integer) Implements IRZX0.rszxQueryDesignerInit
        etOperator = New RZX0.RSZ_X_OPERATORTable

        'No BW call in function in File scenario
        BExTableServices.TableFromFile(FileIsXML, DefaultPath, "E_T_OPERATOR_40", "RSZ_X_OPERATOR", etOperator, GetType(com.sap.bi.et.Communication.RZX0.RSZ_X_OPERATOR))

        eSubrc = 0
    End Sub

    Public Sub rszxComponentTimestampChk( _
           ByVal iCompId As String, _
           ByVal iCompUid As String, _
           ByVal iGenUniId As String, _
           ByVal iTimeStamp As String, _
           ByRef eTimeStamp As String, _
           ByRef eForceReload As Boolean, _
           ByRef eSubrc As Integer) Implements IRZX0.rszxComponentTimestampChk

        'No BW call in function in File scenario
        eSubrc = 0
        ' Always True, so every check reports that a reload is needed, and eTimeStamp is never
        ' assigned.
        eForceReload = True

    End Sub
    ''' <summary>
    ''' Only etCVers is assigned, as a new empty table. The six string outputs keep the caller's
    ''' values.
    ''' </summary>
    Public Sub rszx_scsiGetSystemInfo(ByRef eInstNO As String, _
           ByRef eDbSys As String, _
           ByRef eOpSys As String, _
           ByRef eSapRl As String, _
           ByRef eSysId As String, _
           ByRef eUName As String, _
           ByRef etCVers As RZX0.CVERSTable) Implements IRZX0.rszx_scsiGetSystemInfo

        'No BW call in function in File scenario
        etCVers = New RZX0.CVERSTable

    End Sub

#End Region

End Class
