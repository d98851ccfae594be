''' <summary>
''' Provides an IRZX0 implementation that works without any server connection. Most members run the
''' Visual Basic Stop statement, which breaks into an attached debugger, and they return without
''' assigning any ByRef output. A few members return fixed results instead: SAPConnection yields
''' Nothing, rszxQueryGet returns at once, rszxComponentTimestampChk reports success with a forced
''' reload, and rszx_scsiGetSystemInfo hands back an empty version table. The class has no fields,
''' so members share no state and need no particular call order.
''' </summary>
Public Class RZX0standalone
    Implements IRZX0
    ''' <summary>
    ''' Builds a local RSZ_X_IOBJ_CMPTable, clears it, and keeps no reference to it. Whatever the
    ''' constructor and Clear do happens once per call and leaves nothing on this instance, so
    ''' calling it repeatedly or never changes no later result here.
    ''' </summary>
    Sub InitPrepare() Implements IRZX0.InitPrepare
        ' The table is local, so it becomes unreachable as soon as the method returns.
        Dim tmp As New RZX0.RSZ_X_IOBJ_CMPTable
        tmp.Clear()
    End Sub
    ''' <summary>
    ''' The property is Private, so callers reach it only through an IRZX0 reference. The getter
    ''' always returns Nothing and the setter drops the value. Code that reads the connection back
    ''' after setting it must therefore handle Nothing.
    ''' </summary>
    Private Property SAPConnection As BExSAPConnection Implements IRZX0.SAPConnection
        Get
            Return Nothing
        End Get
        Set(value As BExSAPConnection)
        End Set
    End Property

    ''' <summary>
    ''' Each ByRef output, including eSubrc and the five tables, keeps the value the caller passed
    ''' in, because execution halts at Stop before anything is assigned.
    ''' </summary>
    Sub rszxInfoObjectsGet(iInfoCubeName As String, ByRef eTextLong As String, ByRef eCalculatedExist As Boolean, ByRef eRestrictedExist As Boolean, ByRef eTemplatesExist As Boolean, ByRef esInfoProvCapabilities As RZX0.RSZ_X_INFOPROV_CAPABILITIES, ByRef etCobPro As RZX0.RSZ_X_COBPROTable, ByRef etIObjCmp As RZX0.RSZ_X_IOBJ_CMPTable, ByRef etDimeT As RZX0.RSZ_X_DIMETTable, ByRef etIObjHier As RZX0.RSZ_X_IOBJ_HIETable, ByRef eSubrc As Integer) Implements IRZX0.rszxInfoObjectsGet
            ' Stop acts like a breakpoint when a debugger is attached. Execution pauses here, and
            ' if it resumes the method simply returns.
            Stop
        End Sub

    ''' <summary>
    ''' The check produces no result. eSubRc is left as the caller set it, so a caller that pre-sets
    ''' it to zero would read that as the outcome.
    ''' </summary>
    Sub rszxComponentAuthtyCheck(iActivity As String, iCompId As String, iCompType As String, iCompUid As String, iGenUniId As String, iInfoCubeName As String, ByRef eSubRc As Integer) Implements IRZX0.rszxComponentAuthtyCheck
        Stop
    End Sub
    Sub rszxComponentDequeue(iCompId As String, iCompUid As String, iGenUniId As String, iMode As String, ByRef eSubRc As Integer) Implements IRZX0.rszxComponentDequeue
        Stop
    End Sub
    ''' <summary>
    ''' eCanceled, etEltTask and eSubrc are not written before Stop. Their values after the call are
    ''' the caller's own.
    ''' </summary>
    Sub rszxComponentEnqueue(iCompId As String, iCompUid As String, iGenUniId As String, iMode As String, ByRef eCanceled As Boolean, ByRef etEltTask As RZX0.RSZ_X_ELTTASKTable, ByRef eSubrc As Integer) Implements IRZX0.rszxComponentEnqueue
        Stop
    End Sub
    Sub rszxBDNLaunch(ByRef itParams As RZX0.RSZX_IPAR_BDN_LAUNCHTable, ByRef etParams As RZX0.RSZX_EPAR_BDN_LAUNCHTable, ByRef eSubRc As Integer) Implements IRZX0.rszxBDNLaunch
        Stop
    End Sub
    Sub rszxWhereUsedListGet(iEltUid As String, iIsQuery As Boolean, ByRef etWhereUsedInfo As RZX0.RSZ_X_WHERE_USED_INFOTable, ByRef eSubRc As Integer) Implements IRZX0.rszxWhereUsedListGet
        Stop
    End Sub
    ''' <summary>
    ''' Overloads the next method on the parameter list. This one takes a table of InfoObject names,
    ''' and the other takes a single name and also returns eTextLong. Both implement
    ''' IRZX0.rszxSingleInfoObjectGet.
    ''' </summary>
    Sub rszxSingleInfoObjectGet(itInfoObjectNames As RZX0.RSZX_INFO_OBJECTTable, ByRef etCobPro As RZX0.RSZ_X_COBPROTable, ByRef etIObjCmp As RZX0.RSZ_X_IOBJ_CMPTable, ByRef eSubRc As Integer) Implements IRZX0.rszxSingleInfoObjectGet
        Stop
    End Sub
    ''' <summary>
    ''' Single-name overload. Like the table overload, it stops before filling etCobPro, etIObjCmp
    ''' or eTextLong.
    ''' </summary>
    Sub rszxSingleInfoObjectGet(iInfoObjectName As String, ByRef eTextLong As String, ByRef etCobPro As RZX0.RSZ_X_COBPROTable, ByRef etIObjCmp As RZX0.RSZ_X_IOBJ_CMPTable, ByRef eSubRc As Integer) Implements IRZX0.rszxSingleInfoObjectGet
        Stop
    End Sub
    ''' <summary>
    ''' The iTables Hashtable is not read, so its contents have no effect on what happens here.
    ''' </summary>
    Sub rszxQueryCheck(iCompUID As String, iExecutable As Boolean, iTables As Hashtable, ByRef eSubRc As Integer) Implements IRZX0.rszxQueryCheck
        Stop
    End Sub
    Sub rszxAttributesGet(iChaBasNm As String, iInfoCube As String, ByRef etAttributes As RZX0.RSZ_X_ATTRIBUTESTable, ByRef eSubrc As Integer) Implements IRZX0.rszxAttributesGet
        Stop
    End Sub
    Sub rszxComponentDelete(iCompUid As String, iEnqMode As String, iDeleteVariables As Boolean, ByRef eSubrc As Integer) Implements IRZX0.rszxComponentDelete
        Stop
    End Sub
    Sub rszxComponentExist(iCompId As String, iCompUid As String, iCheckName As Boolean, iReturnDeftp As Boolean, iReturnTxtLg As Boolean, ByRef eCompId As String, ByRef eCompUid As String, ByRef eComponentNotFound As Boolean, ByRef eDefTp As String, ByRef eInfoCube As String, ByRef eTxtLg As String, ByRef eSubrc As Integer) Implements IRZX0.rszxComponentExist
        Stop
    End Sub
    ''' <summary>
    ''' The optional iQDVersion lets callers omit the last argument. The body stops regardless of
    ''' that argument, and eTables is never assigned.
    ''' </summary>
    Sub rszxComponentGet(iCompId As String, iCompUid As String, iGenUniId As String, iWithTemplates As Boolean, iTemplateType As String, iByInfoCube As String, iVariableInfoObject As String, iVariableTypes As String, ByRef eCompUid As String, ByRef eBackupExists As Boolean, ByRef eTables As Hashtable, ByRef eSubrc As Integer, Optional iQDVersion As String = "") Implements IRZX0.rszxComponentGet
        Stop
    End Sub
    Sub rszxComponentNameCheck(iCompId As String, ByRef eSubrc As Integer) Implements IRZX0.rszxComponentNameCheck
        Stop
    End Sub
    Sub rszxDocuUrlGet(iTLogo As String, iObjnm As String, ByRef eURL As String) Implements IRZX0.rszxDocuUrlGet
        Stop
    End Sub
    Sub rszxComponentSetNew(iCompUid As String, iCopyMode As String, iLanguage As String, iRole As String, iNode As String, iTables As Hashtable, ByRef eForceMessageRead As Boolean, ByRef eGenUniId As String, ByRef eSubrc As Integer) Implements IRZX0.rszxComponentSetNew
        Stop
    End Sub
    ''' <summary>
    ''' This member has the widest output set in the class, and every one of its version, flag and
    ''' table outputs is left as passed.
    ''' </summary>
    Sub rszxControlTextsGet(iLangu As String, iTextGroup As String, itParams As RZX0.RSZ_X_CTG_IPARAMSTable, ByRef eFrontendMajorVersion As String, ByRef eFrontendMinorVersion As String, ByRef eFrontendRevision As String, ByRef eMaxFrontendMajorVersion As String, ByRef eMaxFrontendMinorVersion As String, ByRef eMaxFrontendRevision As String, ByRef eServerVersion As String, ByRef eShowFolders As String, ByRef eShowHistory As String, ByRef eUrlPrefix As String, ByRef etParams As RZX0.RSZ_X_CTG_EPARAMSTable, ByRef etControlText As RZX0.RSZ_X_CONTROL_TEXTTable, ByRef etOperator As RZX0.RSZ_X_TREECONTENTTable, ByRef etTreeStructure As RZX0.RSZ_X_TREESTRUCTURETable, ByRef eSubrc As Integer) Implements IRZX0.rszxControlTextsGet
        Stop
    End Sub
    Sub rszxGeoCoordsGet(itParams As RZX0.RSZX_IPAR_GEO_COORD_GETTable, ByRef etParams As RZX0.RSZX_EPAR_GEO_COORD_GETTable, ByRef etGeoCoord As RZX0.RSZX_GEO_COORDTable, ByRef eSubrc As Integer) Implements IRZX0.rszxGeoCoordsGet
        Stop
    End Sub
    Sub rszxHierlevelGet(itParams As RZX0.RSZX_IPAR_HLVL_GETTable, ByRef etParams As RZX0.RSZX_EPAR_HLVL_GETTable, ByRef etHValues As RZX0.RSZX_HVALUESTable, ByRef eSubrc As Integer) Implements IRZX0.rszxHierlevelGet
        Stop
    End Sub
    Sub rszxHiernodePropGet(itParams As RZX0.RSZX_IPAR_HIER_PROP_GETTable, ByRef etParams As RZX0.RSZX_EPAR_HIER_PROP_GETTable, ByRef eSubrc As Integer) Implements IRZX0.rszxHiernodePropGet
        Stop
    End Sub
    Sub rszxInfo4SelectorGet(itParams As RZX0.RSZX_IPAR_I4SEL_GETTable, ByRef etParams As RZX0.RSZX_EPAR_I4SEL_GETTable, ByRef etAttributes As RZX0.RSZX_ATTRIBUTETable, ByRef etHierarchies As RZX0.RSZX_HIERARCHYTable, ByRef eSubrc As Integer) Implements IRZX0.rszxInfo4SelectorGet
        Stop
    End Sub
    Sub rszxInfoCubesGet(itParams As RZX0.RSZX_IPAR_IC_LIST_GETTable, ByRef etParams As RZX0.RSZX_EPAR_IC_LIST_GETTable, ByRef etInfoCubeF4 As RZX0.RSZ_X_TREECONTENTTable, ByRef etTreeStructure As RZX0.RSZ_X_TREESTRUCTURETable, ByRef eSubrc As Integer) Implements IRZX0.rszxInfoCubesGet
        Stop
    End Sub
    ''' <summary>
    ''' Pairs with rszxMembersGet740. The two share every parameter except the type of ctDep, which
    ''' is RSRDEPTable here and RSR_X_DEPTable there.
    ''' </summary>
    Sub rszxMembersGet(iMemberExt As String, iIObjNm As String, iIObjTp As String, iInfoCube As String, iDateTo As String, iGiveAll As String, iLimit As Integer, ByRef eMoreMembersExist As Boolean, ByRef etMemberList As RZX0.RSZ_X_MEMBER_LISTTable, ByRef ctDep As RZX0.RSRDEPTable, ByRef eSubrc As Integer) Implements IRZX0.rszxMembersGet
        Stop
    End Sub
    ''' <summary>
    ''' Variant of rszxMembersGet that takes RSR_X_DEPTable for ctDep. It stops the same way.
    ''' </summary>
    Sub rszxMembersGet740(iMemberExt As String, iIObjNm As String, iIObjTp As String, iInfoCube As String, iDateTo As String, iGiveAll As String, iLimit As Integer, ByRef eMoreMembersExist As Boolean, ByRef etMemberList As RZX0.RSZ_X_MEMBER_LISTTable, ByRef ctDep As RZX0.RSR_X_DEPTable, ByRef eSubrc As Integer) Implements IRZX0.rszxMembersGet740
        Stop
    End Sub
    Sub rszxMessageHelpGet(iMsgClass As String, iMsgNumber As String, iMsgVar1 As String, iMsgVar2 As String, iMsgVar3 As String, iMsgVar4 As String, ByRef etHtml As RZX0.HTMLLINETable, ByRef eSubrc As Integer) Implements IRZX0.rszxMessageHelpGet
        Stop
    End Sub
    Sub rszxMessagesGet(iLastNCalls As String, ByRef etMesg As RZX0.RRX_MESGTable, ByRef eSubrc As Integer) Implements IRZX0.rszxMessagesGet
        Stop
    End Sub
    ''' <summary>
    ''' Pairs with rszxMultiMemberTextGet740, which differs only in taking RSR_X_DEPTable for ctDep.
    ''' </summary>
    Sub rszxMultiMemberTextGet(itParams As RZX0.RSZX_IPAR_MMTEXT_GETTable, ByRef etParams As RZX0.RSZX_EPAR_MMTEXT_GETTable, ByRef ctMembers As RZX0.RSZX_MEMBERTable, ByRef ctDep As RZX0.RSRDEPTable, ByRef eSubrc As Integer) Implements IRZX0.rszxMultiMemberTextGet
        Stop
    End Sub
    Sub rszxMultiMemberTextGet740(itParams As RZX0.RSZX_IPAR_MMTEXT_GETTable, ByRef etParams As RZX0.RSZX_EPAR_MMTEXT_GETTable, ByRef ctMembers As RZX0.RSZX_MEMBERTable, ByRef ctDep As RZX0.RSR_X_DEPTable, ByRef eSubrc As Integer) Implements IRZX0.rszxMultiMemberTextGet740
        Stop
    End Sub
    ''' <summary>
    ''' Pairs with rszxMemberTextGet740 and shares its parameters apart from the ctDep table type.
    ''' The input and output parameters are interleaved, for example eMemberExt comes before
    ''' iCheckExistance.
    ''' </summary>
    Sub rszxMemberTextGet(iObjNm As String, iMemberExt As String, iMemberInt As String, ByRef eMemberExt As String, ByRef eMemberInt As String, iCheckExistance As String, iLangu As String, iSelTp As String, ByRef eTxtLg As String, ByRef eTxtSh As String, itParams As RZX0.RSZX_IPAR_MEMBER_TEXT_GETTable, ByRef etParams As RZX0.RSZX_EPAR_MEMBER_TEXT_GETTable, ByRef ctDep As RZX0.RSRDEPTable, ByRef eSubrc As Integer) Implements IRZX0.rszxMemberTextGet
        Stop
    End Sub
    ''' <summary>
    ''' Variant of rszxMemberTextGet that takes RSR_X_DEPTable for ctDep.
    ''' </summary>
    Sub rszxMemberTextGet740(iObjNm As String, iMemberExt As String, iMemberInt As String, ByRef eMemberExt As String, ByRef eMemberInt As String, iCheckExistance As String, iLangu As String, iSelTp As String, ByRef eTxtLg As String, ByRef eTxtSh As String, itParams As RZX0.RSZX_IPAR_MEMBER_TEXT_GETTable, ByRef etParams As RZX0.RSZX_EPAR_MEMBER_TEXT_GETTable, ByRef ctDep As RZX0.RSR_X_DEPTable, ByRef eSubrc As Integer) Implements IRZX0.rszxMemberTextGet740
        Stop
    End Sub
    Sub rszxNewUidGet(itParams As RZX0.RSZX_IPAR_UID_GETTable, ByRef etParams As RZX0.RSZX_EPAR_UID_GETTable, ByRef eSubrc As Integer) Implements IRZX0.rszxNewUidGet
        Stop
    End Sub
    ''' <summary>
    ''' The four input trees (alerts, nodes, RRI, tree content) are not read, and etParams is not
    ''' filled.
    ''' </summary>
    Sub rszxOpenDelete(itParams As RZX0.RSZX_IPAR_OPEN_DELETETable, itAlerts As RZX0.RSZ_X_TREECONTENTTable, itNodesTree As RZX0.RSBB_NODES_TREETable, itRRI As RZX0.RSZX_RRI_TREECONTENTTable, itTreeContent As RZX0.RSZ_X_TREECONTENTTable, ByRef etParams As RZX0.RSZX_EPAR_OPEN_DELETETable, ByRef eSubrc As Integer) Implements IRZX0.rszxOpenDelete
        Stop
    End Sub
    Sub rszxOpenFind(itParams As RZX0.RSZX_IPAR_OPEN_FINDTable, ByRef etParams As RZX0.RSZX_EPAR_OPEN_FINDTable, ByRef etAlerts As RZX0.RSZ_X_TREECONTENTTable, ByRef etRRI As RZX0.RSZX_RRI_TREECONTENTTable, ByRef etNodesTree As RZX0.RSBB_NODES_TREETable, ByRef etTreeContent As RZX0.RSZ_X_TREECONTENTTable, ByRef etTreeStructure As RZX0.RSZ_X_TREESTRUCTURETable, ByRef eSubrc As Integer) Implements IRZX0.rszxOpenFind
        Stop
    End Sub
    Sub rszxOpenPropTxtGet(itParams As RZX0.RSZX_IPAR_OPEN_PROP_GETTable, itAlerts As RZX0.RSZ_X_TREECONTENTTable, itNodesTree As RZX0.RSBB_NODES_TREETable, itRRI As RZX0.RSZX_RRI_TREECONTENTTable, itTreeContent As RZX0.RSZ_X_TREECONTENTTable, ByRef etParams As RZX0.RSZX_EPAR_OPEN_PROP_GETTable, ByRef etPropTxt As RZX0.RSZX_PROP_TEXTSTable, ByRef eSubrc As Integer) Implements IRZX0.rszxOpenPropTxtGet
        Stop
    End Sub
    ''' <summary>
    ''' The ct-prefixed tables are ByRef and appear on both sides. Because Stop comes first, the
    ''' caller's tables come back as they went in.
    ''' </summary>
    Sub rszxOpenTreeGet(itParams As RZX0.RSZX_IPAR_OPEN_TREE_GETTable, ByRef etParams As RZX0.RSZX_EPAR_OPEN_TREE_GETTable, ByRef ctAlerts As RZX0.RSZ_X_TREECONTENTTable, ByRef ctNodesTree As RZX0.RSBB_NODES_TREETable, ByRef ctRRI As RZX0.RSZX_RRI_TREECONTENTTable, ByRef ctTreeContent As RZX0.RSZ_X_TREECONTENTTable, ByRef etTreeStructure As RZX0.RSZ_X_TREESTRUCTURETable, ByRef eSubrc As Integer) Implements IRZX0.rszxOpenTreeGet
        Stop
    End Sub

    Sub rszxShapefilesDownload(itParams As RZX0.RSZX_IPAR_SHAPE_DOWNLOADTable, ByRef etParams As RZX0.RSZX_EPAR_SHAPE_DOWNLOADTable, ByRef etShapefileList As RZX0.RSZX_SHAPEFILE_LISTTable, ByRef eSubrc As Integer) Implements IRZX0.rszxShapefilesDownload
        Stop
    End Sub

    ''' <summary>
    ''' The selection inputs itAttriNm and itSelOpt are not read, and none of the three result
    ''' tables is produced.
    ''' </summary>
    Sub rszxValuesGet(itParams As RZX0.RSZX_IPAR_VAL_GETTable, itAttriNm As RZX0.RSZX_ATTRINMTable, itSelOpt As RZX0.RSZX_SELOPTTable, ByRef etParams As RZX0.RSZX_EPAR_VAL_GETTable, ByRef etAtrValues As RZX0.RSZX_VALUESTable, ByRef etValues As RZX0.RSZX_CHAVLKEYTEXTTable, ByRef eSubrc As Integer) Implements IRZX0.rszxValuesGet
        Stop
    End Sub

    Sub rszxVariablesGet(itParams As RZX0.RSZX_IPAR_VAR_GETTable, ByRef etParams As RZX0.RSZX_EPAR_VAR_GETTable, ByRef etDateVars As RZX0.RSZX_VARIABLESTable, ByRef etHierVars As RZX0.RSZX_VARIABLESTable, ByRef etHNodeVars As RZX0.RSZX_VARIABLESTable, ByRef etValueVars As RZX0.RSZX_VARIABLESTable, ByRef etVersVars As RZX0.RSZX_VARIABLESTable, ByRef eSubrc As Integer) Implements IRZX0.rszxVariablesGet
        Stop
    End Sub

    ''' <summary>
    ''' Unlike its neighbours, this body has no Stop and returns immediately. eCompUid, eSubRc and
    ''' all eight result tables keep their incoming values, so a caller must initialise eSubRc to
    ''' tell success from failure. iCheckMode is not read.
    ''' </summary>
    Sub rszxQueryGet(iCompId As String, iCompUid As String, iGenUniId As String, ByRef eCompUid As String, ByRef eSubRc As Integer, ByRef etDim As RZX0.RRX_X_DIMTable, ByRef etMem As RZX0.RRX_X_MEMTable, ByRef etAtr As RZX0.RRX_ATRTable, ByRef etCel As RZX0.RRX_CELTable, ByRef etCon As RZX0.RRX_CONTable, ByRef etFac As RZX0.RRX_X_FACTable, ByRef etMap As RZX0.RSZX_MAPTable, ByRef etProperties As RZX0.RRX_PROPERTIESTable, Optional ByVal iCheckMode As Boolean = False) Implements IRZX0.rszxQueryGet
    End Sub

    ''' <summary>
    ''' etOperator and eSubrc are not set before Stop.
    ''' </summary>
    Sub rszxQueryDesignerInit(ByRef etOperator As RZX0.RSZ_X_OPERATORTable, ByRef eSubrc As Integer) Implements IRZX0.rszxQueryDesignerInit
        Stop
    End Sub

    ''' <summary>
    ''' Ignores every input and always reports success with a reload request. For example, a caller
    ''' that passes the current timestamp still gets eSubrc 0 and eForceReload True. eTimeStamp is
    ''' not assigned, so it keeps the caller's value.
    ''' </summary>
    Sub rszxComponentTimestampChk(iCompId As String, iCompUid As String, iGenUniId As String, iTimeStamp As String, ByRef eTimeStamp As String, ByRef eForceReload As Boolean, ByRef eSubrc As Integer) Implements IRZX0.rszxComponentTimestampChk
        ' A zero return code reports success to the caller.
        eSubrc = 0
        ' True on every call, so a caller that obeys this flag reloads the component each time it
        ' checks.
        eForceReload = True
    End Sub

    ''' <summary>
    ''' Only etCVers is assigned. eInstNO, eDbSys, eOpSys, eSapRl, eSysId and eUName keep whatever
    ''' the caller passed.
    ''' </summary>
    Sub rszx_scsiGetSystemInfo(ByRef eInstNO As String, ByRef eDbSys As String, ByRef eOpSys As String, ByRef eSapRl As String, ByRef eSysId As String, ByRef eUName As String, ByRef etCVers As RZX0.CVERSTable) Implements IRZX0.rszx_scsiGetSystemInfo
        ' A new empty table is created on each call and replaces the caller's reference, because
        ' the parameter is ByRef. The caller's previous table object is left unchanged, and
        ' callers can iterate the result without a Nothing check.
        etCVers = New RZX0.CVERSTable()
    End Sub

End Class
