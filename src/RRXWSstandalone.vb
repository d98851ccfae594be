' Exposes the IRRXWS operations by forwarding each one to a single BExGeneratedRRXWS object kept
' for the life of the instance. The SAPConnection setter pushes the connection's NCoDestination
' into that object, and it is the only member here that gives the object a destination. Every
' other wrapper reaches the object through pFUGR. Each generated operation comes in three forms: a
' plain one that forwards its ByRef arguments, a CreateET form that may first replace output
' tables with new empty instances before forwarding, and a CreateTables form that only allocates
' tables and makes no call. Arguments are often handed to the generated object in a different
' order than they arrive, so each forwarding line must follow the generated member's parameter
' list, not the wrapper's own signature.
Imports com.sap.bi.et.Communication.RRXWS

'$$ModuleName--RRXWSstandalone.vb
'----------------------------------------------------------------------
'   implementation for external standalone usage

''' -----------------------------------------------------------------------------
''' ##Class RRXWSstandalone
''' <metadata></metadata>
'''In this class the methods to be called on this level are implemented.
''' The methods may differ into application methods and technical methods.
''' Application methods are calling transaction calls meant to change data. 
''' Technical methods may call read only stuff, but may cascade into several
''' transaction calls.
''' </summary>
''' <remarks>
'''   <version>008</version>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class RRXWSstandalone

      Implements com.sap.bi.et.Communication.IRRXWS

      ''' <summary>
      ''' The single generated object that every wrapper call goes through. It is created with the
      ''' instance and never replaced, so anything set on it, including the destination from
      ''' SAPConnection, is shared by all operations of this instance.
      ''' </summary>
      Private mFUGR As BExGeneratedRRXWS = New BExGeneratedRRXWS     'the BExGeneratedRRXWS class represents the fugr
      ''' <summary>
      ''' Connection last assigned through SAPConnection. It stays Nothing until the setter runs,
      ''' and the getter hands it back unchanged.
      ''' </summary>
      Private mConnection As BExSAPConnection


      '--------------------------------------------------
      '-- SUB
      ''' <summary>
      ''' Get the instance of the FUGR
      ''' </summary>
      ''' <returns>FUGR</returns>
      ''' <remarks>
      '''    <metadata>
      '''        <date>23.12.2005</date>
      '''        <versions>
      '''            <version>008</version>
      '''        </versions>
      '''     </metadata>
      ''' </remarks>
      '''--------------------------------------------------
      Private Function pFUGR() As BExGeneratedRRXWS
          ' Returns the same object on every call. Every wrapper reaches the generated object
          ' through this accessor rather than reading mFUGR directly, so both paths hit the same
          ' instance.
          Return mFUGR
      End Function


      '--------------------------------------------------
      '-- PROPERTY
      ''' <summary>
      ''' Set or get connection to be used
      ''' </summary>
      ''' <remarks>
      '''    <metadata>
      '''        <date>12.05.2006</date>
      '''        <versions>
      '''            <version>008</version>
      '''        </versions>
      '''     </metadata>
      ''' </remarks>
      '''--------------------------------------------------
      Public Property SAPConnection() As BExSAPConnection Implements IRRXWS.SAPConnection
          Get
              ' Returns whatever was last assigned, or Nothing if the setter has never run. It
              ' does not read the destination back from the generated object.
              Return mConnection
          End Get
          Set(ByVal Value As BExSAPConnection)
              ' The field is stored before the destination is read from Value. Passing Nothing
              ' therefore leaves mConnection as Nothing and then raises NullReferenceException on
              ' the next line, while the generated object keeps its previous destination.
              mConnection = Value
              ' Copies the destination into the generated object. This is the only place the class
              ' hands it one, so after the connection is reassigned, all later calls through pFUGR
              ' go to the destination of the connection set last.
              pFUGR.NCoDestination = Value.NCoDestination
          End Set
      End Property

      ''' <summary>
      ''' Builds a new RRX_VARTable and clears it. The table is a local that is neither stored nor
      ''' passed to the generated object, so the call changes no field of this class and no
      ''' destination.
      ''' </summary>
      Public Sub InitPrepare() Implements IRRXWS.InitPrepare
          Dim t As RRX_VARTable = New RRX_VARTable()
          t.Clear()
      End Sub
  '--------------------------------------------------
  '-- Generated FMs
  '--------------------------------------------------

  Public Sub RRXWS_RENDERER_GET_I(ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_FIXVAL As RRXW1_FIXVALTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable, ByRef E_T_RETURN As BAPIRET2Table) Implements IRRXWS.RRXWS_RENDERER_GET_I
      ' Forwards with E_T_ATTR_DEP and E_T_ATTRIBUTE swapped relative to this signature, because
      ' positions must match the generated parameter list. All arguments are ByRef, so any table
      ' the generated member assigns replaces the caller's own variable.
      Me.pFUGR.RRXWS_RENDERER_GET_I(E_T_ATTR_DEP, E_T_ATTRIBUTE, E_T_FIXVAL, E_T_RENDERER, E_T_RETURN)
  End Sub

  ''' <summary>
  ''' Sets all five output tables, E_T_RETURN included, to new empty instances before the call. The
  ''' generated member therefore starts from empty tables whatever the caller passed in, even
  ''' Nothing. The caller's previous table references are dropped, not cleared.
  ''' </summary>
  Public Sub RRXWS_RENDERER_GET_I_CreateET(ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_FIXVAL As RRXW1_FIXVALTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable, ByRef E_T_RETURN As BAPIRET2Table) Implements IRRXWS.RRXWS_RENDERER_GET_I_CreateET
      E_T_ATTRIBUTE = New RRXWS_ATTRIBUTETable()
      E_T_ATTR_DEP = New RRXWS_RENDERER_DEPTable()
      E_T_FIXVAL = New RRXW1_FIXVALTable()
      E_T_RENDERER = New RRXWS_RENDERERTable()
      E_T_RETURN = New BAPIRET2Table()
      Me.pFUGR.RRXWS_RENDERER_GET_I(E_T_ATTR_DEP, E_T_ATTRIBUTE, E_T_FIXVAL, E_T_RENDERER, E_T_RETURN)
  End Sub

  ''' <summary>
  ''' Makes no call to the generated object. It just sets all five ByRef arguments to new empty
  ''' tables, the same set the CreateET form allocates before calling.
  ''' </summary>
  Public Sub RRXWS_RENDERER_GET_I_CreateTables(ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_FIXVAL As RRXW1_FIXVALTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable, ByRef E_T_RETURN As BAPIRET2Table) Implements IRRXWS.RRXWS_RENDERER_GET_I_CreateTables
      E_T_ATTRIBUTE = New RRXWS_ATTRIBUTETable()
      E_T_ATTR_DEP = New RRXWS_RENDERER_DEPTable()
      E_T_FIXVAL = New RRXW1_FIXVALTable()
      E_T_RENDERER = New RRXWS_RENDERERTable()
      E_T_RETURN = New BAPIRET2Table()
  End Sub

  ''' <summary>
  ''' Passes I_ITEM_NAME before I_ITEMID and I_VIEW_NAME before I_VIEWID. All four are strings, so a
  ''' wrong order still compiles and silently swaps names and IDs. C_S_RETURN is handed over ByRef
  ''' with whatever content the caller put in.
  ''' </summary>
  Public Sub RRXWS_GET_ITEM_TAG(ByRef I_ITEMID As String, ByRef I_ITEM_NAME As String, ByRef I_VIEWID As String, ByRef I_VIEW_NAME As String, ByRef I_WBID_ITEM As String, ByRef I_WBID_VIEW As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_HTML As W3HTMLTable) Implements IRRXWS.RRXWS_GET_ITEM_TAG
      Me.pFUGR.RRXWS_GET_ITEM_TAG(I_ITEM_NAME, I_ITEMID, I_VIEW_NAME, I_VIEWID, I_WBID_ITEM, I_WBID_VIEW, C_S_RETURN, E_T_HTML)
  End Sub

  ''' <summary>
  ''' Allocates only E_T_HTML. C_S_RETURN and the six strings reach the generated member exactly as
  ''' supplied.
  ''' </summary>
  Public Sub RRXWS_GET_ITEM_TAG_CreateET(ByRef I_ITEMID As String, ByRef I_ITEM_NAME As String, ByRef I_VIEWID As String, ByRef I_VIEW_NAME As String, ByRef I_WBID_ITEM As String, ByRef I_WBID_VIEW As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_HTML As W3HTMLTable) Implements IRRXWS.RRXWS_GET_ITEM_TAG_CreateET
      E_T_HTML = New W3HTMLTable()
      Me.pFUGR.RRXWS_GET_ITEM_TAG(I_ITEM_NAME, I_ITEMID, I_VIEW_NAME, I_VIEWID, I_WBID_ITEM, I_WBID_VIEW, C_S_RETURN, E_T_HTML)
  End Sub

  ''' <summary>
  ''' Makes no call. It sets E_T_HTML, the only table parameter of this operation, to a new empty
  ''' table.
  ''' </summary>
  Public Sub RRXWS_GET_ITEM_TAG_CreateTables(ByRef E_T_HTML As W3HTMLTable) Implements IRRXWS.RRXWS_GET_ITEM_TAG_CreateTables
      E_T_HTML = New W3HTMLTable()
  End Sub

  ''' <summary>
  ''' Reorders the arguments: E_SUBRC comes first, then the two output tables, with the input table
  ''' I_T_PARAMS last. This signature has I_T_PARAMS second.
  ''' </summary>
  Public Sub RRXWS_WEBPUBGETF4(ByRef E_SUBRC As System.Int32, ByRef I_T_PARAMS As com.sap.bi.et.Communication.RRXWS.RSWEBPUB_S_PARAMETERTable, ByRef E_T_CHAVT As com.sap.bi.et.Communication.RRXWS.RSWEBPUB_S_ATR_F4Table, ByRef E_T_HTML As com.sap.bi.et.Communication.RRXWS.W3HTMLTable) Implements IRRXWS.RRXWS_WEBPUBGETF4
      Me.pFUGR.RRXWS_WEBPUBGETF4(E_SUBRC, E_T_CHAVT, E_T_HTML, I_T_PARAMS)
  End Sub

  ''' <summary>
  ''' Replaces the two output tables but leaves I_T_PARAMS as the caller passed it. The parameters
  ''' reaching the generated member are therefore the caller's own table, or Nothing if none was
  ''' supplied.
  ''' </summary>
  Public Sub RRXWS_WEBPUBGETF4_CreateET(ByRef E_SUBRC As System.Int32, ByRef I_T_PARAMS As com.sap.bi.et.Communication.RRXWS.RSWEBPUB_S_PARAMETERTable, ByRef E_T_CHAVT As com.sap.bi.et.Communication.RRXWS.RSWEBPUB_S_ATR_F4Table, ByRef E_T_HTML As com.sap.bi.et.Communication.RRXWS.W3HTMLTable) Implements IRRXWS.RRXWS_WEBPUBGETF4_CreateET
      E_T_CHAVT = New RSWEBPUB_S_ATR_F4Table()
      E_T_HTML = New W3HTMLTable()
      Me.pFUGR.RRXWS_WEBPUBGETF4(E_SUBRC, E_T_CHAVT, E_T_HTML, I_T_PARAMS)
  End Sub

  ''' <summary>
  ''' Unlike the CreateET form, this also allocates the input table I_T_PARAMS. The caller gets an
  ''' empty table to fill alongside the two empty output tables.
  ''' </summary>
  Public Sub RRXWS_WEBPUBGETF4_CreateTables(ByRef I_T_PARAMS As com.sap.bi.et.Communication.RRXWS.RSWEBPUB_S_PARAMETERTable, ByRef E_T_CHAVT As com.sap.bi.et.Communication.RRXWS.RSWEBPUB_S_ATR_F4Table, ByRef E_T_HTML As com.sap.bi.et.Communication.RRXWS.W3HTMLTable) Implements IRRXWS.RRXWS_WEBPUBGETF4_CreateTables
      I_T_PARAMS = New RSWEBPUB_S_PARAMETERTable()
      E_T_CHAVT = New RSWEBPUB_S_ATR_F4Table()
      E_T_HTML = New W3HTMLTable()
  End Sub

  ''' <summary>
  ''' Applies the same name-before-ID swap as RRXWS_GET_ITEM_TAG, again among four same-typed
  ''' strings. There is no return structure; the only table is E_T_ITEM.
  ''' </summary>
  Public Sub RRXWS_GET_ITEM_TAG_I(ByRef I_ITEMID As String, ByRef I_ITEM_NAME As String, ByRef I_VIEWID As String, ByRef I_VIEW_NAME As String, ByRef I_WBID_ITEM As String, ByRef I_WBID_VIEW As String, ByRef E_T_ITEM As W3HTMLTable) Implements IRRXWS.RRXWS_GET_ITEM_TAG_I
      Me.pFUGR.RRXWS_GET_ITEM_TAG_I(I_ITEM_NAME, I_ITEMID, I_VIEW_NAME, I_VIEWID, I_WBID_ITEM, I_WBID_VIEW, E_T_ITEM)
  End Sub

  ''' <summary>
  ''' Allocates E_T_ITEM before forwarding; the six strings pass through unchanged and in the same
  ''' swapped order as the plain form.
  ''' </summary>
  Public Sub RRXWS_GET_ITEM_TAG_I_CreateET(ByRef I_ITEMID As String, ByRef I_ITEM_NAME As String, ByRef I_VIEWID As String, ByRef I_VIEW_NAME As String, ByRef I_WBID_ITEM As String, ByRef I_WBID_VIEW As String, ByRef E_T_ITEM As W3HTMLTable) Implements IRRXWS.RRXWS_GET_ITEM_TAG_I_CreateET
      E_T_ITEM = New W3HTMLTable()
      Me.pFUGR.RRXWS_GET_ITEM_TAG_I(I_ITEM_NAME, I_ITEMID, I_VIEW_NAME, I_VIEWID, I_WBID_ITEM, I_WBID_VIEW, E_T_ITEM)
  End Sub

  ''' <summary>
  ''' Makes no call; only gives E_T_ITEM a new empty table.
  ''' </summary>
  Public Sub RRXWS_GET_ITEM_TAG_I_CreateTables(ByRef E_T_ITEM As W3HTMLTable) Implements IRRXWS.RRXWS_GET_ITEM_TAG_I_CreateTables
      E_T_ITEM = New W3HTMLTable()
  End Sub

  ''' <summary>
  ''' Arguments go through in the same order. C_T_PARAMS is the only table and is passed ByRef, so
  ''' whatever the generated member does to it or assigns to it is visible to the caller.
  ''' </summary>
  Public Sub RRXWS_WEB_PUB_GET_F4_LIST(ByRef E_SUBRC As Integer, ByRef C_T_PARAMS As RRXWS_S_F4_LISTTable) Implements IRRXWS.RRXWS_WEB_PUB_GET_F4_LIST
      Me.pFUGR.RRXWS_WEB_PUB_GET_F4_LIST(E_SUBRC, C_T_PARAMS)
  End Sub

  ''' <summary>
  ''' Allocates no table, so it behaves exactly like the plain form. C_T_PARAMS arrives at the
  ''' generated member as the caller supplied it.
  ''' </summary>
  Public Sub RRXWS_WEB_PUB_GET_F4_LIST_CreateET(ByRef E_SUBRC As Integer, ByRef C_T_PARAMS As RRXWS_S_F4_LISTTable) Implements IRRXWS.RRXWS_WEB_PUB_GET_F4_LIST_CreateET
      Me.pFUGR.RRXWS_WEB_PUB_GET_F4_LIST(E_SUBRC, C_T_PARAMS)
  End Sub

  ''' <summary>
  ''' Makes no call; sets C_T_PARAMS to a new empty table that the caller can fill before using
  ''' either forwarding form.
  ''' </summary>
  Public Sub RRXWS_WEB_PUB_GET_F4_LIST_CreateTables(ByRef C_T_PARAMS As RRXWS_S_F4_LISTTable) Implements IRRXWS.RRXWS_WEB_PUB_GET_F4_LIST_CreateTables
      C_T_PARAMS = New RRXWS_S_F4_LISTTable()
  End Sub

  ''' <summary>
  ''' Forwards in the same order as its own signature. Unlike the RENDERER and ITEM_TAG wrappers,
  ''' there is no reordering here to keep in step with the generated member.
  ''' </summary>
  Public Sub RRXWS_LOAD_ITEM_I(ByRef I_ITEMID As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As BAPIRET2Table) Implements IRRXWS.RRXWS_LOAD_ITEM_I
      Me.pFUGR.RRXWS_LOAD_ITEM_I(I_ITEMID, I_VIEWID, I_WBID, E_T_CUSTOM_ATR, E_T_RENDER_ATR, E_T_RETURN)
  End Sub

  ''' <summary>
  ''' Replaces all three output tables, E_T_RETURN included, so anything the call reports lands in
  ''' fresh tables rather than ones the caller reused.
  ''' </summary>
  Public Sub RRXWS_LOAD_ITEM_I_CreateET(ByRef I_ITEMID As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As BAPIRET2Table) Implements IRRXWS.RRXWS_LOAD_ITEM_I_CreateET
      E_T_CUSTOM_ATR = New BAPICONTENTable()
      E_T_RENDER_ATR = New RRXWS_RENDER_ATRTable()
      E_T_RETURN = New BAPIRET2Table()
      Me.pFUGR.RRXWS_LOAD_ITEM_I(I_ITEMID, I_VIEWID, I_WBID, E_T_CUSTOM_ATR, E_T_RENDER_ATR, E_T_RETURN)
  End Sub

  ''' <summary>
  ''' Makes no call; allocates the same three tables as the CreateET form.
  ''' </summary>
  Public Sub RRXWS_LOAD_ITEM_I_CreateTables(ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As BAPIRET2Table) Implements IRRXWS.RRXWS_LOAD_ITEM_I_CreateTables
      E_T_CUSTOM_ATR = New BAPICONTENTable()
      E_T_RENDER_ATR = New RRXWS_RENDER_ATRTable()
      E_T_RETURN = New BAPIRET2Table()
  End Sub

  ''' <summary>
  ''' Moves E_MAX_MESSAGE_TYPE from last to directly after I_TMPLID, and moves I_T_PARAMS from the
  ''' middle to the very end. E_MAX_MESSAGE_TYPE, E_MESSAGES, E_RESULT and the four input strings
  ''' all share the String type, so a misplaced one compiles and silently lands in another
  ''' parameter.
  ''' </summary>
  Public Sub RRXWS_WEBPUBGETVH(ByRef I_CONTEXTXML As System.String, ByRef I_OBJECTXML As System.String, ByRef I_PARAMMETADATA As com.sap.bi.et.Communication.RRXWS.RSZWMD_X_ITEMPARAM, ByRef I_PARAMXPATH As System.String, ByRef I_TMPLID As System.String, ByRef E_MESSAGES As System.String, ByRef E_RESULT As System.String, ByRef E_SUBRC As System.Int32, ByRef I_T_PARAMS As com.sap.bi.et.Communication.RRXWS.RSWEBPUB_T_PARAMETER, ByRef E_T_CHAVT As com.sap.bi.et.Communication.RRXWS.RSWEBPUB_T_ATR_F4, ByRef E_T_HTML As com.sap.bi.et.Communication.RRXWS.RRXW3THTML, ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RRXWS.BICS_PROV_T_MESSAGE, ByRef E_MAX_MESSAGE_TYPE As String) Implements IRRXWS.RRXWS_WEBPUBGETVH
      Me.pFUGR.RRXWS_WEBPUBGETVH(I_CONTEXTXML, I_OBJECTXML, I_PARAMMETADATA, I_PARAMXPATH, I_TMPLID, E_MAX_MESSAGE_TYPE, E_MESSAGES, E_RESULT, E_SUBRC, E_T_CHAVT, E_T_HTML, E_T_MESSAGE, I_T_PARAMS)
  End Sub

  ''' <summary>
  ''' Allocates only E_T_CHAVT and E_T_HTML. E_T_MESSAGE and I_T_PARAMS reach the generated member
  ''' as the caller passed them, and the scalar outputs are not reset first.
  ''' </summary>
  Public Sub RRXWS_WEBPUBGETVH_CreateET(ByRef I_CONTEXTXML As System.String, ByRef I_OBJECTXML As System.String, ByRef I_PARAMMETADATA As com.sap.bi.et.Communication.RRXWS.RSZWMD_X_ITEMPARAM, ByRef I_PARAMXPATH As System.String, ByRef I_TMPLID As System.String, ByRef E_MESSAGES As System.String, ByRef E_RESULT As System.String, ByRef E_SUBRC As System.Int32, ByRef I_T_PARAMS As com.sap.bi.et.Communication.RRXWS.RSWEBPUB_T_PARAMETER, ByRef E_T_CHAVT As com.sap.bi.et.Communication.RRXWS.RSWEBPUB_T_ATR_F4, ByRef E_T_HTML As com.sap.bi.et.Communication.RRXWS.RRXW3THTML, ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RRXWS.BICS_PROV_T_MESSAGE, ByRef E_MAX_MESSAGE_TYPE As String) Implements IRRXWS.RRXWS_WEBPUBGETVH_CreateET
      E_T_CHAVT = New RSWEBPUB_T_ATR_F4()
      E_T_HTML = New RRXW3THTML()
      Me.pFUGR.RRXWS_WEBPUBGETVH(I_CONTEXTXML, I_OBJECTXML, I_PARAMMETADATA, I_PARAMXPATH, I_TMPLID, E_MAX_MESSAGE_TYPE, E_MESSAGES, E_RESULT, E_SUBRC, E_T_CHAVT, E_T_HTML, E_T_MESSAGE, I_T_PARAMS)
  End Sub

  ''' <summary>
  ''' Makes no call; allocates four tables. These include E_T_MESSAGE and the input I_T_PARAMS,
  ''' which the CreateET form leaves alone.
  ''' </summary>
  Public Sub RRXWS_WEBPUBGETVH_CreateTables(ByRef I_T_PARAMS As com.sap.bi.et.Communication.RRXWS.RSWEBPUB_T_PARAMETER, ByRef E_T_CHAVT As com.sap.bi.et.Communication.RRXWS.RSWEBPUB_T_ATR_F4, ByRef E_T_HTML As com.sap.bi.et.Communication.RRXWS.RRXW3THTML, ByRef E_T_MESSAGE As com.sap.bi.et.Communication.RRXWS.BICS_PROV_T_MESSAGE) Implements IRRXWS.RRXWS_WEBPUBGETVH_CreateTables
      I_T_PARAMS = New RSWEBPUB_T_PARAMETER()
      E_T_CHAVT = New RSWEBPUB_T_ATR_F4()
      E_T_HTML = New RRXW3THTML()
      E_T_MESSAGE = New BICS_PROV_T_MESSAGE()
  End Sub

  ''' <summary>
  ''' The generated member expects E_T_MSG straight after E_SUBRC, ahead of the ten input tables,
  ''' whereas this signature lists it last. The input tables keep their relative order. The five
  ''' leading strings share one type, so their order must be kept exactly to avoid, for example, the
  ''' description landing in the overwrite flag.
  ''' </summary>
  Public Sub RRXWS_SAVE_VIEW(ByRef I_DESCRIPTION As System.String, ByRef I_OVERWRITE As System.String, ByRef I_VIEWID As System.String, ByRef I_VIEWIDGLOBAL As System.String, ByRef I_WBID As System.String, ByRef C_S_RETURN As com.sap.bi.et.Communication.RRXWS.BAPIRET2, ByRef E_SUBRC As System.Int32, ByRef I_T_ATR As com.sap.bi.et.Communication.RRXWS.RRX_ATRTable, ByRef I_T_CEL As com.sap.bi.et.Communication.RRXWS.RRX_CELTable, ByRef I_T_CON As com.sap.bi.et.Communication.RRXWS.RRX_CONTable, ByRef I_T_DIM As com.sap.bi.et.Communication.RRXWS.RRX_DIMTable, ByRef I_T_DRILL As com.sap.bi.et.Communication.RRXWS.RRX_DRILLTable, ByRef I_T_FAC As com.sap.bi.et.Communication.RRXWS.RRX_FACTable, ByRef I_T_HRY_TYPES As com.sap.bi.et.Communication.RRXWS.RRX_HRY_TYPESTable, ByRef I_T_MEM As com.sap.bi.et.Communication.RRXWS.RRX_MEMTable, ByRef I_T_PRPTYS As com.sap.bi.et.Communication.RRXWS.RRX_PROPERTIESTable, ByRef I_T_VAR As com.sap.bi.et.Communication.RRXWS.RRX_VARTable, ByRef E_T_MSG As W3HTMLTable) Implements IRRXWS.RRXWS_SAVE_VIEW
      Me.pFUGR.RRXWS_SAVE_VIEW(I_DESCRIPTION, I_OVERWRITE, I_VIEWID, I_VIEWIDGLOBAL, I_WBID, C_S_RETURN, E_SUBRC, E_T_MSG, I_T_ATR, I_T_CEL, I_T_CON, I_T_DIM, I_T_DRILL, I_T_FAC, I_T_HRY_TYPES, I_T_MEM, I_T_PRPTYS, I_T_VAR)
  End Sub

  ''' <summary>
  ''' Allocates nothing and forwards exactly like the plain form. E_T_MSG and all ten input tables
  ''' therefore reach the generated member as the caller supplied them.
  ''' </summary>
  Public Sub RRXWS_SAVE_VIEW_CreateET(ByRef I_DESCRIPTION As System.String, ByRef I_OVERWRITE As System.String, ByRef I_VIEWID As System.String, ByRef I_VIEWIDGLOBAL As System.String, ByRef I_WBID As System.String, ByRef C_S_RETURN As com.sap.bi.et.Communication.RRXWS.BAPIRET2, ByRef E_SUBRC As System.Int32, ByRef I_T_ATR As com.sap.bi.et.Communication.RRXWS.RRX_ATRTable, ByRef I_T_CEL As com.sap.bi.et.Communication.RRXWS.RRX_CELTable, ByRef I_T_CON As com.sap.bi.et.Communication.RRXWS.RRX_CONTable, ByRef I_T_DIM As com.sap.bi.et.Communication.RRXWS.RRX_DIMTable, ByRef I_T_DRILL As com.sap.bi.et.Communication.RRXWS.RRX_DRILLTable, ByRef I_T_FAC As com.sap.bi.et.Communication.RRXWS.RRX_FACTable, ByRef I_T_HRY_TYPES As com.sap.bi.et.Communication.RRXWS.RRX_HRY_TYPESTable, ByRef I_T_MEM As com.sap.bi.et.Communication.RRXWS.RRX_MEMTable, ByRef I_T_PRPTYS As com.sap.bi.et.Communication.RRXWS.RRX_PROPERTIESTable, ByRef I_T_VAR As com.sap.bi.et.Communication.RRXWS.RRX_VARTable, ByRef E_T_MSG As W3HTMLTable) Implements IRRXWS.RRXWS_SAVE_VIEW_CreateET
      Me.pFUGR.RRXWS_SAVE_VIEW(I_DESCRIPTION, I_OVERWRITE, I_VIEWID, I_VIEWIDGLOBAL, I_WBID, C_S_RETURN, E_SUBRC, E_T_MSG, I_T_ATR, I_T_CEL, I_T_CON, I_T_DIM, I_T_DRILL, I_T_FAC, I_T_HRY_TYPES, I_T_MEM, I_T_PRPTYS, I_T_VAR)
  End Sub

  ''' <summary>
  ''' Makes no call; allocates eleven tables. The set is the nine tables RRXWS_LOAD_VIEW returns
  ''' plus I_T_DRILL and E_T_MSG, so a view loaded by that operation supplies every input here
  ''' except the drill table.
  ''' </summary>
  Public Sub RRXWS_SAVE_VIEW_CreateTables(ByRef I_T_ATR As com.sap.bi.et.Communication.RRXWS.RRX_ATRTable, ByRef I_T_CEL As com.sap.bi.et.Communication.RRXWS.RRX_CELTable, ByRef I_T_CON As com.sap.bi.et.Communication.RRXWS.RRX_CONTable, ByRef I_T_DIM As com.sap.bi.et.Communication.RRXWS.RRX_DIMTable, ByRef I_T_DRILL As com.sap.bi.et.Communication.RRXWS.RRX_DRILLTable, ByRef I_T_FAC As com.sap.bi.et.Communication.RRXWS.RRX_FACTable, ByRef I_T_HRY_TYPES As com.sap.bi.et.Communication.RRXWS.RRX_HRY_TYPESTable, ByRef I_T_MEM As com.sap.bi.et.Communication.RRXWS.RRX_MEMTable, ByRef I_T_PRPTYS As com.sap.bi.et.Communication.RRXWS.RRX_PROPERTIESTable, ByRef I_T_VAR As com.sap.bi.et.Communication.RRXWS.RRX_VARTable, ByRef E_T_MSG As W3HTMLTable) Implements IRRXWS.RRXWS_SAVE_VIEW_CreateTables
      I_T_ATR = New RRX_ATRTable()
      I_T_CEL = New RRX_CELTable()
      I_T_CON = New RRX_CONTable()
      I_T_DIM = New RRX_DIMTable()
      I_T_DRILL = New RRX_DRILLTable()
      I_T_FAC = New RRX_FACTable()
      I_T_HRY_TYPES = New RRX_HRY_TYPESTable()
      I_T_MEM = New RRX_MEMTable()
      I_T_PRPTYS = New RRX_PROPERTIESTable()
      I_T_VAR = New RRX_VARTable()
      E_T_MSG = New W3HTMLTable()
  End Sub

  ''' <summary>
  ''' Forwards in the same order as its signature. No output table is involved, and C_S_RETURN is
  ''' passed ByRef as the caller supplied it.
  ''' </summary>
  Public Sub RRXWS_SAVE_ITEM(ByRef I_ITEMID As System.String, ByRef I_VIEWID As System.String, ByRef I_WBID As System.String, ByRef C_S_RETURN As com.sap.bi.et.Communication.RRXWS.BAPIRET2, ByRef I_T_CUSTOM_ATR As com.sap.bi.et.Communication.RRXWS.BAPICONTENTable, ByRef I_T_NAMED_ATR As com.sap.bi.et.Communication.RRXWS.RRXWS_RENDER_ATRTable) Implements IRRXWS.RRXWS_SAVE_ITEM
      Me.pFUGR.RRXWS_SAVE_ITEM(I_ITEMID, I_VIEWID, I_WBID, C_S_RETURN, I_T_CUSTOM_ATR, I_T_NAMED_ATR)
  End Sub

  ''' <summary>
  ''' Identical to the plain form: the only tables are inputs, so nothing is allocated before the
  ''' call.
  ''' </summary>
  Public Sub RRXWS_SAVE_ITEM_CreateET(ByRef I_ITEMID As System.String, ByRef I_VIEWID As System.String, ByRef I_WBID As System.String, ByRef C_S_RETURN As com.sap.bi.et.Communication.RRXWS.BAPIRET2, ByRef I_T_CUSTOM_ATR As com.sap.bi.et.Communication.RRXWS.BAPICONTENTable, ByRef I_T_NAMED_ATR As com.sap.bi.et.Communication.RRXWS.RRXWS_RENDER_ATRTable) Implements IRRXWS.RRXWS_SAVE_ITEM_CreateET
      Me.pFUGR.RRXWS_SAVE_ITEM(I_ITEMID, I_VIEWID, I_WBID, C_S_RETURN, I_T_CUSTOM_ATR, I_T_NAMED_ATR)
  End Sub

  ''' <summary>
  ''' Makes no call; gives the caller two new empty attribute tables for the input side of the save.
  ''' </summary>
  Public Sub RRXWS_SAVE_ITEM_CreateTables(ByRef I_T_CUSTOM_ATR As com.sap.bi.et.Communication.RRXWS.BAPICONTENTable, ByRef I_T_NAMED_ATR As com.sap.bi.et.Communication.RRXWS.RRXWS_RENDER_ATRTable) Implements IRRXWS.RRXWS_SAVE_ITEM_CreateTables
      I_T_CUSTOM_ATR = New BAPICONTENTable()
      I_T_NAMED_ATR = New RRXWS_RENDER_ATRTable()
  End Sub

  ''' <summary>
  ''' Forwards in signature order. I_OBJVERS is passed through as a plain string and not checked
  ''' here.
  ''' </summary>
  Public Sub RRXWS_LOAD_VIEW(ByRef I_OBJVERS As System.String, ByRef I_VIEWID As System.String, ByRef I_WBID As System.String, ByRef C_S_RETURN As com.sap.bi.et.Communication.RRXWS.BAPIRET2, ByRef E_T_ATR As com.sap.bi.et.Communication.RRXWS.RRX_ATRTable, ByRef E_T_CEL As com.sap.bi.et.Communication.RRXWS.RRX_CELTable, ByRef E_T_CON As com.sap.bi.et.Communication.RRXWS.RRX_CONTable, ByRef E_T_DIM As com.sap.bi.et.Communication.RRXWS.RRX_DIMTable, ByRef E_T_FAC As com.sap.bi.et.Communication.RRXWS.RRX_FACTable, ByRef E_T_HRY_TYPES As com.sap.bi.et.Communication.RRXWS.RRX_HRY_TYPESTable, ByRef E_T_MEM As com.sap.bi.et.Communication.RRXWS.RRX_MEMTable, ByRef E_T_PRPTYS As com.sap.bi.et.Communication.RRXWS.RRX_PROPERTIESTable, ByRef E_T_VAR As com.sap.bi.et.Communication.RRXWS.RRX_VARTable) Implements IRRXWS.RRXWS_LOAD_VIEW
      Me.pFUGR.RRXWS_LOAD_VIEW(I_OBJVERS, I_VIEWID, I_WBID, C_S_RETURN, E_T_ATR, E_T_CEL, E_T_CON, E_T_DIM, E_T_FAC, E_T_HRY_TYPES, E_T_MEM, E_T_PRPTYS, E_T_VAR)
  End Sub

  ''' <summary>
  ''' Replaces all nine output tables before the call. C_S_RETURN is not reset, so any content the
  ''' caller left in it reaches the generated member.
  ''' </summary>
  Public Sub RRXWS_LOAD_VIEW_CreateET(ByRef I_OBJVERS As System.String, ByRef I_VIEWID As System.String, ByRef I_WBID As System.String, ByRef C_S_RETURN As com.sap.bi.et.Communication.RRXWS.BAPIRET2, ByRef E_T_ATR As com.sap.bi.et.Communication.RRXWS.RRX_ATRTable, ByRef E_T_CEL As com.sap.bi.et.Communication.RRXWS.RRX_CELTable, ByRef E_T_CON As com.sap.bi.et.Communication.RRXWS.RRX_CONTable, ByRef E_T_DIM As com.sap.bi.et.Communication.RRXWS.RRX_DIMTable, ByRef E_T_FAC As com.sap.bi.et.Communication.RRXWS.RRX_FACTable, ByRef E_T_HRY_TYPES As com.sap.bi.et.Communication.RRXWS.RRX_HRY_TYPESTable, ByRef E_T_MEM As com.sap.bi.et.Communication.RRXWS.RRX_MEMTable, ByRef E_T_PRPTYS As com.sap.bi.et.Communication.RRXWS.RRX_PROPERTIESTable, ByRef E_T_VAR As com.sap.bi.et.Communication.RRXWS.RRX_VARTable) Implements IRRXWS.RRXWS_LOAD_VIEW_CreateET
      E_T_ATR = New RRX_ATRTable()
      E_T_CEL = New RRX_CELTable()
      E_T_CON = New RRX_CONTable()
      E_T_DIM = New RRX_DIMTable()
      E_T_FAC = New RRX_FACTable()
      E_T_HRY_TYPES = New RRX_HRY_TYPESTable()
      E_T_MEM = New RRX_MEMTable()
      E_T_PRPTYS = New RRX_PROPERTIESTable()
      E_T_VAR = New RRX_VARTable()
      Me.pFUGR.RRXWS_LOAD_VIEW(I_OBJVERS, I_VIEWID, I_WBID, C_S_RETURN, E_T_ATR, E_T_CEL, E_T_CON, E_T_DIM, E_T_FAC, E_T_HRY_TYPES, E_T_MEM, E_T_PRPTYS, E_T_VAR)
  End Sub

  ''' <summary>
  ''' Makes no call; allocates the same nine tables as the CreateET form.
  ''' </summary>
  Public Sub RRXWS_LOAD_VIEW_CreateTables(ByRef E_T_ATR As com.sap.bi.et.Communication.RRXWS.RRX_ATRTable, ByRef E_T_CEL As com.sap.bi.et.Communication.RRXWS.RRX_CELTable, ByRef E_T_CON As com.sap.bi.et.Communication.RRXWS.RRX_CONTable, ByRef E_T_DIM As com.sap.bi.et.Communication.RRXWS.RRX_DIMTable, ByRef E_T_FAC As com.sap.bi.et.Communication.RRXWS.RRX_FACTable, ByRef E_T_HRY_TYPES As com.sap.bi.et.Communication.RRXWS.RRX_HRY_TYPESTable, ByRef E_T_MEM As com.sap.bi.et.Communication.RRXWS.RRX_MEMTable, ByRef E_T_PRPTYS As com.sap.bi.et.Communication.RRXWS.RRX_PROPERTIESTable, ByRef E_T_VAR As com.sap.bi.et.Communication.RRXWS.RRX_VARTable) Implements IRRXWS.RRXWS_LOAD_VIEW_CreateTables
      E_T_ATR = New RRX_ATRTable()
      E_T_CEL = New RRX_CELTable()
      E_T_CON = New RRX_CONTable()
      E_T_DIM = New RRX_DIMTable()
      E_T_FAC = New RRX_FACTable()
      E_T_HRY_TYPES = New RRX_HRY_TYPESTable()
      E_T_MEM = New RRX_MEMTable()
      E_T_PRPTYS = New RRX_PROPERTIESTable()
      E_T_VAR = New RRX_VARTable()
  End Sub

  ''' <summary>
  ''' Forwards five strings and the integer E_RETURN in signature order. Because the strings share
  ''' one type, their order has to match the generated parameter list exactly.
  ''' </summary>
  Public Sub RRXWS_PUBLISH_OBJECT(ByRef I_EXTMODUL As System.String, ByRef I_ITSTYPE As System.String, ByRef I_MODULPOOL As System.String, ByRef I_SERVICE As System.String, ByRef I_THEME As System.String, ByRef E_RETURN As System.Int32) Implements IRRXWS.RRXWS_PUBLISH_OBJECT
      Me.pFUGR.RRXWS_PUBLISH_OBJECT(I_EXTMODUL, I_ITSTYPE, I_MODULPOOL, I_SERVICE, I_THEME, E_RETURN)
  End Sub

  ''' <summary>
  ''' This operation has no table parameters, so there is nothing to allocate and the call is the
  ''' same as the plain form.
  ''' </summary>
  Public Sub RRXWS_PUBLISH_OBJECT_CreateET(ByRef I_EXTMODUL As System.String, ByRef I_ITSTYPE As System.String, ByRef I_MODULPOOL As System.String, ByRef I_SERVICE As System.String, ByRef I_THEME As System.String, ByRef E_RETURN As System.Int32) Implements IRRXWS.RRXWS_PUBLISH_OBJECT_CreateET
      Me.pFUGR.RRXWS_PUBLISH_OBJECT(I_EXTMODUL, I_ITSTYPE, I_MODULPOOL, I_SERVICE, I_THEME, E_RETURN)
  End Sub

  ''' <summary>
  ''' Empty body: the operation takes no table parameters, so there is nothing to allocate.
  ''' </summary>
  Public Sub RRXWS_PUBLISH_OBJECT_CreateTables() Implements IRRXWS.RRXWS_PUBLISH_OBJECT_CreateTables
  End Sub

  ''' <summary>
  ''' Forwards in signature order across twenty table parameters. Three of them share
  ''' RRX_AXIS_DATATable and two share RRX_ATTR_DATATable, so swapping columns, rows or slicer still
  ''' compiles and misroutes data. Keep these positions aligned with the generated parameter list.
  ''' </summary>
  Public Sub RRXWS_GET_RENDERER_INPUT_FLAT(ByRef I_ITEMID As System.String, ByRef I_PAGENO As System.String, ByRef E_FORCE_STATEFULL As System.String, ByRef E_T_ATR As com.sap.bi.et.Communication.RRXWS.RRX_ATRTable, ByRef E_T_ATTR_DATA_COLUMNS As com.sap.bi.et.Communication.RRXWS.RRX_ATTR_DATATable, ByRef E_T_ATTR_DATA_ROWS As com.sap.bi.et.Communication.RRXWS.RRX_ATTR_DATATable, ByRef E_T_AXIS_ATTRS As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_ATTRSTable, ByRef E_T_AXIS_CHARS As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_CHARSTable, ByRef E_T_AXIS_DATA_COLUMNS As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_ROWS As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_SLICER As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_DATATable, ByRef E_T_AXIS_INFO As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_INFOTable, ByRef E_T_CEL As com.sap.bi.et.Communication.RRXWS.RRX_CELTable, ByRef E_T_CELL_DATA As com.sap.bi.et.Communication.RRXWS.BAPI6111CDTable, ByRef E_T_CON As com.sap.bi.et.Communication.RRXWS.RRX_CONTable, ByRef E_T_CUSTOM_ATR As com.sap.bi.et.Communication.RRXWS.BAPICONTENTable, ByRef E_T_DIM As com.sap.bi.et.Communication.RRXWS.RRX_DIMTable, ByRef E_T_FAC As com.sap.bi.et.Communication.RRXWS.RRX_FACTable, ByRef E_T_HRY_TYPES As com.sap.bi.et.Communication.RRXWS.RRX_HRY_TYPESTable, ByRef E_T_MEM As com.sap.bi.et.Communication.RRXWS.RRX_MEMTable, ByRef E_T_NAMED_ATR As com.sap.bi.et.Communication.RRXWS.RRXWS_RENDER_ATRTable, ByRef E_T_PRPTYS As com.sap.bi.et.Communication.RRXWS.RRX_PROPERTIESTable, ByRef E_T_VAR As com.sap.bi.et.Communication.RRXWS.RRX_VARTable) Implements IRRXWS.RRXWS_GET_RENDERER_INPUT_FLAT
      Me.pFUGR.RRXWS_GET_RENDERER_INPUT_FLAT(I_ITEMID, I_PAGENO, E_FORCE_STATEFULL, E_T_ATR, E_T_ATTR_DATA_COLUMNS, E_T_ATTR_DATA_ROWS, E_T_AXIS_ATTRS, E_T_AXIS_CHARS, E_T_AXIS_DATA_COLUMNS, E_T_AXIS_DATA_ROWS, E_T_AXIS_DATA_SLICER, E_T_AXIS_INFO, E_T_CEL, E_T_CELL_DATA, E_T_CON, E_T_CUSTOM_ATR, E_T_DIM, E_T_FAC, E_T_HRY_TYPES, E_T_MEM, E_T_NAMED_ATR, E_T_PRPTYS, E_T_VAR)
  End Sub

  ''' <summary>
  ''' Replaces all twenty output tables before the call. The string E_FORCE_STATEFULL is passed
  ''' through without being reset.
  ''' </summary>
  Public Sub RRXWS_GET_RENDERER_INPUT_FLAT_CreateET(ByRef I_ITEMID As System.String, ByRef I_PAGENO As System.String, ByRef E_FORCE_STATEFULL As System.String, ByRef E_T_ATR As com.sap.bi.et.Communication.RRXWS.RRX_ATRTable, ByRef E_T_ATTR_DATA_COLUMNS As com.sap.bi.et.Communication.RRXWS.RRX_ATTR_DATATable, ByRef E_T_ATTR_DATA_ROWS As com.sap.bi.et.Communication.RRXWS.RRX_ATTR_DATATable, ByRef E_T_AXIS_ATTRS As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_ATTRSTable, ByRef E_T_AXIS_CHARS As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_CHARSTable, ByRef E_T_AXIS_DATA_COLUMNS As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_ROWS As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_SLICER As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_DATATable, ByRef E_T_AXIS_INFO As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_INFOTable, ByRef E_T_CEL As com.sap.bi.et.Communication.RRXWS.RRX_CELTable, ByRef E_T_CELL_DATA As com.sap.bi.et.Communication.RRXWS.BAPI6111CDTable, ByRef E_T_CON As com.sap.bi.et.Communication.RRXWS.RRX_CONTable, ByRef E_T_CUSTOM_ATR As com.sap.bi.et.Communication.RRXWS.BAPICONTENTable, ByRef E_T_DIM As com.sap.bi.et.Communication.RRXWS.RRX_DIMTable, ByRef E_T_FAC As com.sap.bi.et.Communication.RRXWS.RRX_FACTable, ByRef E_T_HRY_TYPES As com.sap.bi.et.Communication.RRXWS.RRX_HRY_TYPESTable, ByRef E_T_MEM As com.sap.bi.et.Communication.RRXWS.RRX_MEMTable, ByRef E_T_NAMED_ATR As com.sap.bi.et.Communication.RRXWS.RRXWS_RENDER_ATRTable, ByRef E_T_PRPTYS As com.sap.bi.et.Communication.RRXWS.RRX_PROPERTIESTable, ByRef E_T_VAR As com.sap.bi.et.Communication.RRXWS.RRX_VARTable) Implements IRRXWS.RRXWS_GET_RENDERER_INPUT_FLAT_CreateET
      E_T_ATR = New RRX_ATRTable()
      E_T_ATTR_DATA_COLUMNS = New RRX_ATTR_DATATable()
      E_T_ATTR_DATA_ROWS = New RRX_ATTR_DATATable()
      E_T_AXIS_ATTRS = New RRX_AXIS_ATTRSTable()
      E_T_AXIS_CHARS = New RRX_AXIS_CHARSTable()
      E_T_AXIS_DATA_COLUMNS = New RRX_AXIS_DATATable()
      E_T_AXIS_DATA_ROWS = New RRX_AXIS_DATATable()
      E_T_AXIS_DATA_SLICER = New RRX_AXIS_DATATable()
      E_T_AXIS_INFO = New RRX_AXIS_INFOTable()
      E_T_CEL = New RRX_CELTable()
      E_T_CELL_DATA = New BAPI6111CDTable()
      E_T_CON = New RRX_CONTable()
      E_T_CUSTOM_ATR = New BAPICONTENTable()
      E_T_DIM = New RRX_DIMTable()
      E_T_FAC = New RRX_FACTable()
      E_T_HRY_TYPES = New RRX_HRY_TYPESTable()
      E_T_MEM = New RRX_MEMTable()
      E_T_NAMED_ATR = New RRXWS_RENDER_ATRTable()
      E_T_PRPTYS = New RRX_PROPERTIESTable()
      E_T_VAR = New RRX_VARTable()
      Me.pFUGR.RRXWS_GET_RENDERER_INPUT_FLAT(I_ITEMID, I_PAGENO, E_FORCE_STATEFULL, E_T_ATR, E_T_ATTR_DATA_COLUMNS, E_T_ATTR_DATA_ROWS, E_T_AXIS_ATTRS, E_T_AXIS_CHARS, E_T_AXIS_DATA_COLUMNS, E_T_AXIS_DATA_ROWS, E_T_AXIS_DATA_SLICER, E_T_AXIS_INFO, E_T_CEL, E_T_CELL_DATA, E_T_CON, E_T_CUSTOM_ATR, E_T_DIM, E_T_FAC, E_T_HRY_TYPES, E_T_MEM, E_T_NAMED_ATR, E_T_PRPTYS, E_T_VAR)
  End Sub

  ''' <summary>
  ''' Makes no call; allocates the same twenty tables as the CreateET form, in the same order.
  ''' </summary>
  Public Sub RRXWS_GET_RENDERER_INPUT_FLAT_CreateTables(ByRef E_T_ATR As com.sap.bi.et.Communication.RRXWS.RRX_ATRTable, ByRef E_T_ATTR_DATA_COLUMNS As com.sap.bi.et.Communication.RRXWS.RRX_ATTR_DATATable, ByRef E_T_ATTR_DATA_ROWS As com.sap.bi.et.Communication.RRXWS.RRX_ATTR_DATATable, ByRef E_T_AXIS_ATTRS As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_ATTRSTable, ByRef E_T_AXIS_CHARS As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_CHARSTable, ByRef E_T_AXIS_DATA_COLUMNS As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_ROWS As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_SLICER As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_DATATable, ByRef E_T_AXIS_INFO As com.sap.bi.et.Communication.RRXWS.RRX_AXIS_INFOTable, ByRef E_T_CEL As com.sap.bi.et.Communication.RRXWS.RRX_CELTable, ByRef E_T_CELL_DATA As com.sap.bi.et.Communication.RRXWS.BAPI6111CDTable, ByRef E_T_CON As com.sap.bi.et.Communication.RRXWS.RRX_CONTable, ByRef E_T_CUSTOM_ATR As com.sap.bi.et.Communication.RRXWS.BAPICONTENTable, ByRef E_T_DIM As com.sap.bi.et.Communication.RRXWS.RRX_DIMTable, ByRef E_T_FAC As com.sap.bi.et.Communication.RRXWS.RRX_FACTable, ByRef E_T_HRY_TYPES As com.sap.bi.et.Communication.RRXWS.RRX_HRY_TYPESTable, ByRef E_T_MEM As com.sap.bi.et.Communication.RRXWS.RRX_MEMTable, ByRef E_T_NAMED_ATR As com.sap.bi.et.Communication.RRXWS.RRXWS_RENDER_ATRTable, ByRef E_T_PRPTYS As com.sap.bi.et.Communication.RRXWS.RRX_PROPERTIESTable, ByRef E_T_VAR As com.sap.bi.et.Communication.RRXWS.RRX_VARTable) Implements IRRXWS.RRXWS_GET_RENDERER_INPUT_FLAT_CreateTables
      E_T_ATR = New RRX_ATRTable()
      E_T_ATTR_DATA_COLUMNS = New RRX_ATTR_DATATable()
      E_T_ATTR_DATA_ROWS = New RRX_ATTR_DATATable()
      E_T_AXIS_ATTRS = New RRX_AXIS_ATTRSTable()
      E_T_AXIS_CHARS = New RRX_AXIS_CHARSTable()
      E_T_AXIS_DATA_COLUMNS = New RRX_AXIS_DATATable()
      E_T_AXIS_DATA_ROWS = New RRX_AXIS_DATATable()
      E_T_AXIS_DATA_SLICER = New RRX_AXIS_DATATable()
      E_T_AXIS_INFO = New RRX_AXIS_INFOTable()
      E_T_CEL = New RRX_CELTable()
      E_T_CELL_DATA = New BAPI6111CDTable()
      E_T_CON = New RRX_CONTable()
      E_T_CUSTOM_ATR = New BAPICONTENTable()
      E_T_DIM = New RRX_DIMTable()
      E_T_FAC = New RRX_FACTable()
      E_T_HRY_TYPES = New RRX_HRY_TYPESTable()
      E_T_MEM = New RRX_MEMTable()
      E_T_NAMED_ATR = New RRXWS_RENDER_ATRTable()
      E_T_PRPTYS = New RRX_PROPERTIESTable()
      E_T_VAR = New RRX_VARTable()
  End Sub

  ''' <summary>
  ''' Moves E_SUBRC first and puts the output E_T_VERSION ahead of the input I_T_FOLDER, the reverse
  ''' of this signature's table order.
  ''' </summary>
  Public Sub RRXWS_MIME_EXPORT(ByRef E_SUBRC As System.Int32, ByRef I_T_FOLDER As com.sap.bi.et.Communication.RRXWS.RSZ_PUBL_MIME_EXPORTTable, ByRef E_T_VERSION As com.sap.bi.et.Communication.RRXWS.RSZ_PUBL_MIME_VERSIONTable) Implements IRRXWS.RRXWS_MIME_EXPORT
      Me.pFUGR.RRXWS_MIME_EXPORT(E_SUBRC, E_T_VERSION, I_T_FOLDER)
  End Sub

  ''' <summary>
  ''' Allocates only E_T_VERSION; I_T_FOLDER is the caller's table, passed as is.
  ''' </summary>
  Public Sub RRXWS_MIME_EXPORT_CreateET(ByRef E_SUBRC As System.Int32, ByRef I_T_FOLDER As com.sap.bi.et.Communication.RRXWS.RSZ_PUBL_MIME_EXPORTTable, ByRef E_T_VERSION As com.sap.bi.et.Communication.RRXWS.RSZ_PUBL_MIME_VERSIONTable) Implements IRRXWS.RRXWS_MIME_EXPORT_CreateET
      E_T_VERSION = New RSZ_PUBL_MIME_VERSIONTable()
      Me.pFUGR.RRXWS_MIME_EXPORT(E_SUBRC, E_T_VERSION, I_T_FOLDER)
  End Sub

  ''' <summary>
  ''' Makes no call; allocates both the input folder table and the output version table.
  ''' </summary>
  Public Sub RRXWS_MIME_EXPORT_CreateTables(ByRef I_T_FOLDER As com.sap.bi.et.Communication.RRXWS.RSZ_PUBL_MIME_EXPORTTable, ByRef E_T_VERSION As com.sap.bi.et.Communication.RRXWS.RSZ_PUBL_MIME_VERSIONTable) Implements IRRXWS.RRXWS_MIME_EXPORT_CreateTables
      I_T_FOLDER = New RSZ_PUBL_MIME_EXPORTTable()
      E_T_VERSION = New RSZ_PUBL_MIME_VERSIONTable()
  End Sub

  ''' <summary>
  ''' Puts E_T_RETURN ahead of the two input tables, while this signature lists it last. Unlike
  ''' RRXWS_SAVE_ITEM, results come back as a BAPIRET2Table rather than a single C_S_RETURN.
  ''' </summary>
  Public Sub RRXWS_SAVE_ITEM_I(ByRef I_ITEMID As System.String, ByRef I_VIEWID As System.String, ByRef I_WBID As System.String, ByRef I_T_CUSTOM_ATR As com.sap.bi.et.Communication.RRXWS.BAPICONTENTable, ByRef I_T_NAMED_ATR As com.sap.bi.et.Communication.RRXWS.RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As com.sap.bi.et.Communication.RRXWS.BAPIRET2Table) Implements IRRXWS.RRXWS_SAVE_ITEM_I
      Me.pFUGR.RRXWS_SAVE_ITEM_I(I_ITEMID, I_VIEWID, I_WBID, E_T_RETURN, I_T_CUSTOM_ATR, I_T_NAMED_ATR)
  End Sub

  ''' <summary>
  ''' Allocates only E_T_RETURN, so the call reports into a new table. The two input tables are the
  ''' caller's own.
  ''' </summary>
  Public Sub RRXWS_SAVE_ITEM_I_CreateET(ByRef I_ITEMID As System.String, ByRef I_VIEWID As System.String, ByRef I_WBID As System.String, ByRef I_T_CUSTOM_ATR As com.sap.bi.et.Communication.RRXWS.BAPICONTENTable, ByRef I_T_NAMED_ATR As com.sap.bi.et.Communication.RRXWS.RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As com.sap.bi.et.Communication.RRXWS.BAPIRET2Table) Implements IRRXWS.RRXWS_SAVE_ITEM_I_CreateET
      E_T_RETURN = New BAPIRET2Table()
      Me.pFUGR.RRXWS_SAVE_ITEM_I(I_ITEMID, I_VIEWID, I_WBID, E_T_RETURN, I_T_CUSTOM_ATR, I_T_NAMED_ATR)
  End Sub

  ''' <summary>
  ''' Makes no call; allocates the two input tables and E_T_RETURN.
  ''' </summary>
  Public Sub RRXWS_SAVE_ITEM_I_CreateTables(ByRef I_T_CUSTOM_ATR As com.sap.bi.et.Communication.RRXWS.BAPICONTENTable, ByRef I_T_NAMED_ATR As com.sap.bi.et.Communication.RRXWS.RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As com.sap.bi.et.Communication.RRXWS.BAPIRET2Table) Implements IRRXWS.RRXWS_SAVE_ITEM_I_CreateTables
      I_T_CUSTOM_ATR = New BAPICONTENTable()
      I_T_NAMED_ATR = New RRXWS_RENDER_ATRTable()
      E_T_RETURN = New BAPIRET2Table()
  End Sub

  ''' <summary>
  ''' Swaps E_T_ATTR_DEP ahead of E_T_ATTRIBUTE, the same swap as RRXWS_RENDERER_GET_I. Unlike that
  ''' form, it takes a publisher string, returns a single BAPIRET2 instead of a return table, and
  ''' has no fixed-value table.
  ''' </summary>
  Public Sub RRXWS_RENDERER_GET(ByRef I_PUBLISHER As String, ByRef E_RETURN As BAPIRET2, ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable) Implements IRRXWS.RRXWS_RENDERER_GET
      Me.pFUGR.RRXWS_RENDERER_GET(I_PUBLISHER, E_RETURN, E_T_ATTR_DEP, E_T_ATTRIBUTE, E_T_RENDERER)
  End Sub

  ''' <summary>
  ''' Allocates the three tables. E_RETURN is not reset and goes through as supplied.
  ''' </summary>
  Public Sub RRXWS_RENDERER_GET_CreateET(ByRef I_PUBLISHER As String, ByRef E_RETURN As BAPIRET2, ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable) Implements IRRXWS.RRXWS_RENDERER_GET_CreateET
      E_T_ATTRIBUTE = New RRXWS_ATTRIBUTETable()
      E_T_ATTR_DEP = New RRXWS_RENDERER_DEPTable()
      E_T_RENDERER = New RRXWS_RENDERERTable()
      Me.pFUGR.RRXWS_RENDERER_GET(I_PUBLISHER, E_RETURN, E_T_ATTR_DEP, E_T_ATTRIBUTE, E_T_RENDERER)
  End Sub

  ''' <summary>
  ''' Makes no call; allocates the same three tables as the CreateET form.
  ''' </summary>
  Public Sub RRXWS_RENDERER_GET_CreateTables(ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable) Implements IRRXWS.RRXWS_RENDERER_GET_CreateTables
      E_T_ATTRIBUTE = New RRXWS_ATTRIBUTETable()
      E_T_ATTR_DEP = New RRXWS_RENDERER_DEPTable()
      E_T_RENDERER = New RRXWS_RENDERERTable()
  End Sub

  ''' <summary>
  ''' Forwards in signature order. Compared with RRXWS_LOAD_ITEM_I, it also takes I_OBJVERS and
  ''' I_PUBLISHER and reports through C_S_RETURN rather than a return table.
  ''' </summary>
  Public Sub RRXWS_LOAD_ITEM(ByRef I_ITEMID As System.String, ByRef I_OBJVERS As System.String, ByRef I_PUBLISHER As System.String, ByRef I_VIEWID As System.String, ByRef I_WBID As System.String, ByRef C_S_RETURN As com.sap.bi.et.Communication.RRXWS.BAPIRET2, ByRef E_T_CUSTOM_ATR As com.sap.bi.et.Communication.RRXWS.BAPICONTENTable, ByRef E_T_RENDER_ATR As com.sap.bi.et.Communication.RRXWS.RRXWS_RENDER_ATRTable) Implements IRRXWS.RRXWS_LOAD_ITEM
      Me.pFUGR.RRXWS_LOAD_ITEM(I_ITEMID, I_OBJVERS, I_PUBLISHER, I_VIEWID, I_WBID, C_S_RETURN, E_T_CUSTOM_ATR, E_T_RENDER_ATR)
  End Sub

  ''' <summary>
  ''' Allocates both attribute tables. C_S_RETURN is passed through without being reset.
  ''' </summary>
  Public Sub RRXWS_LOAD_ITEM_CreateET(ByRef I_ITEMID As System.String, ByRef I_OBJVERS As System.String, ByRef I_PUBLISHER As System.String, ByRef I_VIEWID As System.String, ByRef I_WBID As System.String, ByRef C_S_RETURN As com.sap.bi.et.Communication.RRXWS.BAPIRET2, ByRef E_T_CUSTOM_ATR As com.sap.bi.et.Communication.RRXWS.BAPICONTENTable, ByRef E_T_RENDER_ATR As com.sap.bi.et.Communication.RRXWS.RRXWS_RENDER_ATRTable) Implements IRRXWS.RRXWS_LOAD_ITEM_CreateET
      E_T_CUSTOM_ATR = New BAPICONTENTable()
      E_T_RENDER_ATR = New RRXWS_RENDER_ATRTable()
      Me.pFUGR.RRXWS_LOAD_ITEM(I_ITEMID, I_OBJVERS, I_PUBLISHER, I_VIEWID, I_WBID, C_S_RETURN, E_T_CUSTOM_ATR, E_T_RENDER_ATR)
  End Sub

  ''' <summary>
  ''' Makes no call; allocates the same two tables as the CreateET form.
  ''' </summary>
  Public Sub RRXWS_LOAD_ITEM_CreateTables(ByRef E_T_CUSTOM_ATR As com.sap.bi.et.Communication.RRXWS.BAPICONTENTable, ByRef E_T_RENDER_ATR As com.sap.bi.et.Communication.RRXWS.RRXWS_RENDER_ATRTable) Implements IRRXWS.RRXWS_LOAD_ITEM_CreateTables
      E_T_CUSTOM_ATR = New BAPICONTENTable()
      E_T_RENDER_ATR = New RRXWS_RENDER_ATRTable()
  End Sub

  End Class
