' Implements the IRZX0 interface with no backend behind it. Most calls stop at Debugger.Break and
' return with every ByRef output exactly as the caller passed it in. rszxQueryGet returns straight
' away. rszxComponentTimestampChk and rszx_scsiGetSystemInfo give fixed answers. The class
' declares no fields and its connection property stores nothing, so its members share no state and
' may be called in any order.
Imports System

Imports System.Collections
Imports com.sap.bi.et.tools
Imports com.sap.bi.et.Communication.RZX0


''' <summary>
''' Every public member implements the IRZX0 member of the same name, so callers holding an IRZX0
''' reference reach these bodies. The two rszxSingleInfoObjectGet overloads each map to their own
''' IRZX0 signature.
''' </summary>
Public Class RZX0gui
    Implements IRZX0


    ''' <summary>
    ''' The property is Private, but it can still be read and written through IRZX0.SAPConnection.
    ''' The empty Get returns Nothing, the default for a reference type. The empty Set drops the
    ''' value it is given, so a connection assigned here cannot be read back.
    ''' </summary>
    Private Property sapConnection_Comm() As BExSAPConnection Implements IRZX0.SAPConnection
        Get
        End Get
        Set(ByVal Value As BExSAPConnection)
        End Set
    End Property


    ''' <summary>
    ''' Builds a parameter table and then lets it go out of scope. No other member sees it, so
    ''' calling this first changes nothing for rszxControlTextsGet or any later call.
    ''' </summary>
    Public Sub InitPrepare() Implements IRZX0.InitPrepare

        Dim lParams As RSZ_X_CTG_IPARAMSTable

        lParams = New RSZ_X_CTG_IPARAMSTable
        lParams.Clear()

    End Sub

    ''' <summary>
    ''' None of the outputs is assigned here. eTextLong, the three Boolean flags, the capability
    ''' structure, the four tables and eSubrc all keep the values the caller held before the call.
    ''' </summary>
    Public Sub rszxInfoObjectsGet(ByVal iInfoCubeName As String, _
              ByRef eTextLong As String, _
              ByRef eCalculatedExist As Boolean, _
              ByRef eRestrictedExist As Boolean, _
              ByRef eTemplatesExist As Boolean, _
              ByRef esInfoProvCapabilities As RSZ_X_INFOPROV_CAPABILITIES, _
              ByRef etCobPro As RSZ_X_COBPROTable, _
              ByRef etIObjCmp As RSZ_X_IOBJ_CMPTable, _
              ByRef etDimeT As RSZ_X_DIMETTable, _
              ByRef etIObjHier As RSZ_X_IOBJ_HIETable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxInfoObjectsGet

        ' Pauses here when a debugger is attached. Once execution resumes, the method ends without
        ' filling any result.
        System.Diagnostics.Debugger.Break()

    End Sub

 
    ''' <summary>
    ''' The result of the check is meant to come back in eSubRc, but this body never writes it. A
    ''' caller that sets eSubRc to 4 before the call still reads 4 afterwards.
    ''' </summary>
    Public Sub rszxComponentAuthtyCheck(ByVal iActivity As String, _
              ByVal iCompId As String, _
              ByVal iCompType As String, _
              ByVal iCompUid As String, _
              ByVal iGenUniId As String, _
              ByVal iInfoCubeName As String, _
              ByRef eSubRc As Integer) Implements IRZX0.rszxComponentAuthtyCheck


        System.Diagnostics.Debugger.Break()

    End Sub


    ''' <summary>
    ''' Dequeue and enqueue share the same key parameters (iCompId, iCompUid, iGenUniId and iMode),
    ''' yet neither body touches them. Nothing is actually locked or released between the two calls.
    ''' </summary>
    Public Sub rszxComponentDequeue( _
              ByVal iCompId As String, _
              ByVal iCompUid As String, _
              ByVal iGenUniId As String, _
              ByVal iMode As String, _
              ByRef eSubRc As Integer) Implements IRZX0.rszxComponentDequeue


        System.Diagnostics.Debugger.Break()


    End Sub


    ''' <summary>
    ''' eCanceled, etEltTask and eSubrc keep the caller's values. A caller that passes eCanceled as
    ''' False therefore reads False after the break.
    ''' </summary>
    Public Sub rszxComponentEnqueue( _
             ByVal iCompId As String, _
             ByVal iCompUid As String, _
             ByVal iGenUniId As String, _
             ByVal iMode As String, _
             ByRef eCanceled As Boolean, _
             ByRef etEltTask As RSZ_X_ELTTASKTable, _
             ByRef eSubrc As Integer) Implements IRZX0.rszxComponentEnqueue


        System.Diagnostics.Debugger.Break()

    End Sub


    ''' <summary>
    ''' itParams is ByRef even though it is an input table. Since the body does not reassign it, the
    ''' caller's reference comes back unchanged, along with etParams and eSubRc.
    ''' </summary>
    Public Sub rszxBDNLaunch(ByRef itParams As RSZX_IPAR_BDN_LAUNCHTable, _
                         ByRef etParams As RSZX_EPAR_BDN_LAUNCHTable, _
                         ByRef eSubRc As Integer) Implements IRZX0.rszxBDNLaunch


        System.Diagnostics.Debugger.Break()


    End Sub


    ''' <summary>
    ''' iIsQuery and iEltUid are ignored. etWhereUsedInfo is not created here, so it stays Nothing
    ''' if the caller passed Nothing.
    ''' </summary>
    Public Sub rszxWhereUsedListGet(ByVal iEltUid As String, ByVal iIsQuery As Boolean, ByRef etWhereUsedInfo As RSZ_X_WHERE_USED_INFOTable, ByRef eSubRc As Integer) _
        Implements IRZX0.rszxWhereUsedListGet


        System.Diagnostics.Debugger.Break()

    End Sub


    ''' <summary>
    ''' This overload takes a table of names, while the one below takes a single name and also
    ''' returns eTextLong. Both halt at the break and leave their output tables as they were passed.
    ''' </summary>
    Public Sub rszxSingleInfoObjectGet(ByVal itInfoObjectNames As RSZX_INFO_OBJECTTable, _
                                       ByRef etCobPro As RSZ_X_COBPROTable, _
                                       ByRef etIObjCmp As RSZ_X_IOBJ_CMPTable, _
                                       ByRef eSubRc As Integer) _
        Implements IRZX0.rszxSingleInfoObjectGet

        System.Diagnostics.Debugger.Break()

    End Sub


    ''' <summary>
    ''' Single-name overload. eTextLong, etCobPro, etIObjCmp and eSubrc are all left unassigned.
    ''' </summary>
    Public Sub rszxSingleInfoObjectGet(ByVal iInfoObjectName As String, _
                                       ByRef eTextLong As String, _
                                       ByRef etCobPro As RSZ_X_COBPROTable, _
                                       ByRef etIObjCmp As RSZ_X_IOBJ_CMPTable, _
                                       ByRef eSubrc As Integer) Implements IRZX0.rszxSingleInfoObjectGet

        System.Diagnostics.Debugger.Break()


    End Sub


    ''' <summary>
    ''' iTables is a Hashtable passed ByVal. The callee would get the caller's reference and could
    ''' change its contents, but this body reads and writes none of it.
    ''' </summary>
    Public Sub rszxQueryCheck(ByVal iCompUID As String, _
                              ByVal iExecutable As Boolean, _
                              ByVal iTables As Hashtable, _
                              ByRef eSubRc As Integer) Implements IRZX0.rszxQueryCheck

        System.Diagnostics.Debugger.Break()

    End Sub

    ''' <summary>
    ''' Halts for a debugger. etAttributes and eSubrc return as the caller supplied them.
    ''' </summary>
    Public Sub rszxAttributesGet(ByVal iChaBasNm As String, ByVal iInfoCube As String, ByRef etAttributes As RSZ_X_ATTRIBUTESTable, ByRef eSubrc As Integer) Implements IRZX0.rszxAttributesGet
        System.Diagnostics.Debugger.Break()
    End Sub


    ''' <summary>
    ''' Neither iEnqMode nor iDeleteVariables has any effect. No component is removed, and eSubrc is
    ''' not set to report success or failure.
    ''' </summary>
    Public Sub rszxComponentDelete(ByVal iCompUid As String, _
               ByVal iEnqMode As String, _
               ByVal iDeleteVariables As Boolean, _
               ByRef eSubrc As Integer) Implements IRZX0.rszxComponentDelete

        System.Diagnostics.Debugger.Break()


    End Sub

    ''' <summary>
    ''' Of the many outputs, none is written. eComponentNotFound stays at whatever the caller put
    ''' in, so a caller starting from False reads False and cannot tell from this call whether the
    ''' component exists.
    ''' </summary>
    Public Sub rszxComponentExist(ByVal iCompId As String, _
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

        System.Diagnostics.Debugger.Break()


    End Sub

    ''' <summary>
    ''' iQDVersion is Optional, so existing callers may omit it. eTables is a ByRef Hashtable that
    ''' is not replaced here, and callers passing Nothing get Nothing back.
    ''' </summary>
    Public Sub rszxComponentGet(ByVal iCompId As String, _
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
                                ByRef eSubRc As Integer, _
                                Optional ByVal iQDVersion As String = "") Implements IRZX0.rszxComponentGet

        System.Diagnostics.Debugger.Break()

    End Sub

    ''' <summary>
    ''' Halts for a debugger. eSubRc is not assigned, so the name check yields whatever return code
    ''' the caller preset.
    ''' </summary>
    Public Sub rszxComponentNameCheck(ByVal iCompId As String, ByRef eSubRc As Integer) Implements IRZX0.rszxComponentNameCheck
        System.Diagnostics.Debugger.Break()
    End Sub

    ''' <summary>
    ''' eURL is not assigned and keeps its incoming value.
    ''' </summary>
    Public Sub rszxDocuUrlGet(ByVal iTLogo As String, ByVal iObjnm As String, ByRef eURL As String) Implements IRZX0.rszxDocuUrlGet
        System.Diagnostics.Debugger.Break()
    End Sub

    ''' <summary>
    ''' eGenUniId and eForceMessageRead are not produced. A caller that later feeds eGenUniId into
    ''' rszxComponentGet passes along the value it had before this call.
    ''' </summary>
    Public Sub rszxComponentSetNew(ByVal iCompUid As String, _
                                   ByVal iCopyMode As String, _
                                   ByVal iLanguage As String, _
                                   ByVal iRole As String, _
                                   ByVal iNode As String, _
                                   ByVal iTables As Hashtable, _
                                   ByRef eForceMessageRead As Boolean, _
                                   ByRef eGenUniId As String, _
                                   ByRef eSubrc As Integer) Implements IRZX0.rszxComponentSetNew

        System.Diagnostics.Debugger.Break()

    End Sub


    ''' <summary>
    ''' This is the member InitPrepare's table type belongs to. Here itParams is ByVal and never
    ''' read. The nine version and setting strings and the four output tables all keep their
    ''' incoming values.
    ''' </summary>
    Public Sub rszxControlTextsGet(ByVal iLangu As String, _
              ByVal iTextGroup As String, _
              ByVal itParams As RSZ_X_CTG_IPARAMSTable, _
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
              ByRef etParams As RSZ_X_CTG_EPARAMSTable, _
              ByRef etControlText As RSZ_X_CONTROL_TEXTTable, _
              ByRef etOperator As RSZ_X_TREECONTENTTable, _
              ByRef etTreeStructure As RSZ_X_TREESTRUCTURETable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxControlTextsGet

        System.Diagnostics.Debugger.Break()

    End Sub

    ''' <summary>
    ''' Halts for a debugger. etParams, etGeoCoord and eSubrc are left as passed.
    ''' </summary>
    Public Sub rszxGeoCoordsGet(ByVal itParams As RSZX_IPAR_GEO_COORD_GETTable, _
              ByRef etParams As RSZX_EPAR_GEO_COORD_GETTable, _
              ByRef etGeoCoord As RSZX_GEO_COORDTable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxGeoCoordsGet
        System.Diagnostics.Debugger.Break()
    End Sub

    ''' <summary>
    ''' The hierarchy-level lookup fills neither etParams nor etHValues.
    ''' </summary>
    Public Sub rszxHierlevelGet(ByVal itParams As RSZX_IPAR_HLVL_GETTable, _
              ByRef etParams As RSZX_EPAR_HLVL_GETTable, _
              ByRef etHValues As RSZX_HVALUESTable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxHierlevelGet

        System.Diagnostics.Debugger.Break()


    End Sub

    ''' <summary>
    ''' Only etParams and eSubrc are outputs here, and neither is written.
    ''' </summary>
    Public Sub rszxHiernodePropGet(ByVal itParams As RSZX_IPAR_HIER_PROP_GETTable, _
              ByRef etParams As RSZX_EPAR_HIER_PROP_GETTable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxHiernodePropGet

        System.Diagnostics.Debugger.Break()


    End Sub


    ''' <summary>
    ''' etAttributes and etHierarchies are not created. Callers must not assume they are non-Nothing
    ''' after the call.
    ''' </summary>
    Public Sub rszxInfo4SelectorGet(ByVal itParams As RSZX_IPAR_I4SEL_GETTable, _
              ByRef etParams As RSZX_EPAR_I4SEL_GETTable, _
              ByRef etAttributes As RSZX_ATTRIBUTETable, _
              ByRef etHierarchies As RSZX_HIERARCHYTable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxInfo4SelectorGet

        System.Diagnostics.Debugger.Break()


    End Sub

    ''' <summary>
    ''' Halts for a debugger. etInfoCubeF4 and etTreeStructure return unchanged.
    ''' </summary>
    Public Sub rszxInfoCubesGet(ByVal itParams As RSZX_IPAR_IC_LIST_GETTable, _
              ByRef etParams As RSZX_EPAR_IC_LIST_GETTable, _
              ByRef etInfoCubeF4 As RSZ_X_TREECONTENTTable, _
              ByRef etTreeStructure As RSZ_X_TREESTRUCTURETable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxInfoCubesGet

        System.Diagnostics.Debugger.Break()

    End Sub

    ''' <summary>
    ''' This variant takes ctDep as RSRDEPTable. rszxMembersGet740 below has the same parameters
    ''' except that ctDep is RSR_X_DEPTable. Both halt and leave eMoreMembersExist and etMemberList
    ''' untouched.
    ''' </summary>
    Public Sub rszxMembersGet(ByVal iMemberExt As String, _
              ByVal iIObjNm As String, _
              ByVal iIObjTp As String, _
              ByVal iInfoCube As String, _
              ByVal iDateTo As String, _
              ByVal iGiveAll As String, _
              ByVal iLimit As Integer, _
              ByRef eMoreMembersExist As Boolean, _
              ByRef etMemberList As RSZ_X_MEMBER_LISTTable, _
              ByRef ctDep As RSRDEPTable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxMembersGet

        System.Diagnostics.Debugger.Break()


    End Sub
    ''' <summary>
    ''' Twin of rszxMembersGet, differing only in the type of ctDep. iLimit and iGiveAll are ignored
    ''' in both.
    ''' </summary>
    Public Sub rszxMembersGet740(ByVal iMemberExt As String, _
          ByVal iIObjNm As String, _
          ByVal iIObjTp As String, _
          ByVal iInfoCube As String, _
          ByVal iDateTo As String, _
          ByVal iGiveAll As String, _
          ByVal iLimit As Integer, _
          ByRef eMoreMembersExist As Boolean, _
          ByRef etMemberList As RSZ_X_MEMBER_LISTTable, _
          ByRef ctDep As RSR_X_DEPTable, _
          ByRef eSubrc As Integer) Implements IRZX0.rszxMembersGet740

        System.Diagnostics.Debugger.Break()

    End Sub

    ''' <summary>
    ''' Halts for a debugger. etHtml is not filled for any message class, number or variable values.
    ''' </summary>
    Public Sub rszxMessageHelpGet(ByVal iMsgClass As String, _
              ByVal iMsgNumber As String, _
              ByVal iMsgVar1 As String, _
              ByVal iMsgVar2 As String, _
              ByVal iMsgVar3 As String, _
              ByVal iMsgVar4 As String, _
              ByRef etHtml As HTMLLINETable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxMessageHelpGet

        System.Diagnostics.Debugger.Break()

    End Sub

    ''' <summary>
    ''' iLastNCalls is ignored. etMesg and eSubrc are left as passed.
    ''' </summary>
    Public Sub rszxMessagesGet(ByVal iLastNCalls As String, _
              ByRef etMesg As RRX_MESGTable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxMessagesGet

        System.Diagnostics.Debugger.Break()


    End Sub

    ''' <summary>
    ''' ctMembers is ByRef and an in/out table, yet it comes back as the caller sent it. ctDep here
    ''' is RSRDEPTable, while the 740 variant below uses RSR_X_DEPTable.
    ''' </summary>
    Public Sub rszxMultiMemberTextGet(ByVal itParams As RSZX_IPAR_MMTEXT_GETTable, _
              ByRef etParams As RSZX_EPAR_MMTEXT_GETTable, _
              ByRef ctMembers As RSZX_MEMBERTable, _
              ByRef ctDep As RSRDEPTable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxMultiMemberTextGet

        System.Diagnostics.Debugger.Break()

    End Sub


    ''' <summary>
    ''' Same shape as rszxMultiMemberTextGet, apart from the ctDep type.
    ''' </summary>
    Public Sub rszxMultiMemberTextGet740(ByVal itParams As RSZX_IPAR_MMTEXT_GETTable, _
              ByRef etParams As RSZX_EPAR_MMTEXT_GETTable, _
              ByRef ctMembers As RSZX_MEMBERTable, _
              ByRef ctDep As RSR_X_DEPTable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxMultiMemberTextGet740

        System.Diagnostics.Debugger.Break()

    End Sub

    ''' <summary>
    ''' Inputs and outputs are interleaved in this signature. For example, iCheckExistance and
    ''' iLangu follow the ByRef eMemberExt and eMemberInt, so positional callers must keep this
    ''' order. No output is assigned.
    ''' </summary>
    Public Sub rszxMemberTextGet(ByVal iObjNm As String, _
              ByVal iMemberExt As String, _
              ByVal iMemberInt As String, _
              ByRef eMemberExt As String, _
              ByRef eMemberInt As String, _
              ByVal iCheckExistance As String, _
              ByVal iLangu As String, _
              ByVal iSelTp As String, _
              ByRef eTxtLg As String, _
              ByRef eTxtSh As String, _
              ByVal itParams As RSZX_IPAR_MEMBER_TEXT_GETTable, _
              ByRef etParams As RSZX_EPAR_MEMBER_TEXT_GETTable, _
              ByRef ctDep As RSRDEPTable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxMemberTextGet

        System.Diagnostics.Debugger.Break()

    End Sub

    ''' <summary>
    ''' Matches rszxMemberTextGet parameter for parameter, except that ctDep is RSR_X_DEPTable.
    ''' </summary>
    Public Sub rszxMemberTextGet740(ByVal iObjNm As String, _
          ByVal iMemberExt As String, _
          ByVal iMemberInt As String, _
          ByRef eMemberExt As String, _
          ByRef eMemberInt As String, _
          ByVal iCheckExistance As String, _
          ByVal iLangu As String, _
          ByVal iSelTp As String, _
          ByRef eTxtLg As String, _
          ByRef eTxtSh As String, _
          ByVal itParams As RSZX_IPAR_MEMBER_TEXT_GETTable, _
          ByRef etParams As RSZX_EPAR_MEMBER_TEXT_GETTable, _
          ByRef ctDep As RSR_X_DEPTable, _
          ByRef eSubrc As Integer) Implements IRZX0.rszxMemberTextGet740

        System.Diagnostics.Debugger.Break()

    End Sub

    ''' <summary>
    ''' No new UID is produced. etParams keeps the caller's value, so a caller relying on it gets
    ''' back its own input.
    ''' </summary>
    Public Sub rszxNewUidGet(ByVal itParams As RSZX_IPAR_UID_GETTable, _
              ByRef etParams As RSZX_EPAR_UID_GETTable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxNewUidGet

        System.Diagnostics.Debugger.Break()


    End Sub


    ''' <summary>
    ''' The four ByVal input tables are unused, and etParams and eSubrc are not written.
    ''' </summary>
    Public Sub rszxOpenDelete(ByVal itParams As RSZX_IPAR_OPEN_DELETETable, _
              ByVal itAlerts As RSZ_X_TREECONTENTTable, _
              ByVal itNodesTree As RSBB_NODES_TREETable, _
              ByVal itRRI As RSZX_RRI_TREECONTENTTable, _
              ByVal itTreeContent As RSZ_X_TREECONTENTTable, _
              ByRef etParams As RSZX_EPAR_OPEN_DELETETable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxOpenDelete

        System.Diagnostics.Debugger.Break()

    End Sub

    ''' <summary>
    ''' The find call leaves all six output tables and eSubrc as passed.
    ''' </summary>
    Public Sub rszxOpenFind(ByVal itParams As RSZX_IPAR_OPEN_FINDTable, _
              ByRef etParams As RSZX_EPAR_OPEN_FINDTable, _
              ByRef etAlerts As RSZ_X_TREECONTENTTable, _
              ByRef etRRI As RSZX_RRI_TREECONTENTTable, _
              ByRef etNodesTree As RSBB_NODES_TREETable, _
              ByRef etTreeContent As RSZ_X_TREECONTENTTable, _
              ByRef etTreeStructure As RSZ_X_TREESTRUCTURETable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxOpenFind

        System.Diagnostics.Debugger.Break()

    End Sub

    ''' <summary>
    ''' Halts for a debugger. etPropTxt is not filled for any of the four input trees.
    ''' </summary>
    Public Sub rszxOpenPropTxtGet(ByVal itParams As RSZX_IPAR_OPEN_PROP_GETTable, _
              ByVal itAlerts As RSZ_X_TREECONTENTTable, _
              ByVal itNodesTree As RSBB_NODES_TREETable, _
              ByVal itRRI As RSZX_RRI_TREECONTENTTable, _
              ByVal itTreeContent As RSZ_X_TREECONTENTTable, _
              ByRef etParams As RSZX_EPAR_OPEN_PROP_GETTable, _
              ByRef etPropTxt As RSZX_PROP_TEXTSTable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxOpenPropTxtGet

        System.Diagnostics.Debugger.Break()


    End Sub

    ''' <summary>
    ''' The ct tables are in/out by name, but none is changed. etTreeStructure also stays as
    ''' supplied.
    ''' </summary>
    Public Sub rszxOpenTreeGet(ByVal itParams As RSZX_IPAR_OPEN_TREE_GETTable, _
              ByRef etParams As RSZX_EPAR_OPEN_TREE_GETTable, _
              ByRef ctAlerts As RSZ_X_TREECONTENTTable, _
              ByRef ctNodesTree As RSBB_NODES_TREETable, _
              ByRef ctRRI As RSZX_RRI_TREECONTENTTable, _
              ByRef ctTreeContent As RSZ_X_TREECONTENTTable, _
              ByRef etTreeStructure As RSZ_X_TREESTRUCTURETable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxOpenTreeGet

        System.Diagnostics.Debugger.Break()


    End Sub


    ''' <summary>
    ''' itParams carries no ByVal or ByRef keyword, so Visual Basic passes it ByVal.
    ''' </summary>
    Public Sub rszxShapefilesDownload(itParams As RSZX_IPAR_SHAPE_DOWNLOADTable, _
                                      ByRef etParams As RSZX_EPAR_SHAPE_DOWNLOADTable, _
                                      ByRef etShapefileList As RSZX_SHAPEFILE_LISTTable, _
                                      ByRef eSubrc As Integer) Implements IRZX0.rszxShapefilesDownload
        System.Diagnostics.Debugger.Break()
    End Sub


    ''' <summary>
    ''' itAttriNm and itSelOpt are ignored. etAtrValues and etValues are not created.
    ''' </summary>
    Public Sub rszxValuesGet(ByVal itParams As RSZX_IPAR_VAL_GETTable, _
              ByVal itAttriNm As RSZX_ATTRINMTable, _
              ByVal itSelOpt As RSZX_SELOPTTable, _
              ByRef etParams As RSZX_EPAR_VAL_GETTable, _
              ByRef etAtrValues As RSZX_VALUESTable, _
              ByRef etValues As RSZX_CHAVLKEYTEXTTable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxValuesGet

        System.Diagnostics.Debugger.Break()

    End Sub

    ''' <summary>
    ''' The five variable tables share one type and are all left as passed.
    ''' </summary>
    Public Sub rszxVariablesGet(ByVal itParams As RSZX_IPAR_VAR_GETTable, _
              ByRef etParams As RSZX_EPAR_VAR_GETTable, _
              ByRef etDateVars As RSZX_VARIABLESTable, _
              ByRef etHierVars As RSZX_VARIABLESTable, _
              ByRef etHNodeVars As RSZX_VARIABLESTable, _
              ByRef etValueVars As RSZX_VARIABLESTable, _
              ByRef etVersVars As RSZX_VARIABLESTable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxVariablesGet

        System.Diagnostics.Debugger.Break()


    End Sub

    ''' <summary>
    ''' Unlike most members, this one has an empty body with no Debugger.Break. It returns at once
    ''' with eCompUid, eSubRc and all eight result tables unchanged, whatever iCheckMode is.
    ''' </summary>
    Public Sub rszxQueryGet(ByVal iCompId As String, _
                              ByVal iCompUid As String, _
                              ByVal iGenUniId As String, _
                              ByRef eCompUid As String, _
                              ByRef eSubRc As Integer, _
                              ByRef etDim As RRX_X_DIMTable, _
                              ByRef etMem As RRX_X_MEMTable, _
                              ByRef etAtr As RRX_ATRTable, _
                              ByRef etCel As RRX_CELTable, _
                              ByRef etCon As RRX_CONTable, _
                              ByRef etFac As RRX_X_FACTable, _
                              ByRef etMap As RSZX_MAPTable, _
                              ByRef etProperties As RRX_PROPERTIESTable, _
                              Optional ByVal iCheckMode As Boolean = False) Implements IRZX0.rszxQueryGet


    End Sub

    ''' <summary>
    ''' etOperator and eSubrc keep the caller's values.
    ''' </summary>
    Public Sub rszxQueryDesignerInit(ByRef etOperator As RSZ_X_OPERATORTable, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxQueryDesignerInit

        System.Diagnostics.Debugger.Break()


    End Sub

    ''' <summary>
    ''' Answers with fixed values regardless of the inputs, so every caller is told to reload.
    ''' eTimeStamp is never assigned: a caller passing eTimeStamp as "A" reads "A" afterwards.
    ''' </summary>
    Public Sub rszxComponentTimestampChk(ByVal iCompId As String, _
              ByVal iCompUid As String, _
              ByVal iGenUniId As String, _
              ByVal iTimeStamp As String, _
              ByRef eTimeStamp As String, _
              ByRef eForceReload As Boolean, _
              ByRef eSubrc As Integer) Implements IRZX0.rszxComponentTimestampChk

        ' A return code of zero tells the caller that the check itself ran without error.
        eSubrc = 0
        ' Set unconditionally, so the comparison of iTimeStamp against any stored stamp is never
        ' made.
        eForceReload = True

    End Sub

    ''' <summary>
    ''' Only etCVers is given a value. eInstNO, eDbSys, eOpSys, eSapRl, eSysId and eUName keep what
    ''' the caller passed.
    ''' </summary>
    Public Sub rszx_scsiGetSystemInfo(ByRef eInstNO As String, _
              ByRef eDbSys As String, _
              ByRef eOpSys As String, _
              ByRef eSapRl As String, _
              ByRef eSysId As String, _
              ByRef eUName As String, _
              ByRef etCVers As CVERSTable) Implements IRZX0.rszx_scsiGetSystemInfo

        ' Replaces the caller's reference with a fresh table, so etCVers is never Nothing after
        ' this call, even if the caller passed Nothing.
        etCVers = New CVERSTable
    End Sub

End Class
