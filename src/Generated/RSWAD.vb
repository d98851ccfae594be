Imports SAP.Middleware.Connector

Namespace RSWAD

    ''' <summary>Proxy of function group RSWAD (web application design services).</summary>
    Public Class BExGeneratedRSWAD
        Inherits BExGeneratedFunctionGroup

        ''' <summary>
        ''' Calls RSWAD_URL_GET with six string inputs and reads back E_URL, E_SUBRC,
        ''' E_MAX_MESSAGE_TYPE and the message table. The proxy builds nothing itself; the URL is
        ''' whatever the reply holds. Like every method in this class, it sends E_T_MESSAGE before
        ''' Invoke and reads it back after.
        ''' </summary>
        Public Sub RSWAD_URL_GET(ByVal I_ACTION As String, ByVal I_ADDITIONAL_QUERY_STRING As String, ByVal I_OBJTYPE As String, ByVal I_SERVICE_35 As String, ByVal I_SUFFIX_35 As String, ByVal I_TECHNAME As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_URL As String, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)
            Dim lFunction As RfcFunction = CreateFunction("RSWAD_URL_GET")
            SetValue(lFunction, "I_ACTION", I_ACTION)
            ' I_ADDITIONAL_QUERY_STRING is sent exactly as given; this proxy applies no escaping
            ' or encoding to it.
            SetValue(lFunction, "I_ADDITIONAL_QUERY_STRING", I_ADDITIONAL_QUERY_STRING)
            SetValue(lFunction, "I_OBJTYPE", I_OBJTYPE)
            SetValue(lFunction, "I_SERVICE_35", I_SERVICE_35)
            SetValue(lFunction, "I_SUFFIX_35", I_SUFFIX_35)
            SetValue(lFunction, "I_TECHNAME", I_TECHNAME)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            ' Outputs are assigned only after Invoke returns, so if the call throws, E_URL and the
            ' other ByRef arguments keep their previous values.
            Invoke(lFunction)
            ' E_MAX_MESSAGE_TYPE (a String) and E_SUBRC are returned side by side. Neither is
            ' checked in this class, so the caller decides from them whether the call worked.
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            E_URL = lFunction.GetString("E_URL")
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
        End Sub

        ''' <summary>
        ''' Calls RSBEX_TEXTS_GET with no scalar inputs at all. The request is carried only by the
        ''' three tables, and the reply by five scalars plus those same tables read back. The two
        ''' E_AUTH_BEX_ values arrive as strings and are not interpreted here.
        ''' </summary>
        Public Sub RSBEX_TEXTS_GET(ByRef E_AUTH_BEX_NO_CHANGE As String, ByRef E_AUTH_BEX_NO_DELETE As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_STRING As String, ByRef E_SUBRC As Integer, ByRef C_T_R3TEXT As RSZW_X_TEXTTable, ByRef C_T_R3TEXTRESOURCE As RSZW_X_TEXTRESOURCETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)
            Dim lFunction As RfcFunction = CreateFunction("RSBEX_TEXTS_GET")
            SetTable(lFunction, "C_T_R3TEXT", C_T_R3TEXT)
            SetTable(lFunction, "C_T_R3TEXTRESOURCE", C_T_R3TEXTRESOURCE)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            Invoke(lFunction)
            E_AUTH_BEX_NO_CHANGE = lFunction.GetString("E_AUTH_BEX_NO_CHANGE")
            E_AUTH_BEX_NO_DELETE = lFunction.GetString("E_AUTH_BEX_NO_DELETE")
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            E_STRING = lFunction.GetString("E_STRING")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "C_T_R3TEXT", C_T_R3TEXT)
            GetTable(lFunction, "C_T_R3TEXTRESOURCE", C_T_R3TEXTRESOURCE)
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
        End Sub

        ''' <summary>
        ''' Counterpart of RSBEX_TEXTS_GET that also sends I_STRING. Its text tables have the same
        ''' types, so tables returned by the getter can be passed straight into this call.
        ''' </summary>
        Public Sub RSBEX_TEXTS_SET(ByVal I_STRING As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_STRING As String, ByRef E_SUBRC As Integer, ByRef C_T_R3TEXT As RSZW_X_TEXTTable, ByRef C_T_R3TEXTRESOURCE As RSZW_X_TEXTRESOURCETable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)
            Dim lFunction As RfcFunction = CreateFunction("RSBEX_TEXTS_SET")
            SetValue(lFunction, "I_STRING", I_STRING)
            SetTable(lFunction, "C_T_R3TEXT", C_T_R3TEXT)
            SetTable(lFunction, "C_T_R3TEXTRESOURCE", C_T_R3TEXTRESOURCE)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            Invoke(lFunction)
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            E_STRING = lFunction.GetString("E_STRING")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "C_T_R3TEXT", C_T_R3TEXT)
            GetTable(lFunction, "C_T_R3TEXTRESOURCE", C_T_R3TEXTRESOURCE)
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
        End Sub

        ''' <summary>
        ''' Calls RSWAD_MIME_DOWNLOAD. File entries come back in E_T_MIME and content in E_T_DATA.
        ''' The RSZW_BLOBDATA row holds only LINE, so no column in it links a content line to a file
        ''' entry.
        ''' </summary>
        Public Sub RSWAD_MIME_DOWNLOAD(ByVal I_CHECK_AUTHORITY As String, ByVal I_FE_ROOT As String, ByVal I_MIME_ROOT As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_SUBRC As Integer, ByRef E_T_DATA As RSZW_T_BLOBDATA, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_MIME As RSZWMD_TX_MIME)
            Dim lFunction As RfcFunction = CreateFunction("RSWAD_MIME_DOWNLOAD")
            ' I_CHECK_AUTHORITY is a String passed through unchanged; the proxy does not interpret
            ' it.
            SetValue(lFunction, "I_CHECK_AUTHORITY", I_CHECK_AUTHORITY)
            SetValue(lFunction, "I_FE_ROOT", I_FE_ROOT)
            SetValue(lFunction, "I_MIME_ROOT", I_MIME_ROOT)
            SetTable(lFunction, "E_T_DATA", E_T_DATA)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            SetTable(lFunction, "E_T_MIME", E_T_MIME)
            Invoke(lFunction)
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_DATA", E_T_DATA)
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "E_T_MIME", E_T_MIME)
        End Sub

        ''' <summary>
        ''' Calls RSWAD_PF_WEBPUBGETVH, the only method here that sends a structure. I_PARAMMETADATA
        ''' goes through SetStructure and, being ByVal, is not read back. I_T_PARAMS is sent and
        ''' fetched again like the output tables. E_T_HTML uses the same RRXW3THTML type as
        ''' E_T_SMIME_DATA of RSWAD_STATIC_METADATA_IO.
        ''' </summary>
        Public Sub RSWAD_PF_WEBPUBGETVH(ByVal I_CONTEXTXML As String, ByVal I_OBJECTXML As String, ByVal I_PARAMMETADATA As RSZWMD_X_ITEMPARAM, ByVal I_PARAMXPATH As String, ByVal I_REQUEST As String, ByVal I_TMPLID As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_MESSAGES As String, ByRef E_RESULT As String, ByRef E_SUBRC As Integer, ByRef E_T_CHAVT As RSWEBPUB_T_ATR_F4, ByRef E_T_HTML As RRXW3THTML, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef I_T_PARAMS As RSWEBPUB_T_PARAMETER)
            Dim lFunction As RfcFunction = CreateFunction("RSWAD_PF_WEBPUBGETVH")
            SetValue(lFunction, "I_CONTEXTXML", I_CONTEXTXML)
            SetValue(lFunction, "I_OBJECTXML", I_OBJECTXML)
            ' SetStructure maps one RSZWMD_X_ITEMPARAM record; no table class is declared for that
            ' type.
            SetStructure(lFunction, "I_PARAMMETADATA", I_PARAMMETADATA)
            SetValue(lFunction, "I_PARAMXPATH", I_PARAMXPATH)
            SetValue(lFunction, "I_REQUEST", I_REQUEST)
            SetValue(lFunction, "I_TMPLID", I_TMPLID)
            SetTable(lFunction, "E_T_CHAVT", E_T_CHAVT)
            SetTable(lFunction, "E_T_HTML", E_T_HTML)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            SetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
            Invoke(lFunction)
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            E_MESSAGES = lFunction.GetString("E_MESSAGES")
            E_RESULT = lFunction.GetString("E_RESULT")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_CHAVT", E_T_CHAVT)
            GetTable(lFunction, "E_T_HTML", E_T_HTML)
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "I_T_PARAMS", I_T_PARAMS)
        End Sub

        ''' <summary>
        ''' Calls RSWAD_STATIC_METADATA_IO, the widest call in the class: seven scalar inputs, nine
        ''' scalar outputs and nine tables, all tables sent before Invoke and read back after.
        ''' E_T_MIME, E_T_SMIME_ENTRIES and E_T_XMIME_ENTRIES all share RSZWMD_TX_MIME, so only the
        ''' parameter name tells their rows apart.
        ''' </summary>
        Public Sub RSWAD_STATIC_METADATA_IO(ByVal I_FEDIR_ROOT As String, ByVal I_LANGPREF As String, ByVal I_MDDATA As Byte(), ByVal I_RELEASE As String, ByVal I_REQUESTSTRING As String, ByVal I_TIMESTAMP As String, ByVal I_VERSION As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_MDDATA As Byte(), ByRef E_MDDATALEN As Integer, ByRef E_MDSTRING As String, ByRef E_MDTEXT As String, ByRef E_MDXML As String, ByRef E_SUBRC As Integer, ByRef E_TIMESTAMP As String, ByRef E_VERSION As String, ByRef C_T_MDDATA As TBL4096Table, ByRef E_T_FIXVAL As RRXW1_FIXVALTable, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE, ByRef E_T_MIME As RSZWMD_TX_MIME, ByRef E_T_RETURN As BAPIRET2Table, ByRef E_T_SMIME_DATA As RRXW3THTML, ByRef E_T_SMIME_ENTRIES As RSZWMD_TX_MIME, ByRef E_T_XMIME_DATA As RSZW_T_BLOBDATA, ByRef E_T_XMIME_ENTRIES As RSZWMD_TX_MIME)
            Dim lFunction As RfcFunction = CreateFunction("RSWAD_STATIC_METADATA_IO")
            SetValue(lFunction, "I_FEDIR_ROOT", I_FEDIR_ROOT)
            SetValue(lFunction, "I_LANGPREF", I_LANGPREF)
            ' A Nothing array is replaced by an empty one before SetValue, so the parameter always
            ' receives an array. A caller passing Nothing sends zero bytes, while a three-byte
            ' array goes out as those three bytes. No other input in this class gets such a
            ' default.
            SetValue(lFunction, "I_MDDATA", If(I_MDDATA, New Byte() {}))
            SetValue(lFunction, "I_RELEASE", I_RELEASE)
            SetValue(lFunction, "I_REQUESTSTRING", I_REQUESTSTRING)
            SetValue(lFunction, "I_TIMESTAMP", I_TIMESTAMP)
            SetValue(lFunction, "I_VERSION", I_VERSION)
            SetTable(lFunction, "C_T_MDDATA", C_T_MDDATA)
            SetTable(lFunction, "E_T_FIXVAL", E_T_FIXVAL)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            SetTable(lFunction, "E_T_MIME", E_T_MIME)
            SetTable(lFunction, "E_T_RETURN", E_T_RETURN)
            SetTable(lFunction, "E_T_SMIME_DATA", E_T_SMIME_DATA)
            SetTable(lFunction, "E_T_SMIME_ENTRIES", E_T_SMIME_ENTRIES)
            SetTable(lFunction, "E_T_XMIME_DATA", E_T_XMIME_DATA)
            SetTable(lFunction, "E_T_XMIME_ENTRIES", E_T_XMIME_ENTRIES)
            Invoke(lFunction)
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            ' E_MDDATA is read with GetByteArray, and E_MDDATALEN arrives as a separate Integer.
            ' The two come back independently and are not compared here.
            E_MDDATA = lFunction.GetByteArray("E_MDDATA")
            E_MDDATALEN = lFunction.GetInt("E_MDDATALEN")
            E_MDSTRING = lFunction.GetString("E_MDSTRING")
            E_MDTEXT = lFunction.GetString("E_MDTEXT")
            E_MDXML = lFunction.GetString("E_MDXML")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            ' E_TIMESTAMP and E_VERSION are Strings, the same type as the I_TIMESTAMP and
            ' I_VERSION inputs.
            E_TIMESTAMP = lFunction.GetString("E_TIMESTAMP")
            E_VERSION = lFunction.GetString("E_VERSION")
            GetTable(lFunction, "C_T_MDDATA", C_T_MDDATA)
            GetTable(lFunction, "E_T_FIXVAL", E_T_FIXVAL)
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            GetTable(lFunction, "E_T_MIME", E_T_MIME)
            ' E_T_RETURN uses BAPIRET2 rows, a second message format beside E_T_MESSAGE, so
            ' messages from this call can arrive in either table.
            GetTable(lFunction, "E_T_RETURN", E_T_RETURN)
            GetTable(lFunction, "E_T_SMIME_DATA", E_T_SMIME_DATA)
            GetTable(lFunction, "E_T_SMIME_ENTRIES", E_T_SMIME_ENTRIES)
            GetTable(lFunction, "E_T_XMIME_DATA", E_T_XMIME_DATA)
            GetTable(lFunction, "E_T_XMIME_ENTRIES", E_T_XMIME_ENTRIES)
        End Sub

        ''' <summary>
        ''' Calls RSWAD_TRANSFORM_DATA_GET and returns its payload in ten fixed string slots,
        ''' E_DATA0 to E_DATA9, plus E_PATTERN. Every slot is read after each call, whatever number
        ''' the caller actually uses.
        ''' </summary>
        Public Sub RSWAD_TRANSFORM_DATA_GET(ByVal I_COMPLETED As String, ByVal I_TRANSFORMNAME As String, ByVal I_TRANSFORMTYPE As String, ByRef E_DATA0 As String, ByRef E_DATA1 As String, ByRef E_DATA2 As String, ByRef E_DATA3 As String, ByRef E_DATA4 As String, ByRef E_DATA5 As String, ByRef E_DATA6 As String, ByRef E_DATA7 As String, ByRef E_DATA8 As String, ByRef E_DATA9 As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_PATTERN As String, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)
            Dim lFunction As RfcFunction = CreateFunction("RSWAD_TRANSFORM_DATA_GET")
            SetValue(lFunction, "I_COMPLETED", I_COMPLETED)
            SetValue(lFunction, "I_TRANSFORMNAME", I_TRANSFORMNAME)
            SetValue(lFunction, "I_TRANSFORMTYPE", I_TRANSFORMTYPE)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            Invoke(lFunction)
            E_DATA0 = lFunction.GetString("E_DATA0")
            E_DATA1 = lFunction.GetString("E_DATA1")
            E_DATA2 = lFunction.GetString("E_DATA2")
            E_DATA3 = lFunction.GetString("E_DATA3")
            E_DATA4 = lFunction.GetString("E_DATA4")
            E_DATA5 = lFunction.GetString("E_DATA5")
            E_DATA6 = lFunction.GetString("E_DATA6")
            E_DATA7 = lFunction.GetString("E_DATA7")
            E_DATA8 = lFunction.GetString("E_DATA8")
            E_DATA9 = lFunction.GetString("E_DATA9")
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            E_PATTERN = lFunction.GetString("E_PATTERN")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
        End Sub

        ''' <summary>
        ''' Calls RSWAD_WEBPUB_CALL_SERVICE with six string inputs. The reply has two strings,
        ''' E_MESSAGES and E_RESULT, besides E_SUBRC and E_MAX_MESSAGE_TYPE. Messages can therefore
        ''' come both as text in E_MESSAGES and as rows in E_T_MESSAGE.
        ''' </summary>
        Public Sub RSWAD_WEBPUB_CALL_SERVICE(ByVal I_ACTION As String, ByVal I_CONTEXTDESCRIPTION As String, ByVal I_CONTEXTFRAGMENT As String, ByVal I_NODEFRAGMENT As String, ByVal I_TEMPLATE As String, ByVal I_TMPLID As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_MESSAGES As String, ByRef E_RESULT As String, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)
            Dim lFunction As RfcFunction = CreateFunction("RSWAD_WEBPUB_CALL_SERVICE")
            SetValue(lFunction, "I_ACTION", I_ACTION)
            SetValue(lFunction, "I_CONTEXTDESCRIPTION", I_CONTEXTDESCRIPTION)
            SetValue(lFunction, "I_CONTEXTFRAGMENT", I_CONTEXTFRAGMENT)
            SetValue(lFunction, "I_NODEFRAGMENT", I_NODEFRAGMENT)
            SetValue(lFunction, "I_TEMPLATE", I_TEMPLATE)
            SetValue(lFunction, "I_TMPLID", I_TMPLID)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            Invoke(lFunction)
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            E_MESSAGES = lFunction.GetString("E_MESSAGES")
            E_RESULT = lFunction.GetString("E_RESULT")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
        End Sub

        ''' <summary>
        ''' Calls RSWAD_TEMPLATE_SERVICES, passing I_ACTION, I_INPUT, I_TMPLID and two string flags
        ''' unchanged. It returns both E_RESULT and E_URL.
        ''' </summary>
        Public Sub RSWAD_TEMPLATE_SERVICES(ByVal I_ACTION As String, ByVal I_EXTENDED_CHECK As String, ByVal I_INPUT As String, ByVal I_NO_TEXT_SUBST As String, ByVal I_TMPLID As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_RESULT As String, ByRef E_SUBRC As Integer, ByRef E_URL As String, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)
            Dim lFunction As RfcFunction = CreateFunction("RSWAD_TEMPLATE_SERVICES")
            SetValue(lFunction, "I_ACTION", I_ACTION)
            SetValue(lFunction, "I_EXTENDED_CHECK", I_EXTENDED_CHECK)
            SetValue(lFunction, "I_INPUT", I_INPUT)
            SetValue(lFunction, "I_NO_TEXT_SUBST", I_NO_TEXT_SUBST)
            SetValue(lFunction, "I_TMPLID", I_TMPLID)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            Invoke(lFunction)
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            E_RESULT = lFunction.GetString("E_RESULT")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            E_URL = lFunction.GetString("E_URL")
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
        End Sub

        ''' <summary>
        ''' Calls RSBEXTR_CHECK_OBJECTS. C_T_TRANSPORT_OBJECTS goes both ways: it is sent before
        ''' Invoke and overwritten from the reply after. E_PACKAGE_REQUIRED and E_REQUESTS_REQUIRED
        ''' are Strings left uninterpreted here.
        ''' </summary>
        Public Sub RSBEXTR_CHECK_OBJECTS(ByVal I_SIMULATE_WRITE As String, ByRef E_MAX_MESSAGE_TYPE As String, ByRef E_PACKAGE_REQUIRED As String, ByRef E_REQUESTS_REQUIRED As String, ByRef E_SUBRC As Integer, ByRef C_T_TRANSPORT_OBJECTS As RSBEXTR_T_TLOGO_TRANS, ByRef E_T_MESSAGE As BICS_PROV_T_MESSAGE)
            Dim lFunction As RfcFunction = CreateFunction("RSBEXTR_CHECK_OBJECTS")
            SetValue(lFunction, "I_SIMULATE_WRITE", I_SIMULATE_WRITE)
            SetTable(lFunction, "C_T_TRANSPORT_OBJECTS", C_T_TRANSPORT_OBJECTS)
            SetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
            Invoke(lFunction)
            E_MAX_MESSAGE_TYPE = lFunction.GetString("E_MAX_MESSAGE_TYPE")
            E_PACKAGE_REQUIRED = lFunction.GetString("E_PACKAGE_REQUIRED")
            E_REQUESTS_REQUIRED = lFunction.GetString("E_REQUESTS_REQUIRED")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "C_T_TRANSPORT_OBJECTS", C_T_TRANSPORT_OBJECTS)
            GetTable(lFunction, "E_T_MESSAGE", E_T_MESSAGE)
        End Sub

    End Class

    ''' <summary>
    ''' This namespace declares its own BICS_PROV_S_MESSAGE and BICS_PROV_T_MESSAGE with the same
    ''' fields as RSR_XLS_RFC. Being in different namespaces, they are distinct types, so a message
    ''' table from one proxy can be handed to the other only by copying rows.
    ''' </summary>
    Public Class BICS_PROV_S_MESSAGE
        Public Property MSGTY As String = ""
        Public Property MSGID As String = ""
        Public Property MSGNO As String = ""
        Public Property MESSAGE As String = ""
    End Class

    Public Class BICS_PROV_T_MESSAGE
        Inherits BExTable(Of BICS_PROV_S_MESSAGE)
    End Class

    ''' <summary>
    ''' Row of C_T_R3TEXT for both RSBEX_TEXTS_GET and RSBEX_TEXTS_SET; every field starts as an
    ''' empty string.
    ''' </summary>
    Public Class RSZW_X_TEXT
        Public Property TEXTID As String = ""
        Public Property LANGU As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RSZW_X_TEXTTable
        Inherits BExTable(Of RSZW_X_TEXT)
    End Class

    ''' <summary>
    ''' Row of C_T_R3TEXTRESOURCE, which carries a TEXTID like RSZW_X_TEXT.
    ''' </summary>
    Public Class RSZW_X_TEXTRESOURCE
        Public Property RESOURCEID As String = ""
        Public Property TEXTID As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RSZW_X_TEXTRESOURCETable
        Inherits BExTable(Of RSZW_X_TEXTRESOURCE)
    End Class

    ''' <summary>
    ''' Content row for E_T_DATA and E_T_XMIME_DATA. The data travels as the String LINE, not as a
    ''' Byte array.
    ''' </summary>
    Public Class RSZW_BLOBDATA
        Public Property LINE As String = ""
    End Class

    Public Class RSZW_T_BLOBDATA
        Inherits BExTable(Of RSZW_BLOBDATA)
    End Class

    ''' <summary>
    ''' File entry row; FILESIZE is a String like every other field here.
    ''' </summary>
    Public Class RSZWMD_X_MIME
        Public Property FILENAME As String = ""
        Public Property FILEPATH As String = ""
        Public Property MIMETYPE As String = ""
        Public Property FILESIZE As String = ""
    End Class

    Public Class RSZWMD_TX_MIME
        Inherits BExTable(Of RSZWMD_X_MIME)
    End Class

    Public Class RSZWMD_X_ITEMPARAM
        Public Property ITEMID As String = ""
        Public Property NAME As String = ""
        Public Property VALUE As String = ""
    End Class

    ''' <summary>
    ''' Name and value pair for I_T_PARAMS of RSWAD_PF_WEBPUBGETVH.
    ''' </summary>
    Public Class RSWEBPUB_S_PARAMETER
        Public Property NAME As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RSWEBPUB_T_PARAMETER
        Inherits BExTable(Of RSWEBPUB_S_PARAMETER)
    End Class

    ''' <summary>
    ''' Row of E_T_CHAVT returned by RSWAD_PF_WEBPUBGETVH.
    ''' </summary>
    Public Class RSWEBPUB_S_ATR_F4
        Public Property ATTRINM As String = ""
        Public Property KEY As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RSWEBPUB_T_ATR_F4
        Inherits BExTable(Of RSWEBPUB_S_ATR_F4)
    End Class

    ''' <summary>
    ''' Line row wrapped by RRXW3THTML, which is used for both E_T_HTML and E_T_SMIME_DATA.
    ''' </summary>
    Public Class W3HTML
        Public Property LINE As String = ""
    End Class

    Public Class RRXW3THTML
        Inherits BExTable(Of W3HTML)
    End Class

    ''' <summary>
    ''' Line row for C_T_MDDATA. Metadata from RSWAD_STATIC_METADATA_IO can thus arrive as E_MDDATA
    ''' bytes, as E_MDSTRING, E_MDTEXT or E_MDXML strings, or as these lines.
    ''' </summary>
    Public Class TBL4096
        Public Property LINE As String = ""
    End Class

    Public Class TBL4096Table
        Inherits BExTable(Of TBL4096)
    End Class

    ''' <summary>
    ''' Row of E_T_FIXVAL pairing KEY with TEXT.
    ''' </summary>
    Public Class RRXW1_FIXVAL
        Public Property KEY As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RRXW1_FIXVALTable
        Inherits BExTable(Of RRXW1_FIXVAL)
    End Class

    ''' <summary>
    ''' Uses TYPE, ID and NUMBER where BICS_PROV_S_MESSAGE uses MSGTY, MSGID and MSGNO, so code that
    ''' merges both message tables maps the fields by hand.
    ''' </summary>
    Public Class BAPIRET2
        Public Property TYPE As String = ""
        Public Property ID As String = ""
        Public Property NUMBER As String = ""
        Public Property MESSAGE As String = ""
    End Class

    Public Class BAPIRET2Table
        Inherits BExTable(Of BAPIRET2)
    End Class

    ''' <summary>
    ''' Row of C_T_TRANSPORT_OBJECTS; all four fields are strings starting empty.
    ''' </summary>
    Public Class RSBEXTR_S_TLOGO_TRANS
        Public Property TLOGO As String = ""
        Public Property OBJNM As String = ""
        Public Property DEVCLASS As String = ""
        Public Property TRKORR As String = ""
    End Class

    Public Class RSBEXTR_T_TLOGO_TRANS
        Inherits BExTable(Of RSBEXTR_S_TLOGO_TRANS)
    End Class

End Namespace
