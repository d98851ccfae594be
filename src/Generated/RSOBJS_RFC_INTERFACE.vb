Imports SAP.Middleware.Connector

Namespace RSOBJS_RFC_INTERFACE

    ''' <summary>Proxy of function group RSOBJS_RFC_INTERFACE (object repository nodes, checks and deletion).</summary>
    Public Class BExGeneratedRSOBJS_RFC_INTERFACE
        Inherits BExGeneratedFunctionGroup

        ''' <summary>
        ''' Input structures go through SetStructure and the search attributes through SetTable. Of
        ''' the output tables, only E_T_MESSAGES is also sent. E_T_NODE_PROPERTIES and E_T_NODES are
        ''' only passed to GetTable after the call, so rows the caller put in them never reach the
        ''' remote side.
        ''' </summary>
        Public Sub RSOBJS_GET_NODES(ByVal I_S_PARAMS As RSOBJS_S_INPUT_PARAMS, ByVal I_S_SEARCH_PARAMS As RSOBJS_S_SEARCH_PARAMS, ByVal I_T_SEARCH_ATTRIBUTES As RSOBJS_T_SEARCH_ATTR, ByRef E_SUBRC As Integer, ByRef E_T_NODE_PROPERTIES As RSOBJS_T_NODE_PROPERTIES, ByRef E_T_NODES As RSOBJS_T_NODES_RFC, ByRef E_T_MESSAGES As BICS_PROV_T_MESSAGE)
            Dim lFunction As RfcFunction = CreateFunction("RSOBJS_GET_NODES")
            SetStructure(lFunction, "I_S_PARAMS", I_S_PARAMS)
            SetStructure(lFunction, "I_S_SEARCH_PARAMS", I_S_SEARCH_PARAMS)
            SetTable(lFunction, "I_T_SEARCH_ATTRIBUTES", I_T_SEARCH_ATTRIBUTES)
            SetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_NODE_PROPERTIES", E_T_NODE_PROPERTIES)
            GetTable(lFunction, "E_T_NODES", E_T_NODES)
            GetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
        End Sub

        ''' <summary>
        ''' Same remote parameters as RSOBJS_GET_NODES, but here every table, I_T_SEARCH_ATTRIBUTES
        ''' included, is ByRef. Each is sent with SetTable and also passed to GetTable afterwards,
        ''' so the node tables go out with their current rows and the search attributes are read
        ''' back too.
        ''' </summary>
        Public Sub RSOBJS_GET_NODES_X(ByVal I_S_PARAMS As RSOBJS_S_INPUT_PARAMS, ByVal I_S_SEARCH_PARAMS As RSOBJS_S_SEARCH_PARAMS, ByRef E_SUBRC As Integer, ByRef E_T_MESSAGES As BICS_PROV_T_MESSAGE, ByRef E_T_NODE_PROPERTIES As RSOBJS_T_NODE_PROPERTIES, ByRef E_T_NODES As RSOBJS_T_NODES_RFC, ByRef I_T_SEARCH_ATTRIBUTES As RSOBJS_T_SEARCH_ATTR)
            Dim lFunction As RfcFunction = CreateFunction("RSOBJS_GET_NODES_X")
            SetStructure(lFunction, "I_S_PARAMS", I_S_PARAMS)
            SetStructure(lFunction, "I_S_SEARCH_PARAMS", I_S_SEARCH_PARAMS)
            SetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
            SetTable(lFunction, "E_T_NODE_PROPERTIES", E_T_NODE_PROPERTIES)
            SetTable(lFunction, "E_T_NODES", E_T_NODES)
            SetTable(lFunction, "I_T_SEARCH_ATTRIBUTES", I_T_SEARCH_ATTRIBUTES)
            Invoke(lFunction)
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
            GetTable(lFunction, "E_T_NODE_PROPERTIES", E_T_NODE_PROPERTIES)
            GetTable(lFunction, "E_T_NODES", E_T_NODES)
            GetTable(lFunction, "I_T_SEARCH_ATTRIBUTES", I_T_SEARCH_ATTRIBUTES)
        End Sub

        ''' <summary>
        ''' Sends the delete options and the reference-change parameters. The check result and new
        ''' node are built by GetStructure(Of T) and assigned to the ByRef arguments, which replaces
        ''' the caller's objects rather than filling them. E_T_WHERE_USED_LIST is only read back,
        ''' never sent.
        ''' </summary>
        Public Sub RSOBJS_ALTER_NODE_REFS(ByVal I_S_DELETE_OPTIONS As RSOBJS_S_DELETE_OPTIONS, ByVal I_S_PARAMS As RSOBJS_S_ALTER_NODE_REFS_RFC, ByRef E_S_CHECK_RESULT As RSOBJS_S_CHECK_RESULT_RFC, ByRef E_S_NEW_NODE As RSOBJS_S_NODES_RFC, ByRef E_SUBRC As Integer, ByRef E_T_WHERE_USED_LIST As RSOBJS_T_WHERE_USED_LIST, ByRef E_T_MESSAGES As BICS_PROV_T_MESSAGE)
            Dim lFunction As RfcFunction = CreateFunction("RSOBJS_ALTER_NODE_REFS")
            SetStructure(lFunction, "I_S_DELETE_OPTIONS", I_S_DELETE_OPTIONS)
            SetStructure(lFunction, "I_S_PARAMS", I_S_PARAMS)
            SetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
            Invoke(lFunction)
            E_S_CHECK_RESULT = GetStructure(Of RSOBJS_S_CHECK_RESULT_RFC)(lFunction, "E_S_CHECK_RESULT")
            E_S_NEW_NODE = GetStructure(Of RSOBJS_S_NODES_RFC)(lFunction, "E_S_NEW_NODE")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_WHERE_USED_LIST", E_T_WHERE_USED_LIST)
            GetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
        End Sub

        ''' <summary>
        ''' I_USE_B4HANA_CLIENT is sent as a plain string beside the init structure, and
        ''' E_S_INIT_VALUES is replaced by a new structure from GetStructure. E_T_SEARCH_ATTRIBUTES
        ''' comes back as RSOBJS_T_SEARCH_ATTR, the same type RSOBJS_GET_NODES takes, so it can be
        ''' handed straight on as that method's search attribute table.
        ''' </summary>
        Public Sub RSOBJS_INIT(ByVal I_S_PARAMS As RSOBJS_S_INIT_PARAMS_RFC, ByVal I_USE_B4HANA_CLIENT As String, ByRef E_S_INIT_VALUES As RSOBJS_S_INIT_VALUES_RFC, ByRef E_SUBRC As Integer, ByRef E_T_DISP_VALUES As RSOBJS_T_DISP_VALUES_RFC, ByRef E_T_SEARCH_ATTRIBUTES As RSOBJS_T_SEARCH_ATTR, ByRef E_T_MESSAGES As BICS_PROV_T_MESSAGE)
            Dim lFunction As RfcFunction = CreateFunction("RSOBJS_INIT")
            SetStructure(lFunction, "I_S_PARAMS", I_S_PARAMS)
            SetValue(lFunction, "I_USE_B4HANA_CLIENT", I_USE_B4HANA_CLIENT)
            SetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
            Invoke(lFunction)
            E_S_INIT_VALUES = GetStructure(Of RSOBJS_S_INIT_VALUES_RFC)(lFunction, "E_S_INIT_VALUES")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_DISP_VALUES", E_T_DISP_VALUES)
            GetTable(lFunction, "E_T_SEARCH_ATTRIBUTES", E_T_SEARCH_ATTRIBUTES)
            GetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
        End Sub

        ''' <summary>
        ''' Works like RSOBJS_DELETE without the delete options. The check result, return code,
        ''' where-used list and messages come back the same way, and all of them are read only after
        ''' Invoke returns.
        ''' </summary>
        Public Sub RSOBJS_CHECK(ByVal I_S_PARAMS As RSOBJS_S_CHECK_RFC, ByRef E_S_CHECK_RESULT As RSOBJS_S_CHECK_RESULT_RFC, ByRef E_SUBRC As Integer, ByRef E_T_WHERE_USED_LIST As RSOBJS_T_WHERE_USED_LIST, ByRef E_T_MESSAGES As BICS_PROV_T_MESSAGE)
            Dim lFunction As RfcFunction = CreateFunction("RSOBJS_CHECK")
            SetStructure(lFunction, "I_S_PARAMS", I_S_PARAMS)
            SetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
            Invoke(lFunction)
            E_S_CHECK_RESULT = GetStructure(Of RSOBJS_S_CHECK_RESULT_RFC)(lFunction, "E_S_CHECK_RESULT")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_WHERE_USED_LIST", E_T_WHERE_USED_LIST)
            GetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
        End Sub

        ''' <summary>
        ''' Takes the same RSOBJS_S_DELETE_OPTIONS type as RSOBJS_ALTER_NODE_REFS and returns the
        ''' same outputs as RSOBJS_CHECK. E_S_CHECK_RESULT is replaced after Invoke, and
        ''' E_T_WHERE_USED_LIST is only read back.
        ''' </summary>
        Public Sub RSOBJS_DELETE(ByVal I_S_DELETE_OPTIONS As RSOBJS_S_DELETE_OPTIONS, ByVal I_S_PARAMS As RSOBJS_S_DELETE_RFC, ByRef E_S_CHECK_RESULT As RSOBJS_S_CHECK_RESULT_RFC, ByRef E_SUBRC As Integer, ByRef E_T_WHERE_USED_LIST As RSOBJS_T_WHERE_USED_LIST, ByRef E_T_MESSAGES As BICS_PROV_T_MESSAGE)
            Dim lFunction As RfcFunction = CreateFunction("RSOBJS_DELETE")
            SetStructure(lFunction, "I_S_DELETE_OPTIONS", I_S_DELETE_OPTIONS)
            SetStructure(lFunction, "I_S_PARAMS", I_S_PARAMS)
            SetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
            Invoke(lFunction)
            E_S_CHECK_RESULT = GetStructure(Of RSOBJS_S_CHECK_RESULT_RFC)(lFunction, "E_S_CHECK_RESULT")
            E_SUBRC = lFunction.GetInt("E_SUBRC")
            GetTable(lFunction, "E_T_WHERE_USED_LIST", E_T_WHERE_USED_LIST)
            GetTable(lFunction, "E_T_MESSAGES", E_T_MESSAGES)
        End Sub

    End Class

    ''' <summary>
    ''' NODEID, OBJTYPE and INFOCUBE are sent together as one structure through SetStructure. Any
    ''' field the caller leaves unset holds an empty string.
    ''' </summary>
    Public Class RSOBJS_S_INPUT_PARAMS
        Public Property NODEID As String = ""
        Public Property OBJTYPE As String = ""
        Public Property INFOCUBE As String = ""
    End Class

    ''' <summary>
    ''' MAXHITS is a String, so the hit limit is supplied as text rather than as a number.
    ''' </summary>
    Public Class RSOBJS_S_SEARCH_PARAMS
        Public Property TEXT As String = ""
        Public Property OBJTYPE As String = ""
        Public Property MAXHITS As String = ""
    End Class

    Public Class RSOBJS_S_SEARCH_ATTR
        Public Property NAME As String = ""
        Public Property TEXT As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RSOBJS_T_SEARCH_ATTR
        Inherits BExTable(Of RSOBJS_S_SEARCH_ATTR)
    End Class

    ''' <summary>
    ''' Used both as the row type of RSOBJS_T_NODES_RFC and on its own as E_S_NEW_NODE from
    ''' RSOBJS_ALTER_NODE_REFS, so a new node has the same shape as a listed one.
    ''' </summary>
    Public Class RSOBJS_S_NODES_RFC
        Public Property NODEID As String = ""
        Public Property PARENTID As String = ""
        Public Property OBJTYPE As String = ""
        Public Property OBJNM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSOBJS_T_NODES_RFC
        Inherits BExTable(Of RSOBJS_S_NODES_RFC)
    End Class

    ''' <summary>
    ''' Shares the NODEID field with RSOBJS_S_NODES_RFC. The property table and the node table come
    ''' back as separate tables from the same call.
    ''' </summary>
    Public Class RSOBJS_S_NODE_PROPERTIES
        Public Property NODEID As String = ""
        Public Property NAME As String = ""
        Public Property VALUE As String = ""
    End Class

    Public Class RSOBJS_T_NODE_PROPERTIES
        Inherits BExTable(Of RSOBJS_S_NODE_PROPERTIES)
    End Class

    ''' <summary>
    ''' Sent as I_S_PARAMS of RSOBJS_ALTER_NODE_REFS, carrying both the current OBJNM and NEW_OBJNM
    ''' in one structure.
    ''' </summary>
    Public Class RSOBJS_S_ALTER_NODE_REFS_RFC
        Public Property NODEID As String = ""
        Public Property OBJTYPE As String = ""
        Public Property OBJNM As String = ""
        Public Property NEW_OBJNM As String = ""
    End Class

    ''' <summary>
    ''' The flags are Strings, not Booleans, so values must be passed in the remote side's text
    ''' form. The same structure type serves both RSOBJS_ALTER_NODE_REFS and RSOBJS_DELETE.
    ''' </summary>
    Public Class RSOBJS_S_DELETE_OPTIONS
        Public Property SIMULATE As String = ""
        Public Property FORCE As String = ""
        Public Property WITH_DEPENDENTS As String = ""
    End Class

    ''' <summary>
    ''' Returned by RSOBJS_ALTER_NODE_REFS, RSOBJS_CHECK and RSOBJS_DELETE. Each of those calls
    ''' replaces the caller's instance with a new one.
    ''' </summary>
    Public Class RSOBJS_S_CHECK_RESULT_RFC
        Public Property OBJNM As String = ""
        Public Property RESULT As String = ""
        Public Property TEXT As String = ""
    End Class

    ''' <summary>
    ''' Row of the where-used list that those same three methods read back without ever sending it.
    ''' </summary>
    Public Class RSOBJS_S_WHERE_USED_LIST
        Public Property OBJTYPE As String = ""
        Public Property OBJNM As String = ""
        Public Property TXTLG As String = ""
    End Class

    Public Class RSOBJS_T_WHERE_USED_LIST
        Inherits BExTable(Of RSOBJS_S_WHERE_USED_LIST)
    End Class

    Public Class RSOBJS_S_INIT_PARAMS_RFC
        Public Property OBJTYPE As String = ""
        Public Property INFOCUBE As String = ""
        Public Property LANGU As String = ""
    End Class

    ''' <summary>
    ''' ROOT, OBJTYPE and MAXHITS come back from RSOBJS_INIT. They share names with fields of
    ''' RSOBJS_S_INPUT_PARAMS and RSOBJS_S_SEARCH_PARAMS, but nothing here copies them across.
    ''' </summary>
    Public Class RSOBJS_S_INIT_VALUES_RFC
        Public Property ROOT As String = ""
        Public Property OBJTYPE As String = ""
        Public Property MAXHITS As String = ""
    End Class

    Public Class RSOBJS_S_DISP_VALUES_RFC
        Public Property NAME As String = ""
        Public Property KEY As String = ""
        Public Property TEXT As String = ""
    End Class

    Public Class RSOBJS_T_DISP_VALUES_RFC
        Inherits BExTable(Of RSOBJS_S_DISP_VALUES_RFC)
    End Class

    ''' <summary>
    ''' RSOBJS_S_CHECK_RFC and RSOBJS_S_DELETE_RFC hold the same three fields but are separate
    ''' types, so one cannot be passed where the other is expected.
    ''' </summary>
    Public Class RSOBJS_S_CHECK_RFC
        Public Property NODEID As String = ""
        Public Property OBJTYPE As String = ""
        Public Property OBJNM As String = ""
    End Class

    Public Class RSOBJS_S_DELETE_RFC
        Public Property NODEID As String = ""
        Public Property OBJTYPE As String = ""
        Public Property OBJNM As String = ""
    End Class

    ''' <summary>
    ''' Same fields as BICS_PROV_MESSAGE in the other namespaces, but under a different class name.
    ''' Message tables from these methods cannot be passed to methods in those namespaces without
    ''' copying their rows.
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

End Namespace
