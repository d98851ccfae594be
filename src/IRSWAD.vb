' Declares a contract for a connection-backed remote service whose operations return everything
' through ByRef parameters rather than return values. Nine operations come as a triple: the plain
' Sub, a _CreateET Sub with an identical parameter list, and a _CreateTables Sub that takes only
' that operation's table-typed arguments. RSBEXTR_CHECK_OBJECTS stands alone. Every operation Sub
' carries the same status trio: E_SUBRC as Integer, E_MAX_MESSAGE_TYPE as String and E_T_MESSAGE
' as BICS_PROV_T_MESSAGE. The SAPConnection property and InitPrepare sit beside them, and the
' interface itself imposes no call order, so any required sequence is the implementer's to
' enforce.
Imports BExCommon.GlobalFunctions
Imports com.sap.bi.et.Communication.RSWAD

Public Interface IRSWAD

    ''' <summary>
    ''' Declared read-write, so a caller can assign or replace the BExSAPConnection after the object
    ''' exists, not only when it is created.
    ''' </summary>
    Property SAPConnection() As BExSAPConnection

    ''' <summary>
    ''' Takes no arguments and returns nothing, so whatever it prepares can only live in the
    ''' implementing object's own state.
    ''' </summary>
    Sub InitPrepare()

    ''' <summary>
    ''' Every parameter is ByRef, the I_ inputs included, so an implementation can write back to any
    ''' of them. A caller that passes a variable exposes it to such changes, while a literal or
    ''' expression gets no copy-back. The string result comes back in E_URL.
    ''' </summary>
    Sub RSWAD_URL_GET(ByRef I_ACTION As String, ByRef I_OBJTYPE As String, ByRef I_TECHNAME As String, ByRef I_ADDITIONAL_QUERY_STRING As String, ByRef I_SERVICE_35 As String, ByRef I_SUFFIX_35 As String, ByRef E_URL As String, ByRef E_SUBRC As Integer, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' Same ten parameters in the same order as RSWAD_URL_GET, so an implementation can forward the
    ''' caller's arguments unchanged between the two.
    ''' </summary>
    Sub RSWAD_URL_GET_CreateET(ByRef I_ACTION As String, ByRef I_OBJTYPE As String, ByRef I_TECHNAME As String, ByRef I_ADDITIONAL_QUERY_STRING As String, ByRef I_SERVICE_35 As String, ByRef I_SUFFIX_35 As String, ByRef E_URL As String, ByRef E_SUBRC As Integer, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' E_T_MESSAGE is RSWAD_URL_GET's only table argument, so it is the only one taken here. Every
    ''' _CreateTables member takes exactly its operation's table-typed parameters, in the same
    ''' relative order.
    ''' </summary>
    Sub RSWAD_URL_GET_CreateTables(ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' Besides its scalar outputs, this takes two C_T_ tables placed between the E_ scalars and
    ''' E_T_MESSAGE. Because they are ByRef, an implementation may replace the table objects
    ''' themselves, not just their rows.
    ''' </summary>
    Sub RSBEX_TEXTS_GET(ByRef E_AUTH_BEX_NO_CHANGE As String, ByRef E_AUTH_BEX_NO_DELETE As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_STRING As String, ByRef E_SUBRC As Integer, ByRef C_T_R3TEXT As RSZW_X_TEXTTable, ByRef C_T_R3TEXTRESOURCE As RSZW_X_TEXTRESOURCETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    Sub RSBEX_TEXTS_GET_CreateET(ByRef E_AUTH_BEX_NO_CHANGE As String, ByRef E_AUTH_BEX_NO_DELETE As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_STRING As String, ByRef E_SUBRC As Integer, ByRef C_T_R3TEXT As RSZW_X_TEXTTable, ByRef C_T_R3TEXTRESOURCE As RSZW_X_TEXTRESOURCETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    Sub RSBEX_TEXTS_GET_CreateTables(ByRef C_T_R3TEXT As RSZW_X_TEXTTable, ByRef C_T_R3TEXTRESOURCE As RSZW_X_TEXTRESOURCETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' Shares both C_T_ tables and the E_STRING output with RSBEX_TEXTS_GET but adds the I_STRING
    ''' input and drops the two E_AUTH_ flags. That is why its _CreateTables member has the same
    ''' three tables as the GET variant.
    ''' </summary>
    Sub RSBEX_TEXTS_SET(ByRef I_STRING As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_STRING As String, ByRef E_SUBRC As Integer, ByRef C_T_R3TEXT As RSZW_X_TEXTTable, ByRef C_T_R3TEXTRESOURCE As RSZW_X_TEXTRESOURCETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    Sub RSBEX_TEXTS_SET_CreateET(ByRef I_STRING As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_STRING As String, ByRef E_SUBRC As Integer, ByRef C_T_R3TEXT As RSZW_X_TEXTTable, ByRef C_T_R3TEXTRESOURCE As RSZW_X_TEXTRESOURCETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    Sub RSBEX_TEXTS_SET_CreateTables(ByRef C_T_R3TEXT As RSZW_X_TEXTTable, ByRef C_T_R3TEXTRESOURCE As RSZW_X_TEXTRESOURCETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' Returns two separate tables, E_T_DATA typed RSZW_T_BLOBDATA and E_T_MIME typed
    ''' RSZWMD_TX_MIME. Both types recur in RSWAD_STATIC_METADATA_IO, so code that handles one
    ''' operation's results fits the other.
    ''' </summary>
    Sub RSWAD_MIME_DOWNLOAD(ByRef I_CHECK_AUTHORITY As String, ByRef I_FE_ROOT As String, ByRef I_MIME_ROOT As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_T_DATA As RSZW_T_BLOBDATA, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_MIME As RSZWMD_TX_MIME)

    Sub RSWAD_MIME_DOWNLOAD_CreateET(ByRef I_CHECK_AUTHORITY As String, ByRef I_FE_ROOT As String, ByRef I_MIME_ROOT As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_T_DATA As RSZW_T_BLOBDATA, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_MIME As RSZWMD_TX_MIME)

    Sub RSWAD_MIME_DOWNLOAD_CreateTables(ByRef E_T_DATA As RSZW_T_BLOBDATA, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_MIME As RSZWMD_TX_MIME)

    ''' <summary>
    ''' I_PARAMMETADATA is a single RSZWMD_X_ITEMPARAM structure rather than a table, so it is
    ''' absent from the _CreateTables member, while the input table I_T_PARAMS is included there;
    ''' grouping goes by type, not by direction. Results come back both as the E_MESSAGES and
    ''' E_RESULT strings and as the E_T_CHAVT and E_T_HTML tables.
    ''' </summary>
    Sub RSWAD_PF_WEBPUBGETVH(ByRef I_CONTEXTXML As String, ByRef I_OBJECTXML As String, ByRef I_PARAMMETADATA As RSZWMD_X_ITEMPARAM, ByRef I_PARAMXPATH As String, ByRef I_REQUEST As String, ByRef I_TMPLID As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_MESSAGES As String, ByRef E_RESULT As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSWEBPUB_T_PARAMETER, ByRef E_T_CHAVT As RSWEBPUB_T_ATR_F4, ByRef E_T_HTML As RRXW3THTML, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    Sub RSWAD_PF_WEBPUBGETVH_CreateET(ByRef I_CONTEXTXML As String, ByRef I_OBJECTXML As String, ByRef I_PARAMMETADATA As RSZWMD_X_ITEMPARAM, ByRef I_PARAMXPATH As String, ByRef I_REQUEST As String, ByRef I_TMPLID As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_MESSAGES As String, ByRef E_RESULT As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSWEBPUB_T_PARAMETER, ByRef E_T_CHAVT As RSWEBPUB_T_ATR_F4, ByRef E_T_HTML As RRXW3THTML, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    Sub RSWAD_PF_WEBPUBGETVH_CreateTables(ByRef I_T_PARAMS As RSWEBPUB_T_PARAMETER, ByRef E_T_CHAVT As RSWEBPUB_T_ATR_F4, ByRef E_T_HTML As RRXW3THTML, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' The widest member, at twenty-five parameters. The I_MDDATA and E_MDDATA Byte arrays are not
    ''' tables, so they stay out of the _CreateTables list, and E_MDDATALEN is a separate Integer
    ''' output. RSZWMD_TX_MIME types three outputs (E_T_MIME, E_T_SMIME_ENTRIES, E_T_XMIME_ENTRIES),
    ''' so they cannot be told apart by type alone.
    ''' </summary>
    Sub RSWAD_STATIC_METADATA_IO(ByRef I_FEDIR_ROOT As String, ByRef I_LANGPREF As String, ByRef I_MDDATA As Byte(), ByRef I_REQUESTSTRING As String, ByRef I_TIMESTAMP As String, ByRef I_VERSION As String, ByRef I_RELEASE As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_MDDATA As Byte(), ByRef E_MDDATALEN As Integer, ByRef E_MDSTRING As String, ByRef E_MDTEXT As String, ByRef E_MDXML As String, ByRef E_SUBRC As Integer, ByRef E_TIMESTAMP As String, ByRef E_VERSION As String, ByRef C_T_MDDATA As TBL4096Table, ByRef E_T_FIXVAL As RRXW1_FIXVALTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_MIME As RSZWMD_TX_MIME, ByRef E_T_RETURN As BAPIRET2Table, ByRef E_T_SMIME_DATA As RRXW3THTML, ByRef E_T_SMIME_ENTRIES As RSZWMD_TX_MIME, ByRef E_T_XMIME_DATA As RSZW_T_BLOBDATA, ByRef E_T_XMIME_ENTRIES As RSZWMD_TX_MIME)

    Sub RSWAD_STATIC_METADATA_IO_CreateET(ByRef I_FEDIR_ROOT As String, ByRef I_LANGPREF As String, ByRef I_MDDATA As Byte(), ByRef I_REQUESTSTRING As String, ByRef I_TIMESTAMP As String, ByRef I_VERSION As String, ByRef I_RELEASE As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_MDDATA As Byte(), ByRef E_MDDATALEN As Integer, ByRef E_MDSTRING As String, ByRef E_MDTEXT As String, ByRef E_MDXML As String, ByRef E_SUBRC As Integer, ByRef E_TIMESTAMP As String, ByRef E_VERSION As String, ByRef C_T_MDDATA As TBL4096Table, ByRef E_T_FIXVAL As RRXW1_FIXVALTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_MIME As RSZWMD_TX_MIME, ByRef E_T_RETURN As BAPIRET2Table, ByRef E_T_SMIME_DATA As RRXW3THTML, ByRef E_T_SMIME_ENTRIES As RSZWMD_TX_MIME, ByRef E_T_XMIME_DATA As RSZW_T_BLOBDATA, ByRef E_T_XMIME_ENTRIES As RSZWMD_TX_MIME)

    ''' <summary>
    ''' Nine tables, in the same order as in RSWAD_STATIC_METADATA_IO, from C_T_MDDATA through
    ''' E_T_XMIME_ENTRIES.
    ''' </summary>
    Sub RSWAD_STATIC_METADATA_IO_CreateTables(ByRef C_T_MDDATA As TBL4096Table, ByRef E_T_FIXVAL As RRXW1_FIXVALTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_MIME As RSZWMD_TX_MIME, ByRef E_T_RETURN As BAPIRET2Table, ByRef E_T_SMIME_DATA As RRXW3THTML, ByRef E_T_SMIME_ENTRIES As RSZWMD_TX_MIME, ByRef E_T_XMIME_DATA As RSZW_T_BLOBDATA, ByRef E_T_XMIME_ENTRIES As RSZWMD_TX_MIME)

    ''' <summary>
    ''' Results come back in ten fixed String slots, E_DATA0 to E_DATA9, plus E_PATTERN, rather than
    ''' in a table. That leaves E_T_MESSAGE as the only argument of its _CreateTables member.
    ''' </summary>
    Sub RSWAD_TRANSFORM_DATA_GET(ByRef I_COMPLETED As String, ByRef I_TRANSFORMNAME As String, ByRef I_TRANSFORMTYPE As String, ByRef E_DATA0 As String, ByRef E_DATA1 As String, ByRef E_DATA2 As String, ByRef E_DATA3 As String, ByRef E_DATA4 As String, ByRef E_DATA5 As String, ByRef E_DATA6 As String, ByRef E_DATA7 As String, ByRef E_DATA8 As String, ByRef E_DATA9 As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_PATTERN As String, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    Sub RSWAD_TRANSFORM_DATA_GET_CreateET(ByRef I_COMPLETED As String, ByRef I_TRANSFORMNAME As String, ByRef I_TRANSFORMTYPE As String, ByRef E_DATA0 As String, ByRef E_DATA1 As String, ByRef E_DATA2 As String, ByRef E_DATA3 As String, ByRef E_DATA4 As String, ByRef E_DATA5 As String, ByRef E_DATA6 As String, ByRef E_DATA7 As String, ByRef E_DATA8 As String, ByRef E_DATA9 As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_PATTERN As String, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    Sub RSWAD_TRANSFORM_DATA_GET_CreateTables(ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' Reports messages twice, as the E_MESSAGES String and as the E_T_MESSAGE table. All of its I_
    ''' inputs are Strings.
    ''' </summary>
    Sub RSWAD_WEBPUB_CALL_SERVICE(ByRef I_ACTION As String, ByRef I_CONTEXTDESCRIPTION As String, ByRef I_CONTEXTFRAGMENT As String, ByRef I_NODEFRAGMENT As String, ByRef I_TEMPLATE As String, ByRef I_TMPLID As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_MESSAGES As String, ByRef E_RESULT As String, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    Sub RSWAD_WEBPUB_CALL_SERVICE_CreateET(ByRef I_ACTION As String, ByRef I_CONTEXTDESCRIPTION As String, ByRef I_CONTEXTFRAGMENT As String, ByRef I_NODEFRAGMENT As String, ByRef I_TEMPLATE As String, ByRef I_TMPLID As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_MESSAGES As String, ByRef E_RESULT As String, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    Sub RSWAD_WEBPUB_CALL_SERVICE_CreateTables(ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' Returns two String results, E_RESULT and E_URL, alongside the status trio. I_EXTENDED_CHECK
    ''' and I_NO_TEXT_SUBST are passed as Strings, not Booleans.
    ''' </summary>
    Sub RSWAD_TEMPLATE_SERVICES(ByRef I_ACTION As String, ByRef I_EXTENDED_CHECK As String, ByRef I_INPUT As String, ByRef I_NO_TEXT_SUBST As String, ByRef I_TMPLID As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_RESULT As String, ByRef E_SUBRC As Integer, ByRef E_URL As String, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    Sub RSWAD_TEMPLATE_SERVICES_CreateET(ByRef I_ACTION As String, ByRef I_EXTENDED_CHECK As String, ByRef I_INPUT As String, ByRef I_NO_TEXT_SUBST As String, ByRef I_TMPLID As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_RESULT As String, ByRef E_SUBRC As Integer, ByRef E_URL As String, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    Sub RSWAD_TEMPLATE_SERVICES_CreateTables(ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

    ''' <summary>
    ''' Unlike the other operations here, it has no _CreateET or _CreateTables companion. Its
    ''' C_T_R3TEXT shares a name with the RSBEX_TEXTS_ parameter but is typed RSBEXTR_T_TLOGO_TRANS,
    ''' so the two cannot be passed interchangeably.
    ''' </summary>
    Sub RSBEXTR_CHECK_OBJECTS(ByRef I_SIMULATE_WRITE As String, ByRef E_PACKAGE_REQUIRED As String, ByRef E_REQUESTS_REQUIRED As String, ByRef E_SUBRC As Integer, ByRef E_MAX_MESSAGE_TYPE As String, ByRef C_T_R3TEXT As RSBEXTR_T_TLOGO_TRANS, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)

End Interface
