' Declares the contract for a set of remote function calls. Each member takes inputs by value and
' hands results back through ByRef parameters, most of them typed tables from the imported RZX0
' namespace. Most calls end with an integer status output. Components are addressed by the same
' id, uid and generated unique id triple across the enqueue, dequeue, timestamp, get and query
' members, and whole component definitions travel as untyped Hashtables. A nested flags enum names
' query tables as single bits, so a set of them fits in one Integer.
#Region "Imports"
Imports System.Collections
Imports com.sap.bi.et.Communication.RZX0
#End Region

''' <summary>
''' Every member is a Sub, so every result, including the status, comes back through ByRef
''' parameters. An implementation that leaves one unassigned hands the caller back whatever value it
''' passed in.
''' </summary>
Public Interface IRZX0
 ' RFM that reads information about the info objects contained in an info cube
 Sub rszxInfoObjectsGet(ByVal iInfoCubeName As String, ByRef eTextLong As String, ByRef eCalculatedExist As Boolean, ByRef eRestrictedExist As Boolean, ByRef eTemplatesExist As Boolean, ByRef esInfoProvCapabilities As RSZ_X_INFOPROV_CAPABILITIES, ByRef etCobPro As RSZ_X_COBPROTable, ByRef etIObjCmp As RSZ_X_IOBJ_CMPTable, ByRef etDimeT As RSZ_X_DIMETTable, ByRef etIObjHier As RSZ_X_IOBJ_HIETable, ByRef eSubrc As Integer)
 ''' <summary>
 ''' Takes the same identifier triple and mode as rszxComponentEnqueue, but returns neither a
 ''' canceled flag nor a task table, only the status.
 ''' </summary>
 Sub rszxComponentDequeue(ByVal iCompId As String, ByVal iCompUid As String, ByVal iGenUniId As String, ByVal iMode As String, ByRef eSubrc As Integer)
 Sub rszxComponentEnqueue(ByVal iCompId As String, ByVal iCompUid As String, ByVal iGenUniId As String, ByVal iMode As String, ByRef eCanceled As Boolean, ByRef etEltTask As RSZ_X_ELTTASKTable, ByRef eSubrc As Integer)
 ''' <summary>
 ''' The caller's timestamp goes in by value, while the current timestamp and the reload flag come
 ''' back as two separate outputs.
 ''' </summary>
 Sub rszxComponentTimestampChk(ByVal iCompId As String, ByVal iCompUid As String, ByVal iGenUniId As String, ByVal iTimeStamp As String, ByRef eTimeStamp As String, ByRef eForceReload As Boolean, ByRef eSubrc As Integer)
 Sub rszxBDNLaunch(ByRef itParams As RSZX_IPAR_BDN_LAUNCHTable, ByRef etParams As RSZX_EPAR_BDN_LAUNCHTable, ByRef eSubRc As Integer)
 Sub rszxWhereUsedListGet(ByVal iEltUid As String, ByVal iIsQuery As Boolean, ByRef etWhereUsedInfo As RSZ_X_WHERE_USED_INFOTable, ByRef eSubRc As Integer)
 ''' <summary>
 ''' The first of two overloads: it looks up one info object by name and also returns its long text.
 ''' </summary>
 Sub rszxSingleInfoObjectGet(ByVal iInfoObjectName As String, ByRef eTextLong As String, ByRef etCobPro As RSZ_X_COBPROTable, ByRef etIObjCmp As RSZ_X_IOBJ_CMPTable, ByRef eSubRc As Integer)
 ''' <summary>
 ''' The second overload takes a table of names instead of one name and has no text output, so
 ''' callers wanting texts for several objects must use another member.
 ''' </summary>
 Sub rszxSingleInfoObjectGet(ByVal itInfoObjectNames As RSZX_INFO_OBJECTTable, ByRef etCobPro As RSZ_X_COBPROTable, ByRef etIObjCmp As RSZ_X_IOBJ_CMPTable, ByRef eSubRc As Integer)
 ''' <summary>
 ''' Like the other members with itParams and etParams pairs, options and results travel as
 ''' generated parameter tables rather than scalar arguments, and the row types are fixed by the
 ''' RZX0 namespace.
 ''' </summary>
 Sub rszxGeoCoordsGet(ByVal itParams As RSZX_IPAR_GEO_COORD_GETTable, ByRef etParams As RSZX_EPAR_GEO_COORD_GETTable, ByRef etGeoCoord As RSZX_GEO_COORDTable, ByRef eSubrc As Integer)
 Sub rszxInfo4SelectorGet(ByVal itParams As RSZX_IPAR_I4SEL_GETTable, ByRef etParams As RSZX_EPAR_I4SEL_GETTable, ByRef etAttributes As RSZX_ATTRIBUTETable, ByRef etHierarchies As RSZX_HIERARCHYTable, ByRef eSubrc As Integer)
 ''' <summary>
 ''' The Hashtable carries no compile-time key or value type, so what it must contain is set only by
 ''' the implementation.
 ''' </summary>
 Sub rszxQueryCheck(ByVal iCompUID As String, ByVal iExecutable As Boolean, ByVal iTables As Hashtable, ByRef eSubRc As Integer)
 ''' <summary>
 ''' iCheckMode is optional and last, defaulting to False, so callers that omit it pass every output
 ''' positionally before it.
 ''' </summary>
 Sub rszxQueryGet(ByVal iCompId As String, ByVal iCompUid As String, ByVal iGenUniId As String, ByRef eCompUid As String, ByRef eSubRc As Integer, ByRef etDim As RRX_X_DIMTable, ByRef etMem As RRX_X_MEMTable, ByRef etAtr As RRX_ATRTable, ByRef etCel As RRX_CELTable, ByRef etCon As RRX_CONTable, ByRef etFac As RRX_X_FACTable, ByRef etMap As RSZX_MAPTable, ByRef etProperties As RRX_PROPERTIESTable, Optional ByVal iCheckMode As Boolean = False)
 ''' <summary>
 ''' iQDVersion is optional, so callers may stop after eSubrc. The component tables come back in one
 ''' untyped Hashtable rather than as separate typed tables.
 ''' </summary>
 Sub rszxComponentGet(ByVal iCompId As String, ByVal iCompUid As String, ByVal iGenUniId As String, ByVal iWithTemplates As Boolean, ByVal iTemplateType As String, ByVal iByInfoCube As String, ByVal iVariableInfoObject As String, ByVal iVariableTypes As String, ByRef eCompUid As String, ByRef eBackupExists As Boolean, ByRef eTables As Hashtable, ByRef eSubrc As Integer, Optional ByVal iQDVersion As String = "")
 ''' <summary>
 ''' Accepts the component as a Hashtable of tables and returns the generated unique id through
 ''' eGenUniId.
 ''' </summary>
 Sub rszxComponentSetNew(ByVal iCompUid As String, ByVal iCopyMode As String, ByVal iLanguage As String, ByVal iRole As String, ByVal iNode As String, ByVal iTables As Hashtable, ByRef eForceMessageRead As Boolean, ByRef eGenUniId As String, ByRef eSubrc As Integer)
 Sub rszxDocuUrlGet(ByVal iTLogo As String, ByVal iObjnm As String, ByRef eURL As String)
 Sub rszxValuesGet(ByVal itParams As RSZX_IPAR_VAL_GETTable, ByVal itAttriNm As RSZX_ATTRINMTable, ByVal itSelOpt As RSZX_SELOPTTable, ByRef etParams As RSZX_EPAR_VAL_GETTable, ByRef etAtrValues As RSZX_VALUESTable, ByRef etValues As RSZX_CHAVLKEYTEXTTable, ByRef eSubrc As Integer)
 Sub rszxComponentNameCheck(ByVal iCompId As String, ByRef eSubrc As Integer)
 Sub rszxVariablesGet(ByVal itParams As RSZX_IPAR_VAR_GETTable, ByRef etParams As RSZX_EPAR_VAR_GETTable, ByRef etDateVars As RSZX_VARIABLESTable, ByRef etHierVars As RSZX_VARIABLESTable, ByRef etHNodeVars As RSZX_VARIABLESTable, ByRef etValueVars As RSZX_VARIABLESTable, ByRef etVersVars As RSZX_VARIABLESTable, ByRef eSubrc As Integer)
 Sub rszxOpenFind(ByVal itParams As RSZX_IPAR_OPEN_FINDTable, ByRef etParams As RSZX_EPAR_OPEN_FINDTable, ByRef etAlerts As RSZ_X_TREECONTENTTable, ByRef etRRI As RSZX_RRI_TREECONTENTTable, ByRef etNodesTree As RSBB_NODES_TREETable, ByRef etTreeContent As RSZ_X_TREECONTENTTable, ByRef etTreeStructure As RSZ_X_TREESTRUCTURETable, ByRef eSubrc As Integer)
 Sub rszxMessageHelpGet(ByVal iMsgClass As String, ByVal iMsgNumber As String, ByVal iMsgVar1 As String, ByVal iMsgVar2 As String, ByVal iMsgVar3 As String, ByVal iMsgVar4 As String, ByRef etHtml As HTMLLINETable, ByRef eSubrc As Integer)
 Sub rszxHiernodePropGet(ByVal itParams As RSZX_IPAR_HIER_PROP_GETTable, ByRef etParams As RSZX_EPAR_HIER_PROP_GETTable, ByRef eSubrc As Integer)
 Sub rszxAttributesGet(ByVal iChaBasNm As String, ByVal iInfoCube As String, ByRef etAttributes As RSZ_X_ATTRIBUTESTable, ByRef eSubrc As Integer)
 Sub rszxInfoCubesGet(ByVal itParams As RSZX_IPAR_IC_LIST_GETTable, ByRef etParams As RSZX_EPAR_IC_LIST_GETTable, ByRef etInfoCubeF4 As RSZ_X_TREECONTENTTable, ByRef etTreeStructure As RSZ_X_TREESTRUCTURETable, ByRef eSubrc As Integer)
 Sub rszxComponentDelete(ByVal iCompUid As String, ByVal iEnqMode As String, ByVal iDeleteVariables As Boolean, ByRef eSubrc As Integer)
 ''' <summary>
 ''' The ct prefix marks tables passed ByRef in both directions: the caller supplies rows that the
 ''' implementation may change.
 ''' </summary>
 Sub rszxMultiMemberTextGet(ByVal itParams As RSZX_IPAR_MMTEXT_GETTable, ByRef etParams As RSZX_EPAR_MMTEXT_GETTable, ByRef ctMembers As RSZX_MEMBERTable, ByRef ctDep As RSRDEPTable, ByRef eSubrc As Integer)
 ' Variante für Basis-Release Low 7.4.0
 Sub rszxMultiMemberTextGet740(ByVal itParams As RSZX_IPAR_MMTEXT_GETTable, ByRef etParams As RSZX_EPAR_MMTEXT_GETTable, ByRef ctMembers As RSZX_MEMBERTable, ByRef ctDep As RSR_X_DEPTable, ByRef eSubrc As Integer)
 ''' <summary>
 ''' Inputs and outputs are interleaved here (eMemberExt and eMemberInt sit before iCheckExistance),
 ''' so positional calls must follow the declared order exactly.
 ''' </summary>
 Sub rszxMemberTextGet(ByVal iObjNm As String, ByVal iMemberExt As String, ByVal iMemberInt As String, ByRef eMemberExt As String, ByRef eMemberInt As String, ByVal iCheckExistance As String, ByVal iLangu As String, ByVal iSelTp As String, ByRef eTxtLg As String, ByRef eTxtSh As String, ByVal itParams As RSZX_IPAR_MEMBER_TEXT_GETTable, ByRef etParams As RSZX_EPAR_MEMBER_TEXT_GETTable, ByRef ctDep As RSRDEPTable, ByRef eSubrc As Integer)
 ' Variante für Basis-Release Low 7.4.0
 Sub rszxMemberTextGet740(ByVal iObjNm As String, ByVal iMemberExt As String, ByVal iMemberInt As String, ByRef eMemberExt As String, ByRef eMemberInt As String, ByVal iCheckExistance As String, ByVal iLangu As String, ByVal iSelTp As String, ByRef eTxtLg As String, ByRef eTxtSh As String, ByVal itParams As RSZX_IPAR_MEMBER_TEXT_GETTable, ByRef etParams As RSZX_EPAR_MEMBER_TEXT_GETTable, ByRef ctDep As RSR_X_DEPTable, ByRef eSubrc As Integer)
 ''' <summary>
 ''' Takes the four tree tables by value, while rszxOpenTreeGet receives the same table types ByRef.
 ''' </summary>
 Sub rszxOpenDelete(ByVal itParams As RSZX_IPAR_OPEN_DELETETable, ByVal itAlerts As RSZ_X_TREECONTENTTable, ByVal itNodesTree As RSBB_NODES_TREETable, ByVal itRRI As RSZX_RRI_TREECONTENTTable, ByVal itTreeContent As RSZ_X_TREECONTENTTable, ByRef etParams As RSZX_EPAR_OPEN_DELETETable, ByRef eSubrc As Integer)
 Sub rszxOpenPropTxtGet(ByVal itParams As RSZX_IPAR_OPEN_PROP_GETTable, ByVal itAlerts As RSZ_X_TREECONTENTTable, ByVal itNodesTree As RSBB_NODES_TREETable, ByVal itRRI As RSZX_RRI_TREECONTENTTable, ByVal itTreeContent As RSZ_X_TREECONTENTTable, ByRef etParams As RSZX_EPAR_OPEN_PROP_GETTable, ByRef etPropTxt As RSZX_PROP_TEXTSTable, ByRef eSubrc As Integer)
 Sub rszxMessagesGet(ByVal iLastNCalls As String, ByRef etMesg As RRX_MESGTable, ByRef eSubrc As Integer)
 ''' <summary>
 ''' Returns many scalar version and display values alongside three tables. All of them are outputs,
 ''' and only the language, text group and itParams are inputs.
 ''' </summary>
 Sub rszxControlTextsGet(ByVal iLangu As String, ByVal iTextGroup As String, ByVal itParams As RSZ_X_CTG_IPARAMSTable, ByRef eFrontendMajorVersion As String, ByRef eFrontendMinorVersion As String, ByRef eFrontendRevision As String, ByRef eMaxFrontendMajorVersion As String, ByRef eMaxFrontendMinorVersion As String, ByRef eMaxFrontendRevision As String, ByRef eServerVersion As String, ByRef eShowFolders As String, ByRef eShowHistory As String, ByRef eUrlPrefix As String, ByRef etParams As RSZ_X_CTG_EPARAMSTable, ByRef etControlText As RSZ_X_CONTROL_TEXTTable, ByRef etOperator As RSZ_X_TREECONTENTTable, ByRef etTreeStructure As RSZ_X_TREESTRUCTURETable, ByRef eSubrc As Integer)

 ''' <summary>
 ''' eComponentNotFound is an output separate from eSubrc, and the three Boolean inputs all come
 ''' before the outputs.
 ''' </summary>
 Sub rszxComponentExist(ByVal iCompId As String, ByVal iCompUid As String, ByVal iCheckName As Boolean, ByVal iReturnDeftp As Boolean, ByVal iReturnTxtLg As Boolean, ByRef eCompId As String, ByRef eCompUid As String, ByRef eComponentNotFound As Boolean, ByRef eDefTp As String, ByRef eInfoCube As String, ByRef eTxtLg As String, ByRef eSubrc As Integer)
 Sub rszxComponentAuthtyCheck(ByVal iInfoCube As String, ByVal iCompId As String, ByVal iCompUid As String, ByVal iGenUniId As String, ByVal iCompType As String, ByVal iActvt As String, ByRef eSubrc As Integer)
 Sub rszxShapefilesDownload(ByVal itParams As RSZX_IPAR_SHAPE_DOWNLOADTable, ByRef etParams As RSZX_EPAR_SHAPE_DOWNLOADTable, ByRef etShapefileList As RSZX_SHAPEFILE_LISTTable, ByRef eSubrc As Integer)
 ''' <summary>
 ''' iLimit is an Integer paired with the eMoreMembersExist output, and ctDep is read and written by
 ''' the call.
 ''' </summary>
 Sub rszxMembersGet(ByVal iMemberExt As String, ByVal iIObjNm As String, ByVal iIObjTp As String, ByVal iInfoCube As String, ByVal iDateTo As String, ByVal iGiveAll As String, ByVal iLimit As Integer, ByRef eMoreMembersExist As Boolean, ByRef etMemberList As RSZ_X_MEMBER_LISTTable, ByRef ctDep As RSRDEPTable, ByRef eSubrc As Integer)
 ' Variante für Basis-Release Low 7.4.0
 Sub rszxMembersGet740(ByVal iMemberExt As String, ByVal iIObjNm As String, ByVal iIObjTp As String, ByVal iInfoCube As String, ByVal iDateTo As String, ByVal iGiveAll As String, ByVal iLimit As Integer, ByRef eMoreMembersExist As Boolean, ByRef etMemberList As RSZ_X_MEMBER_LISTTable, ByRef ctDep As RSR_X_DEPTable, ByRef eSubrc As Integer)
 Sub rszxHierlevelGet(ByVal itParams As RSZX_IPAR_HLVL_GETTable, ByRef etParams As RSZX_EPAR_HLVL_GETTable, ByRef etHValues As RSZX_HVALUESTable, ByRef eSubrc As Integer)
 ''' <summary>
 ''' Four of the tree tables are ct, so the caller's rows go in and come back possibly changed; only
 ''' etParams and etTreeStructure are pure outputs.
 ''' </summary>
 Sub rszxOpenTreeGet(ByVal itParams As RSZX_IPAR_OPEN_TREE_GETTable, ByRef etParams As RSZX_EPAR_OPEN_TREE_GETTable, ByRef ctAlerts As RSZ_X_TREECONTENTTable, ByRef ctNodesTree As RSBB_NODES_TREETable, ByRef ctRRI As RSZX_RRI_TREECONTENTTable, ByRef ctTreeContent As RSZ_X_TREECONTENTTable, ByRef etTreeStructure As RSZ_X_TREESTRUCTURETable, ByRef eSubrc As Integer)
 Sub rszxNewUidGet(ByVal itParams As RSZX_IPAR_UID_GETTable, ByRef etParams As RSZX_EPAR_UID_GETTable, ByRef eSubrc As Integer)
 Sub rszxQueryDesignerInit(ByRef etOperator As RSZ_X_OPERATORTable, ByRef eSubrc As Integer)
 ''' <summary>
 ''' One of the few members without a status output, like rszxDocuUrlGet; every result here is a
 ''' scalar string except the etCVers table.
 ''' </summary>
 Sub rszx_scsiGetSystemInfo(ByRef eInstNO As String, ByRef eDbSys As String, ByRef eOpSys As String, ByRef eSapRl As String, ByRef eSysId As String, ByRef eUName As String, ByRef etCVers As CVERSTable)
 Sub InitPrepare()
 ''' <summary>
 ''' Declared without ReadOnly or WriteOnly, so implementers must provide both Get and Set.
 ''' </summary>
 Property SAPConnection() As BExSAPConnection

 ''' <summary>
 ''' Nested in the interface, so callers refer to it as IRZX0.QueryTableName. The Flags attribute
 ''' marks members as combinable with Or and testable with And.
 ''' </summary>
 <Flags()> _
 Enum QueryTableName As Integer
  ''' <summary>
  ''' Each member occupies one bit. For example, RszEltDir Or RszEltTxt gives 1 + 2 = 3, and 3 And
  ''' RszEltTxt is nonzero.
  ''' </summary>
  RszEltDir = 1 << 0
  RszEltTxt = 1 << 1
  RszEltXRef = 1 << 2
  RszEltProp = 1 << 3
  RszEltPrio = 1 << 4
  ''' <summary>
  ''' A separate bit from RszEltPrio: 1 &lt;&lt; 4 is 16 and 1 &lt;&lt; 5 is 32, so the two can be
  ''' requested independently.
  ''' </summary>
  RszEltPrio_2 = 1 << 5
  RszEltAttr = 1 << 6
  RszCompDir = 1 << 7
  RszCompIc = 1 << 8
  RszSelect = 1 << 9
  RszRange = 1 << 10
  RszCalc = 1 << 11
  RszCell = 1 << 12
  RszVar = 1 << 13
  RszUidServer = 1 << 14
  ''' <summary>
  ''' The highest bit, 1 &lt;&lt; 15, is 32768. All sixteen members combined give 65535, well inside
  ''' the Integer range of the enum.
  ''' </summary>
  RszHierInfo = 1 << 15
 End Enum
End Interface
