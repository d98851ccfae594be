' Adapts the IRRXWS interface onto one shared BExGeneratedRRXWS object. Each interface method
' passes its ByRef arguments to the generated method of the same name, in the order that method
' expects, and hands any exception to BExRfcErrorHandling.ThrowBExRfcException. Each remote
' function comes in three forms. The plain form uses the tables the caller supplies. The _CreateET
' form first swaps the export tables for new empty ones and then calls. The _CreateTables form
' only allocates the function's tables and makes no call. The connection and the generated object
' are Shared fields, so every instance shares one destination, and SAPConnection must be assigned
' before the forwarding calls because its setter is where the generated object gets its
' NCoDestination.
Option Explicit On
Imports com.sap.bi.et.Communication.RRXWS
Imports SAP.Middleware.Connector
Public Class RRXWSrfc
    Implements IRRXWS

    ''' <summary>
    ''' Shared by all instances. It holds the connection last assigned through SAPConnection, or
    ''' Nothing before any assignment or after Nothing is assigned.
    ''' </summary>
    Private Shared mConnection As BExSAPConnection
    ''' <summary>
    ''' Created once when the class is first used and reused by every call on every instance. Its
    ''' NCoDestination is kept in step with mConnection only by the SAPConnection setter.
    ''' </summary>
    Private Shared mFUGR As New BExGeneratedRRXWS

    ''' <summary>
    ''' Every forwarding method reaches the generated object through this accessor rather than the
    ''' field, so a change in how that object is obtained needs to be made only here.
    ''' </summary>
    Private Function pFUGR() As BExGeneratedRRXWS
        Return mFUGR
    End Function


    ''' <summary>
    ''' Backed by Shared fields, so assigning it through any instance redirects the calls made
    ''' through all instances.
    ''' </summary>
    Public Property SAPConnection() As BExSAPConnection Implements IRRXWS.SAPConnection
        Get
            Return mConnection
        End Get
        Set(ByVal Value As BExSAPConnection)
            mConnection = Value
            ' Assigning Nothing clears the generated object's destination instead of reading
            ' NCoDestination from a null connection, which would raise a NullReferenceException.
            If (Value Is Nothing) Then
                mFUGR.NCoDestination = Nothing
            Else
                ' The destination is read once, at assignment time. No forwarding method reads
                ' mConnection again, so SAPConnection has to be reassigned if the connection's
                ' destination changes afterwards.
                mFUGR.NCoDestination = mConnection.NCoDestination
            End If
        End Set
    End Property


    ''' <summary>
    ''' Lets callers holding only the interface reach the shared Prepare; the effect is the same
    ''' whichever instance it is called on.
    ''' </summary>
    Public Sub InitPrepare() Implements IRRXWS.InitPrepare
        Prepare()
    End Sub


    Public Shared Sub Prepare()

        ' Works only on a local table: it is created, cleared and then goes out of scope, and
        ' neither mConnection nor mFUGR is touched.
        Dim lVarTable As RRX_VARTable
        lVarTable = New RRX_VARTable

        lVarTable.Clear()

    End Sub



    ''' <summary>
    ''' Plain form. The caller must pass the five tables already created, for instance by the
    ''' _CreateTables form. Because they are ByRef, whatever the generated call leaves in the
    ''' variables is what the caller sees.
    ''' </summary>
    Public Sub RRXWS_RENDERER_GET_I(ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_FIXVAL As RRXW1_FIXVALTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable, ByRef E_T_RETURN As BAPIRET2Table) Implements IRRXWS.RRXWS_RENDERER_GET_I
        Try

            ' E_T_ATTR_DEP goes ahead of E_T_ATTRIBUTE here, unlike this method's own list, to
            ' match the generated parameter order. The two tables have different types, so a
            ' mismatch would not compile.
            pFUGR().RRXWS_RENDERER_GET_I(E_T_ATTR_DEP, E_T_ATTRIBUTE, E_T_FIXVAL, E_T_RENDERER, E_T_RETURN)

        Catch ex As Exception
            ' Every Exception is caught regardless of type and passed to
            ' BExRfcErrorHandling.ThrowBExRfcException. The same guard wraps each forwarding call
            ' in this class, and the ByRef outputs keep whatever state the failed call left in
            ' them.
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    ''' <summary>
    ''' _CreateET form. All five export tables are replaced with new empty ones before the call, so
    ''' any tables the caller passed in are dropped and the caller's variables end up pointing at
    ''' the tables this call filled.
    ''' </summary>
    Public Sub RRXWS_RENDERER_GET_I_CreateET(ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_FIXVAL As RRXW1_FIXVALTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable, ByRef E_T_RETURN As BAPIRET2Table) Implements IRRXWS.RRXWS_RENDERER_GET_I_CreateET
        E_T_ATTRIBUTE = New RRXWS_ATTRIBUTETable
        E_T_ATTR_DEP = New RRXWS_RENDERER_DEPTable
        E_T_FIXVAL = New RRXW1_FIXVALTable
        E_T_RENDERER = New RRXWS_RENDERERTable
        E_T_RETURN = New BAPIRET2Table

        Try

            ' Uses the same argument order as the plain form; keep both in step with the generated
            ' signature.
            pFUGR().RRXWS_RENDERER_GET_I(E_T_ATTR_DEP, E_T_ATTRIBUTE, E_T_FIXVAL, E_T_RENDERER, E_T_RETURN)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    ''' <summary>
    ''' _CreateTables form. It allocates the same five tables but makes no remote call, giving the
    ''' caller empty tables to pass into the plain form.
    ''' </summary>
    Public Sub RRXWS_RENDERER_GET_I_CreateTables(ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_FIXVAL As RRXW1_FIXVALTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable, ByRef E_T_RETURN As BAPIRET2Table) Implements IRRXWS.RRXWS_RENDERER_GET_I_CreateTables
        E_T_ATTRIBUTE = New RRXWS_ATTRIBUTETable
        E_T_ATTR_DEP = New RRXWS_RENDERER_DEPTable
        E_T_FIXVAL = New RRXW1_FIXVALTable
        E_T_RENDERER = New RRXWS_RENDERERTable
        E_T_RETURN = New BAPIRET2Table
    End Sub



    ''' <summary>
    ''' C_S_RETURN is a single BAPIRET2 structure, not a table, passed ByRef in both directions.
    ''' E_T_HTML must already exist in this plain form.
    ''' </summary>
    Public Sub RRXWS_GET_ITEM_TAG(ByRef I_ITEMID As String, ByRef I_ITEM_NAME As String, ByRef I_VIEWID As String, ByRef I_VIEW_NAME As String, ByRef I_WBID_ITEM As String, ByRef I_WBID_VIEW As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_HTML As W3HTMLTable) Implements IRRXWS.RRXWS_GET_ITEM_TAG
        Try

            ' I_ITEM_NAME goes before I_ITEMID and I_VIEW_NAME before I_VIEWID to match the
            ' generated parameter list. All four are Strings, so the compiler accepts a swapped
            ' pair and only position keeps each value in the right parameter.
            pFUGR().RRXWS_GET_ITEM_TAG(I_ITEM_NAME, I_ITEMID, I_VIEW_NAME, I_VIEWID, I_WBID_ITEM, I_WBID_VIEW, C_S_RETURN, E_T_HTML)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_GET_ITEM_TAG_CreateET(ByRef I_ITEMID As String, ByRef I_ITEM_NAME As String, ByRef I_VIEWID As String, ByRef I_VIEW_NAME As String, ByRef I_WBID_ITEM As String, ByRef I_WBID_VIEW As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_HTML As W3HTMLTable) Implements IRRXWS.RRXWS_GET_ITEM_TAG_CreateET
        ' Only the HTML output table is recreated. C_S_RETURN reaches the generated call as the
        ' caller supplied it.
        E_T_HTML = New W3HTMLTable

        Try

            pFUGR().RRXWS_GET_ITEM_TAG(I_ITEM_NAME, I_ITEMID, I_VIEW_NAME, I_VIEWID, I_WBID_ITEM, I_WBID_VIEW, C_S_RETURN, E_T_HTML)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    ''' <summary>
    ''' Allocates only E_T_HTML, the one table in this function's interface; the strings and
    ''' C_S_RETURN are not part of this form.
    ''' </summary>
    Public Sub RRXWS_GET_ITEM_TAG_CreateTables(ByRef E_T_HTML As W3HTMLTable) Implements IRRXWS.RRXWS_GET_ITEM_TAG_CreateTables
        E_T_HTML = New W3HTMLTable
    End Sub



    ''' <summary>
    ''' E_SUBRC is an Integer passed ByRef, so the code the generated call sets is written back into
    ''' the caller's variable.
    ''' </summary>
    Public Sub RRXWS_WEBPUBGETF4(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSWEBPUB_S_PARAMETERTable, ByRef E_T_CHAVT As RSWEBPUB_S_ATR_F4Table, ByRef E_T_HTML As W3HTMLTable) Implements IRRXWS.RRXWS_WEBPUBGETF4
        Try

            ' The generated method takes E_SUBRC and the two output tables first and I_T_PARAMS
            ' last, whereas this interface puts I_T_PARAMS second. The table types differ, so a
            ' misplaced table fails to compile.
            pFUGR().RRXWS_WEBPUBGETF4(E_SUBRC, E_T_CHAVT, E_T_HTML, I_T_PARAMS)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_WEBPUBGETF4_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSWEBPUB_S_PARAMETERTable, ByRef E_T_CHAVT As RSWEBPUB_S_ATR_F4Table, ByRef E_T_HTML As W3HTMLTable) Implements IRRXWS.RRXWS_WEBPUBGETF4_CreateET
        ' Only the two export tables are recreated. I_T_PARAMS is left as supplied, because it
        ' carries the caller's input into the call.
        E_T_CHAVT = New RSWEBPUB_S_ATR_F4Table
        E_T_HTML = New W3HTMLTable

        Try

            pFUGR().RRXWS_WEBPUBGETF4(E_SUBRC, E_T_CHAVT, E_T_HTML, I_T_PARAMS)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    ''' <summary>
    ''' Unlike the _CreateET form, this also creates an empty I_T_PARAMS, which the caller fills
    ''' before making the plain call.
    ''' </summary>
    Public Sub RRXWS_WEBPUBGETF4_CreateTables(ByRef I_T_PARAMS As RSWEBPUB_S_PARAMETERTable, ByRef E_T_CHAVT As RSWEBPUB_S_ATR_F4Table, ByRef E_T_HTML As W3HTMLTable) Implements IRRXWS.RRXWS_WEBPUBGETF4_CreateTables
        I_T_PARAMS = New RSWEBPUB_S_PARAMETERTable
        E_T_CHAVT = New RSWEBPUB_S_ATR_F4Table
        E_T_HTML = New W3HTMLTable
    End Sub



    Public Sub RRXWS_GET_ITEM_TAG_I(ByRef I_ITEMID As String, ByRef I_ITEM_NAME As String, ByRef I_VIEWID As String, ByRef I_VIEW_NAME As String, ByRef I_WBID_ITEM As String, ByRef I_WBID_VIEW As String, ByRef E_T_ITEM As W3HTMLTable) Implements IRRXWS.RRXWS_GET_ITEM_TAG_I
        Try

            ' Reorders the four id and name Strings the same way as RRXWS_GET_ITEM_TAG, so the
            ' same position rule applies. This variant returns its result in E_T_ITEM and has no
            ' C_S_RETURN.
            pFUGR().RRXWS_GET_ITEM_TAG_I(I_ITEM_NAME, I_ITEMID, I_VIEW_NAME, I_VIEWID, I_WBID_ITEM, I_WBID_VIEW, E_T_ITEM)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_GET_ITEM_TAG_I_CreateET(ByRef I_ITEMID As String, ByRef I_ITEM_NAME As String, ByRef I_VIEWID As String, ByRef I_VIEW_NAME As String, ByRef I_WBID_ITEM As String, ByRef I_WBID_VIEW As String, ByRef E_T_ITEM As W3HTMLTable) Implements IRRXWS.RRXWS_GET_ITEM_TAG_I_CreateET
        ' E_T_ITEM is the only table recreated; the six input Strings pass through unchanged.
        E_T_ITEM = New W3HTMLTable

        Try

            pFUGR().RRXWS_GET_ITEM_TAG_I(I_ITEM_NAME, I_ITEMID, I_VIEW_NAME, I_VIEWID, I_WBID_ITEM, I_WBID_VIEW, E_T_ITEM)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_GET_ITEM_TAG_I_CreateTables(ByRef E_T_ITEM As W3HTMLTable) Implements IRRXWS.RRXWS_GET_ITEM_TAG_I_CreateTables
        ' Allocation only, with no call; the result is an empty E_T_ITEM for the plain form.
        E_T_ITEM = New W3HTMLTable
    End Sub



    ''' <summary>
    ''' C_T_PARAMS is this function's only table and is passed ByRef exactly as the caller gives it,
    ''' in both directions.
    ''' </summary>
    Public Sub RRXWS_WEB_PUB_GET_F4_LIST(ByRef E_SUBRC As Integer, ByRef C_T_PARAMS As RRXWS_S_F4_LISTTable) Implements IRRXWS.RRXWS_WEB_PUB_GET_F4_LIST
        Try

            pFUGR().RRXWS_WEB_PUB_GET_F4_LIST(E_SUBRC, C_T_PARAMS)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_WEB_PUB_GET_F4_LIST_CreateET(ByRef E_SUBRC As Integer, ByRef C_T_PARAMS As RRXWS_S_F4_LISTTable) Implements IRRXWS.RRXWS_WEB_PUB_GET_F4_LIST_CreateET

        ' This _CreateET form allocates nothing, because the function's only table, C_T_PARAMS,
        ' also carries input. Its body therefore behaves exactly like the plain form.
        Try

            pFUGR().RRXWS_WEB_PUB_GET_F4_LIST(E_SUBRC, C_T_PARAMS)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_WEB_PUB_GET_F4_LIST_CreateTables(ByRef C_T_PARAMS As RRXWS_S_F4_LISTTable) Implements IRRXWS.RRXWS_WEB_PUB_GET_F4_LIST_CreateTables
        ' Gives the caller an empty C_T_PARAMS to fill before either call form.
        C_T_PARAMS = New RRXWS_S_F4_LISTTable
    End Sub



    Public Sub RRXWS_LOAD_ITEM_I(ByRef I_ITEMID As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As BAPIRET2Table) Implements IRRXWS.RRXWS_LOAD_ITEM_I
        Try

            ' Arguments pass in their declared order, so no reordering has to be kept in step
            ' here.
            pFUGR().RRXWS_LOAD_ITEM_I(I_ITEMID, I_VIEWID, I_WBID, E_T_CUSTOM_ATR, E_T_RENDER_ATR, E_T_RETURN)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_LOAD_ITEM_I_CreateET(ByRef I_ITEMID As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As BAPIRET2Table) Implements IRRXWS.RRXWS_LOAD_ITEM_I_CreateET
        ' Recreates all three export tables, including the BAPIRET2 table that carries this
        ' variant's messages.
        E_T_CUSTOM_ATR = New BAPICONTENTable
        E_T_RENDER_ATR = New RRXWS_RENDER_ATRTable
        E_T_RETURN = New BAPIRET2Table

        Try

            pFUGR().RRXWS_LOAD_ITEM_I(I_ITEMID, I_VIEWID, I_WBID, E_T_CUSTOM_ATR, E_T_RENDER_ATR, E_T_RETURN)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_LOAD_ITEM_I_CreateTables(ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As BAPIRET2Table) Implements IRRXWS.RRXWS_LOAD_ITEM_I_CreateTables
        ' Same three tables as the _CreateET form; there are no import tables to allocate.
        E_T_CUSTOM_ATR = New BAPICONTENTable
        E_T_RENDER_ATR = New RRXWS_RENDER_ATRTable
        E_T_RETURN = New BAPIRET2Table
    End Sub



    ''' <summary>
    ''' Ten import tables describe the view to be saved, together with five input Strings.
    ''' C_S_RETURN, E_SUBRC and E_T_MSG come back to the caller ByRef.
    ''' </summary>
    Public Sub RRXWS_SAVE_VIEW(ByRef I_DESCRIPTION As String, ByRef I_OVERWRITE As String, ByRef I_VIEWID As String, ByRef I_VIEWIDGLOBAL As String, ByRef I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_SUBRC As Integer, ByRef I_T_ATR As RRX_ATRTable, ByRef I_T_CEL As RRX_CELTable, ByRef I_T_CON As RRX_CONTable, ByRef I_T_DIM As RRX_DIMTable, ByRef I_T_DRILL As RRX_DRILLTable, ByRef I_T_FAC As RRX_FACTable, ByRef I_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef I_T_MEM As RRX_MEMTable, ByRef I_T_PRPTYS As RRX_PROPERTIESTable, ByRef I_T_VAR As RRX_VARTable, ByRef E_T_MSG As W3HTMLTable) Implements IRRXWS.RRXWS_SAVE_VIEW
        Try

            ' E_T_MSG moves from last place to right after E_SUBRC, ahead of the ten import
            ' tables. The five leading Strings keep their declared order, so their positions still
            ' matter.
            pFUGR().RRXWS_SAVE_VIEW(I_DESCRIPTION, I_OVERWRITE, I_VIEWID, I_VIEWIDGLOBAL, I_WBID, C_S_RETURN, E_SUBRC, E_T_MSG, I_T_ATR, I_T_CEL, I_T_CON, I_T_DIM, I_T_DRILL, I_T_FAC, I_T_HRY_TYPES, I_T_MEM, I_T_PRPTYS, I_T_VAR)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_SAVE_VIEW_CreateET(ByRef I_DESCRIPTION As String, ByRef I_OVERWRITE As String, ByRef I_VIEWID As String, ByRef I_VIEWIDGLOBAL As String, ByRef I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_SUBRC As Integer, ByRef I_T_ATR As RRX_ATRTable, ByRef I_T_CEL As RRX_CELTable, ByRef I_T_CON As RRX_CONTable, ByRef I_T_DIM As RRX_DIMTable, ByRef I_T_DRILL As RRX_DRILLTable, ByRef I_T_FAC As RRX_FACTable, ByRef I_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef I_T_MEM As RRX_MEMTable, ByRef I_T_PRPTYS As RRX_PROPERTIESTable, ByRef I_T_VAR As RRX_VARTable, ByRef E_T_MSG As W3HTMLTable) Implements IRRXWS.RRXWS_SAVE_VIEW_CreateET
        ' Only E_T_MSG is recreated. The ten import tables must come from the caller, typically
        ' allocated by _CreateTables and then filled.
        E_T_MSG = New W3HTMLTable

        Try

            pFUGR().RRXWS_SAVE_VIEW(I_DESCRIPTION, I_OVERWRITE, I_VIEWID, I_VIEWIDGLOBAL, I_WBID, C_S_RETURN, E_SUBRC, E_T_MSG, I_T_ATR, I_T_CEL, I_T_CON, I_T_DIM, I_T_DRILL, I_T_FAC, I_T_HRY_TYPES, I_T_MEM, I_T_PRPTYS, I_T_VAR)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_SAVE_VIEW_CreateTables(ByRef I_T_ATR As RRX_ATRTable, ByRef I_T_CEL As RRX_CELTable, ByRef I_T_CON As RRX_CONTable, ByRef I_T_DIM As RRX_DIMTable, ByRef I_T_DRILL As RRX_DRILLTable, ByRef I_T_FAC As RRX_FACTable, ByRef I_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef I_T_MEM As RRX_MEMTable, ByRef I_T_PRPTYS As RRX_PROPERTIESTable, ByRef I_T_VAR As RRX_VARTable, ByRef E_T_MSG As W3HTMLTable) Implements IRRXWS.RRXWS_SAVE_VIEW_CreateTables
        ' Allocates all ten import tables plus E_T_MSG, eleven in total, and makes no call.
        I_T_ATR = New RRX_ATRTable
        I_T_CEL = New RRX_CELTable
        I_T_CON = New RRX_CONTable
        I_T_DIM = New RRX_DIMTable
        I_T_DRILL = New RRX_DRILLTable
        I_T_FAC = New RRX_FACTable
        I_T_HRY_TYPES = New RRX_HRY_TYPESTable
        I_T_MEM = New RRX_MEMTable
        I_T_PRPTYS = New RRX_PROPERTIESTable
        I_T_VAR = New RRX_VARTable
        E_T_MSG = New W3HTMLTable
    End Sub



    ''' <summary>
    ''' Returns messages through the single C_S_RETURN structure, whereas RRXWS_SAVE_ITEM_I returns
    ''' a BAPIRET2 table.
    ''' </summary>
    Public Sub RRXWS_SAVE_ITEM(ByRef I_ITEMID As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef I_T_CUSTOM_ATR As BAPICONTENTable, ByRef I_T_NAMED_ATR As RRXWS_RENDER_ATRTable) Implements IRRXWS.RRXWS_SAVE_ITEM
        Try

            pFUGR().RRXWS_SAVE_ITEM(I_ITEMID, I_VIEWID, I_WBID, C_S_RETURN, I_T_CUSTOM_ATR, I_T_NAMED_ATR)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_SAVE_ITEM_CreateET(ByRef I_ITEMID As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef I_T_CUSTOM_ATR As BAPICONTENTable, ByRef I_T_NAMED_ATR As RRXWS_RENDER_ATRTable) Implements IRRXWS.RRXWS_SAVE_ITEM_CreateET

        ' This function has no export table, so this form allocates nothing and runs the same call
        ' as the plain form.
        Try

            pFUGR().RRXWS_SAVE_ITEM(I_ITEMID, I_VIEWID, I_WBID, C_S_RETURN, I_T_CUSTOM_ATR, I_T_NAMED_ATR)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_SAVE_ITEM_CreateTables(ByRef I_T_CUSTOM_ATR As BAPICONTENTable, ByRef I_T_NAMED_ATR As RRXWS_RENDER_ATRTable) Implements IRRXWS.RRXWS_SAVE_ITEM_CreateTables
        ' Creates the two import tables that the caller fills before either call form.
        I_T_CUSTOM_ATR = New BAPICONTENTable
        I_T_NAMED_ATR = New RRXWS_RENDER_ATRTable
    End Sub



    ''' <summary>
    ''' Several Strings travel in each direction. I_T_PARAMS is input, and E_T_CHAVT, E_T_HTML,
    ''' E_T_MESSAGE and the E_ Strings are outputs written back through ByRef.
    ''' </summary>
    Public Sub RRXWS_WEBPUBGETVH(ByRef I_CONTEXTXML As String, ByRef I_OBJECTXML As String, ByRef I_PARAMMETADATA As RSZWMD_X_ITEMPARAM, ByRef I_PARAMXPATH As String, ByRef I_TMPLID As String, ByRef E_MESSAGES As String, ByRef E_RESULT As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSWEBPUB_T_PARAMETER, ByRef E_T_CHAVT As RSWEBPUB_T_ATR_F4, ByRef E_T_HTML As RRXW3THTML, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_MAX_MESSAGE_TYPE As String) Implements IRRXWS.RRXWS_WEBPUBGETVH
        Try

            ' E_MAX_MESSAGE_TYPE, declared last here, goes sixth to the generated method, after
            ' I_TMPLID and ahead of E_MESSAGES and E_RESULT. All four are Strings, so a shift
            ' among them still compiles, and only position keeps each value in its parameter.
            pFUGR().RRXWS_WEBPUBGETVH(I_CONTEXTXML, I_OBJECTXML, I_PARAMMETADATA, I_PARAMXPATH, I_TMPLID, E_MAX_MESSAGE_TYPE, E_MESSAGES, E_RESULT, E_SUBRC, E_T_CHAVT, E_T_HTML, E_T_MESSAGE, I_T_PARAMS)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_WEBPUBGETVH_CreateET(ByRef I_CONTEXTXML As String, ByRef I_OBJECTXML As String, ByRef I_PARAMMETADATA As RSZWMD_X_ITEMPARAM, ByRef I_PARAMXPATH As String, ByRef I_TMPLID As String, ByRef E_MESSAGES As String, ByRef E_RESULT As String, ByRef E_SUBRC As Integer, ByRef I_T_PARAMS As RSWEBPUB_T_PARAMETER, ByRef E_T_CHAVT As RSWEBPUB_T_ATR_F4, ByRef E_T_HTML As RRXW3THTML, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_MAX_MESSAGE_TYPE As String) Implements IRRXWS.RRXWS_WEBPUBGETVH_CreateET
        ' Recreates the three export tables. I_T_PARAMS keeps the caller's input, and the E_
        ' Strings and E_SUBRC are not reset.
        E_T_CHAVT = New RSWEBPUB_T_ATR_F4
        E_T_HTML = New RRXW3THTML
        E_T_MESSAGE = New BICS_PROV_T_MESSAGE

        Try

            pFUGR().RRXWS_WEBPUBGETVH(I_CONTEXTXML, I_OBJECTXML, I_PARAMMETADATA, I_PARAMXPATH, I_TMPLID, E_MAX_MESSAGE_TYPE, E_MESSAGES, E_RESULT, E_SUBRC, E_T_CHAVT, E_T_HTML, E_T_MESSAGE, I_T_PARAMS)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_WEBPUBGETVH_CreateTables(ByRef I_T_PARAMS As RSWEBPUB_T_PARAMETER, ByRef E_T_CHAVT As RSWEBPUB_T_ATR_F4, ByRef E_T_HTML As RRXW3THTML, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE) Implements IRRXWS.RRXWS_WEBPUBGETVH_CreateTables
        ' Allocates I_T_PARAMS as well as the three export tables, four in all.
        I_T_PARAMS = New RSWEBPUB_T_PARAMETER
        E_T_CHAVT = New RSWEBPUB_T_ATR_F4
        E_T_HTML = New RRXW3THTML
        E_T_MESSAGE = New BICS_PROV_T_MESSAGE
    End Sub



    ''' <summary>
    ''' Returns the view in nine export tables plus C_S_RETURN. Unlike RRXWS_SAVE_VIEW, there is no
    ''' drill table among them.
    ''' </summary>
    Public Sub RRXWS_LOAD_VIEW(ByRef I_OBJVERS As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_ATR As RRX_ATRTable, ByRef E_T_CEL As RRX_CELTable, ByRef E_T_CON As RRX_CONTable, ByRef E_T_DIM As RRX_DIMTable, ByRef E_T_FAC As RRX_FACTable, ByRef E_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef E_T_MEM As RRX_MEMTable, ByRef E_T_PRPTYS As RRX_PROPERTIESTable, ByRef E_T_VAR As RRX_VARTable) Implements IRRXWS.RRXWS_LOAD_VIEW
        Try

            ' Passes arguments in declared order, so no reordering needs keeping in step.
            pFUGR().RRXWS_LOAD_VIEW(I_OBJVERS, I_VIEWID, I_WBID, C_S_RETURN, E_T_ATR, E_T_CEL, E_T_CON, E_T_DIM, E_T_FAC, E_T_HRY_TYPES, E_T_MEM, E_T_PRPTYS, E_T_VAR)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_LOAD_VIEW_CreateET(ByRef I_OBJVERS As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_ATR As RRX_ATRTable, ByRef E_T_CEL As RRX_CELTable, ByRef E_T_CON As RRX_CONTable, ByRef E_T_DIM As RRX_DIMTable, ByRef E_T_FAC As RRX_FACTable, ByRef E_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef E_T_MEM As RRX_MEMTable, ByRef E_T_PRPTYS As RRX_PROPERTIESTable, ByRef E_T_VAR As RRX_VARTable) Implements IRRXWS.RRXWS_LOAD_VIEW_CreateET
        ' Recreates all nine export tables; C_S_RETURN is left as supplied.
        E_T_ATR = New RRX_ATRTable
        E_T_CEL = New RRX_CELTable
        E_T_CON = New RRX_CONTable
        E_T_DIM = New RRX_DIMTable
        E_T_FAC = New RRX_FACTable
        E_T_HRY_TYPES = New RRX_HRY_TYPESTable
        E_T_MEM = New RRX_MEMTable
        E_T_PRPTYS = New RRX_PROPERTIESTable
        E_T_VAR = New RRX_VARTable

        Try

            pFUGR().RRXWS_LOAD_VIEW(I_OBJVERS, I_VIEWID, I_WBID, C_S_RETURN, E_T_ATR, E_T_CEL, E_T_CON, E_T_DIM, E_T_FAC, E_T_HRY_TYPES, E_T_MEM, E_T_PRPTYS, E_T_VAR)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_LOAD_VIEW_CreateTables(ByRef E_T_ATR As RRX_ATRTable, ByRef E_T_CEL As RRX_CELTable, ByRef E_T_CON As RRX_CONTable, ByRef E_T_DIM As RRX_DIMTable, ByRef E_T_FAC As RRX_FACTable, ByRef E_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef E_T_MEM As RRX_MEMTable, ByRef E_T_PRPTYS As RRX_PROPERTIESTable, ByRef E_T_VAR As RRX_VARTable) Implements IRRXWS.RRXWS_LOAD_VIEW_CreateTables
        ' Allocates the same nine tables without a call.
        E_T_ATR = New RRX_ATRTable
        E_T_CEL = New RRX_CELTable
        E_T_CON = New RRX_CONTable
        E_T_DIM = New RRX_DIMTable
        E_T_FAC = New RRX_FACTable
        E_T_HRY_TYPES = New RRX_HRY_TYPESTable
        E_T_MEM = New RRX_MEMTable
        E_T_PRPTYS = New RRX_PROPERTIESTable
        E_T_VAR = New RRX_VARTable
    End Sub



    ''' <summary>
    ''' Takes only scalars. E_RETURN is an Integer code here, not a BAPIRET2 as in most other
    ''' functions of this class.
    ''' </summary>
    Public Sub RRXWS_PUBLISH_OBJECT(ByRef I_EXTMODUL As String, ByRef I_ITSTYPE As String, ByRef I_MODULPOOL As String, ByRef I_SERVICE As String, ByRef I_THEME As String, ByRef E_RETURN As Integer) Implements IRRXWS.RRXWS_PUBLISH_OBJECT
        Try

            pFUGR().RRXWS_PUBLISH_OBJECT(I_EXTMODUL, I_ITSTYPE, I_MODULPOOL, I_SERVICE, I_THEME, E_RETURN)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_PUBLISH_OBJECT_CreateET(ByRef I_EXTMODUL As String, ByRef I_ITSTYPE As String, ByRef I_MODULPOOL As String, ByRef I_SERVICE As String, ByRef I_THEME As String, ByRef E_RETURN As Integer) Implements IRRXWS.RRXWS_PUBLISH_OBJECT_CreateET

        ' Nothing to allocate, so the call is identical to the plain form.
        Try

            pFUGR().RRXWS_PUBLISH_OBJECT(I_EXTMODUL, I_ITSTYPE, I_MODULPOOL, I_SERVICE, I_THEME, E_RETURN)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
    End Sub



    ''' <summary>
    ''' Empty because this function has no tables; it exists to satisfy
    ''' IRRXWS.RRXWS_PUBLISH_OBJECT_CreateTables.
    ''' </summary>
    Public Sub RRXWS_PUBLISH_OBJECT_CreateTables() Implements IRRXWS.RRXWS_PUBLISH_OBJECT_CreateTables
    End Sub


    ''' <summary>
    ''' Twenty export tables plus the E_FORCE_STATEFULL String. Several tables share a type: three
    ''' RRX_AXIS_DATATable for columns, rows and slicer, and two RRX_ATTR_DATATable for columns and
    ''' rows.
    ''' </summary>
    Public Sub RRXWS_GET_RENDERER_INPUT_FLAT(ByRef I_ITEMID As String, ByRef I_PAGENO As String, ByRef E_FORCE_STATEFULL As String, ByRef E_T_ATR As RRX_ATRTable, ByRef E_T_ATTR_DATA_COLUMNS As RRX_ATTR_DATATable, ByRef E_T_ATTR_DATA_ROWS As RRX_ATTR_DATATable, ByRef E_T_AXIS_ATTRS As RRX_AXIS_ATTRSTable, ByRef E_T_AXIS_CHARS As RRX_AXIS_CHARSTable, ByRef E_T_AXIS_DATA_COLUMNS As RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_ROWS As RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_SLICER As RRX_AXIS_DATATable, ByRef E_T_AXIS_INFO As RRX_AXIS_INFOTable, ByRef E_T_CEL As RRX_CELTable, ByRef E_T_CELL_DATA As BAPI6111CDTable, ByRef E_T_CON As RRX_CONTable, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_DIM As RRX_DIMTable, ByRef E_T_FAC As RRX_FACTable, ByRef E_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef E_T_MEM As RRX_MEMTable, ByRef E_T_NAMED_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_PRPTYS As RRX_PROPERTIESTable, ByRef E_T_VAR As RRX_VARTable) Implements IRRXWS.RRXWS_GET_RENDERER_INPUT_FLAT
        Try

            ' Passes arguments in declared order. Because same-typed tables sit side by side,
            ' swapping E_T_AXIS_DATA_ROWS and E_T_AXIS_DATA_SLICER here would compile and silently
            ' exchange those two outputs.
            pFUGR().RRXWS_GET_RENDERER_INPUT_FLAT(I_ITEMID, I_PAGENO, E_FORCE_STATEFULL, E_T_ATR, E_T_ATTR_DATA_COLUMNS, E_T_ATTR_DATA_ROWS, E_T_AXIS_ATTRS, E_T_AXIS_CHARS, E_T_AXIS_DATA_COLUMNS, E_T_AXIS_DATA_ROWS, E_T_AXIS_DATA_SLICER, E_T_AXIS_INFO, E_T_CEL, E_T_CELL_DATA, E_T_CON, E_T_CUSTOM_ATR, E_T_DIM, E_T_FAC, E_T_HRY_TYPES, E_T_MEM, E_T_NAMED_ATR, E_T_PRPTYS, E_T_VAR)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_GET_RENDERER_INPUT_FLAT_CreateET(ByRef I_ITEMID As String, ByRef I_PAGENO As String, ByRef E_FORCE_STATEFULL As String, ByRef E_T_ATR As RRX_ATRTable, ByRef E_T_ATTR_DATA_COLUMNS As RRX_ATTR_DATATable, ByRef E_T_ATTR_DATA_ROWS As RRX_ATTR_DATATable, ByRef E_T_AXIS_ATTRS As RRX_AXIS_ATTRSTable, ByRef E_T_AXIS_CHARS As RRX_AXIS_CHARSTable, ByRef E_T_AXIS_DATA_COLUMNS As RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_ROWS As RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_SLICER As RRX_AXIS_DATATable, ByRef E_T_AXIS_INFO As RRX_AXIS_INFOTable, ByRef E_T_CEL As RRX_CELTable, ByRef E_T_CELL_DATA As BAPI6111CDTable, ByRef E_T_CON As RRX_CONTable, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_DIM As RRX_DIMTable, ByRef E_T_FAC As RRX_FACTable, ByRef E_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef E_T_MEM As RRX_MEMTable, ByRef E_T_NAMED_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_PRPTYS As RRX_PROPERTIESTable, ByRef E_T_VAR As RRX_VARTable) Implements IRRXWS.RRXWS_GET_RENDERER_INPUT_FLAT_CreateET
        ' Recreates all twenty tables. E_FORCE_STATEFULL is not reset and keeps the caller's value
        ' unless the generated call assigns it.
        E_T_ATR = New RRX_ATRTable
        E_T_ATTR_DATA_COLUMNS = New RRX_ATTR_DATATable
        E_T_ATTR_DATA_ROWS = New RRX_ATTR_DATATable
        E_T_AXIS_ATTRS = New RRX_AXIS_ATTRSTable
        E_T_AXIS_CHARS = New RRX_AXIS_CHARSTable
        E_T_AXIS_DATA_COLUMNS = New RRX_AXIS_DATATable
        E_T_AXIS_DATA_ROWS = New RRX_AXIS_DATATable
        E_T_AXIS_DATA_SLICER = New RRX_AXIS_DATATable
        E_T_AXIS_INFO = New RRX_AXIS_INFOTable
        E_T_CEL = New RRX_CELTable
        E_T_CELL_DATA = New BAPI6111CDTable
        E_T_CON = New RRX_CONTable
        E_T_CUSTOM_ATR = New BAPICONTENTable
        E_T_DIM = New RRX_DIMTable
        E_T_FAC = New RRX_FACTable
        E_T_HRY_TYPES = New RRX_HRY_TYPESTable
        E_T_MEM = New RRX_MEMTable
        E_T_NAMED_ATR = New RRXWS_RENDER_ATRTable
        E_T_PRPTYS = New RRX_PROPERTIESTable
        E_T_VAR = New RRX_VARTable

        Try

            pFUGR().RRXWS_GET_RENDERER_INPUT_FLAT(I_ITEMID, I_PAGENO, E_FORCE_STATEFULL, E_T_ATR, E_T_ATTR_DATA_COLUMNS, E_T_ATTR_DATA_ROWS, E_T_AXIS_ATTRS, E_T_AXIS_CHARS, E_T_AXIS_DATA_COLUMNS, E_T_AXIS_DATA_ROWS, E_T_AXIS_DATA_SLICER, E_T_AXIS_INFO, E_T_CEL, E_T_CELL_DATA, E_T_CON, E_T_CUSTOM_ATR, E_T_DIM, E_T_FAC, E_T_HRY_TYPES, E_T_MEM, E_T_NAMED_ATR, E_T_PRPTYS, E_T_VAR)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_GET_RENDERER_INPUT_FLAT_CreateTables(ByRef E_T_ATR As RRX_ATRTable, ByRef E_T_ATTR_DATA_COLUMNS As RRX_ATTR_DATATable, ByRef E_T_ATTR_DATA_ROWS As RRX_ATTR_DATATable, ByRef E_T_AXIS_ATTRS As RRX_AXIS_ATTRSTable, ByRef E_T_AXIS_CHARS As RRX_AXIS_CHARSTable, ByRef E_T_AXIS_DATA_COLUMNS As RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_ROWS As RRX_AXIS_DATATable, ByRef E_T_AXIS_DATA_SLICER As RRX_AXIS_DATATable, ByRef E_T_AXIS_INFO As RRX_AXIS_INFOTable, ByRef E_T_CEL As RRX_CELTable, ByRef E_T_CELL_DATA As BAPI6111CDTable, ByRef E_T_CON As RRX_CONTable, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_DIM As RRX_DIMTable, ByRef E_T_FAC As RRX_FACTable, ByRef E_T_HRY_TYPES As RRX_HRY_TYPESTable, ByRef E_T_MEM As RRX_MEMTable, ByRef E_T_NAMED_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_PRPTYS As RRX_PROPERTIESTable, ByRef E_T_VAR As RRX_VARTable) Implements IRRXWS.RRXWS_GET_RENDERER_INPUT_FLAT_CreateTables
        ' Allocates the same twenty tables as the _CreateET form but makes no call.
        E_T_ATR = New RRX_ATRTable
        E_T_ATTR_DATA_COLUMNS = New RRX_ATTR_DATATable
        E_T_ATTR_DATA_ROWS = New RRX_ATTR_DATATable
        E_T_AXIS_ATTRS = New RRX_AXIS_ATTRSTable
        E_T_AXIS_CHARS = New RRX_AXIS_CHARSTable
        E_T_AXIS_DATA_COLUMNS = New RRX_AXIS_DATATable
        E_T_AXIS_DATA_ROWS = New RRX_AXIS_DATATable
        E_T_AXIS_DATA_SLICER = New RRX_AXIS_DATATable
        E_T_AXIS_INFO = New RRX_AXIS_INFOTable
        E_T_CEL = New RRX_CELTable
        E_T_CELL_DATA = New BAPI6111CDTable
        E_T_CON = New RRX_CONTable
        E_T_CUSTOM_ATR = New BAPICONTENTable
        E_T_DIM = New RRX_DIMTable
        E_T_FAC = New RRX_FACTable
        E_T_HRY_TYPES = New RRX_HRY_TYPESTable
        E_T_MEM = New RRX_MEMTable
        E_T_NAMED_ATR = New RRXWS_RENDER_ATRTable
        E_T_PRPTYS = New RRX_PROPERTIESTable
        E_T_VAR = New RRX_VARTable
    End Sub



    ''' <summary>
    ''' I_T_FOLDER carries input and E_T_VERSION receives output, alongside the E_SUBRC code.
    ''' </summary>
    Public Sub RRXWS_MIME_EXPORT(ByRef E_SUBRC As Integer, ByRef I_T_FOLDER As RSZ_PUBL_MIME_EXPORTTable, ByRef E_T_VERSION As RSZ_PUBL_MIME_VERSIONTable) Implements IRRXWS.RRXWS_MIME_EXPORT
        Try

            ' E_T_VERSION goes ahead of I_T_FOLDER for the generated method. Their types differ,
            ' so a swap would not compile.
            pFUGR().RRXWS_MIME_EXPORT(E_SUBRC, E_T_VERSION, I_T_FOLDER)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_MIME_EXPORT_CreateET(ByRef E_SUBRC As Integer, ByRef I_T_FOLDER As RSZ_PUBL_MIME_EXPORTTable, ByRef E_T_VERSION As RSZ_PUBL_MIME_VERSIONTable) Implements IRRXWS.RRXWS_MIME_EXPORT_CreateET
        ' Only E_T_VERSION is recreated; I_T_FOLDER must already hold the caller's input.
        E_T_VERSION = New RSZ_PUBL_MIME_VERSIONTable

        Try

            pFUGR().RRXWS_MIME_EXPORT(E_SUBRC, E_T_VERSION, I_T_FOLDER)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_MIME_EXPORT_CreateTables(ByRef I_T_FOLDER As RSZ_PUBL_MIME_EXPORTTable, ByRef E_T_VERSION As RSZ_PUBL_MIME_VERSIONTable) Implements IRRXWS.RRXWS_MIME_EXPORT_CreateTables
        ' Allocates the input table and the output table, two in all.
        I_T_FOLDER = New RSZ_PUBL_MIME_EXPORTTable
        E_T_VERSION = New RSZ_PUBL_MIME_VERSIONTable
    End Sub



    ''' <summary>
    ''' Returns messages in the E_T_RETURN table instead of the single C_S_RETURN structure used by
    ''' RRXWS_SAVE_ITEM.
    ''' </summary>
    Public Sub RRXWS_SAVE_ITEM_I(ByRef I_ITEMID As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef I_T_CUSTOM_ATR As BAPICONTENTable, ByRef I_T_NAMED_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As BAPIRET2Table) Implements IRRXWS.RRXWS_SAVE_ITEM_I
        Try

            ' E_T_RETURN moves ahead of the two import tables to match the generated order; the
            ' three Strings stay first.
            pFUGR().RRXWS_SAVE_ITEM_I(I_ITEMID, I_VIEWID, I_WBID, E_T_RETURN, I_T_CUSTOM_ATR, I_T_NAMED_ATR)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_SAVE_ITEM_I_CreateET(ByRef I_ITEMID As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef I_T_CUSTOM_ATR As BAPICONTENTable, ByRef I_T_NAMED_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As BAPIRET2Table) Implements IRRXWS.RRXWS_SAVE_ITEM_I_CreateET
        ' Recreates only E_T_RETURN. The two import tables reach the call as the caller supplied
        ' them.
        E_T_RETURN = New BAPIRET2Table

        Try

            pFUGR().RRXWS_SAVE_ITEM_I(I_ITEMID, I_VIEWID, I_WBID, E_T_RETURN, I_T_CUSTOM_ATR, I_T_NAMED_ATR)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_SAVE_ITEM_I_CreateTables(ByRef I_T_CUSTOM_ATR As BAPICONTENTable, ByRef I_T_NAMED_ATR As RRXWS_RENDER_ATRTable, ByRef E_T_RETURN As BAPIRET2Table) Implements IRRXWS.RRXWS_SAVE_ITEM_I_CreateTables
        ' Allocates both import tables and E_T_RETURN.
        I_T_CUSTOM_ATR = New BAPICONTENTable
        I_T_NAMED_ATR = New RRXWS_RENDER_ATRTable
        E_T_RETURN = New BAPIRET2Table
    End Sub



    ''' <summary>
    ''' Takes I_PUBLISHER and returns a single BAPIRET2 in E_RETURN. Unlike RRXWS_RENDERER_GET_I, it
    ''' has no fixed-value table.
    ''' </summary>
    Public Sub RRXWS_RENDERER_GET(ByRef I_PUBLISHER As String, ByRef E_RETURN As BAPIRET2, ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable) Implements IRRXWS.RRXWS_RENDERER_GET
        Try

            ' Uses the same E_T_ATTR_DEP-before-E_T_ATTRIBUTE order as RRXWS_RENDERER_GET_I, with
            ' the two scalars first.
            pFUGR().RRXWS_RENDERER_GET(I_PUBLISHER, E_RETURN, E_T_ATTR_DEP, E_T_ATTRIBUTE, E_T_RENDERER)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_RENDERER_GET_CreateET(ByRef I_PUBLISHER As String, ByRef E_RETURN As BAPIRET2, ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable) Implements IRRXWS.RRXWS_RENDERER_GET_CreateET
        ' Recreates the three export tables; E_RETURN is left as supplied.
        E_T_ATTRIBUTE = New RRXWS_ATTRIBUTETable
        E_T_ATTR_DEP = New RRXWS_RENDERER_DEPTable
        E_T_RENDERER = New RRXWS_RENDERERTable

        Try

            pFUGR().RRXWS_RENDERER_GET(I_PUBLISHER, E_RETURN, E_T_ATTR_DEP, E_T_ATTRIBUTE, E_T_RENDERER)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_RENDERER_GET_CreateTables(ByRef E_T_ATTRIBUTE As RRXWS_ATTRIBUTETable, ByRef E_T_ATTR_DEP As RRXWS_RENDERER_DEPTable, ByRef E_T_RENDERER As RRXWS_RENDERERTable) Implements IRRXWS.RRXWS_RENDERER_GET_CreateTables
        E_T_ATTRIBUTE = New RRXWS_ATTRIBUTETable
        E_T_ATTR_DEP = New RRXWS_RENDERER_DEPTable
        E_T_RENDERER = New RRXWS_RENDERERTable
    End Sub



    ''' <summary>
    ''' Adds I_OBJVERS and I_PUBLISHER to the inputs of RRXWS_LOAD_ITEM_I, and returns one
    ''' C_S_RETURN structure instead of a BAPIRET2 table.
    ''' </summary>
    Public Sub RRXWS_LOAD_ITEM(ByRef I_ITEMID As String, ByRef I_OBJVERS As String, ByRef I_PUBLISHER As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable) Implements IRRXWS.RRXWS_LOAD_ITEM
        Try

            pFUGR().RRXWS_LOAD_ITEM(I_ITEMID, I_OBJVERS, I_PUBLISHER, I_VIEWID, I_WBID, C_S_RETURN, E_T_CUSTOM_ATR, E_T_RENDER_ATR)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_LOAD_ITEM_CreateET(ByRef I_ITEMID As String, ByRef I_OBJVERS As String, ByRef I_PUBLISHER As String, ByRef I_VIEWID As String, ByRef I_WBID As String, ByRef C_S_RETURN As BAPIRET2, ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable) Implements IRRXWS.RRXWS_LOAD_ITEM_CreateET
        ' Recreates the two export tables. C_S_RETURN and the five input Strings pass through
        ' unchanged.
        E_T_CUSTOM_ATR = New BAPICONTENTable
        E_T_RENDER_ATR = New RRXWS_RENDER_ATRTable

        Try

            pFUGR().RRXWS_LOAD_ITEM(I_ITEMID, I_OBJVERS, I_PUBLISHER, I_VIEWID, I_WBID, C_S_RETURN, E_T_CUSTOM_ATR, E_T_RENDER_ATR)

        Catch ex As Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try

    End Sub



    Public Sub RRXWS_LOAD_ITEM_CreateTables(ByRef E_T_CUSTOM_ATR As BAPICONTENTable, ByRef E_T_RENDER_ATR As RRXWS_RENDER_ATRTable) Implements IRRXWS.RRXWS_LOAD_ITEM_CreateTables
        ' Allocates the two export tables with no call, for use with the plain form.
        E_T_CUSTOM_ATR = New BAPICONTENTable
        E_T_RENDER_ATR = New RRXWS_RENDER_ATRTable
    End Sub


End Class
