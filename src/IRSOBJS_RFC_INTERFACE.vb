' Declares a connection-bound contract for node operations: reading nodes, initialising, checking,
' altering references and deleting. Every Sub takes structured input parameters first, then output
' structures and tables, and ends with a BICS_PROV_T_MESSAGE table and an Integer eSubRc, all
' ByRef. The one exception is RSOBJS_INIT, which adds one optional flag after them. This interface
' declares no InitPrepare member.
Imports com.sap.bi.et.Common
Public Interface IRSOBJS_RFC_INTERFACE
	Property SAPConnection() As BExSAPConnection
	Sub RSOBJS_GET_NODES(ByRef isParams As RSOBJS_RFC_INTERFACE.RSOBJS_S_INPUT_PARAMS,ByRef isSearchParams As RSOBJS_RFC_INTERFACE.RSOBJS_S_SEARCH_PARAMS,ByRef itSearchAttributes As RSOBJS_RFC_INTERFACE.RSOBJS_T_SEARCH_ATTR,ByRef etNodes As RSOBJS_RFC_INTERFACE.RSOBJS_T_NODES_RFC,ByRef etNodeProperties As RSOBJS_RFC_INTERFACE.RSOBJS_T_NODE_PROPERTIES,ByRef etMessages As RSOBJS_RFC_INTERFACE.BICS_PROV_T_MESSAGE,ByRef eSubRc As Integer)
   ''' <summary>
   ''' Its parameter list matches RSOBJS_GET_NODES name for name and type for type.
   ''' </summary>
   Sub RSOBJS_GET_NODES_X(ByRef isParams As RSOBJS_RFC_INTERFACE.RSOBJS_S_INPUT_PARAMS,ByRef isSearchParams As RSOBJS_RFC_INTERFACE.RSOBJS_S_SEARCH_PARAMS,ByRef itSearchAttributes As RSOBJS_RFC_INTERFACE.RSOBJS_T_SEARCH_ATTR,ByRef etNodes As RSOBJS_RFC_INTERFACE.RSOBJS_T_NODES_RFC,ByRef etNodeProperties As RSOBJS_RFC_INTERFACE.RSOBJS_T_NODE_PROPERTIES,ByRef etMessages As RSOBJS_RFC_INTERFACE.BICS_PROV_T_MESSAGE,ByRef eSubRc As Integer)
   ''' <summary>
   ''' Shares isDeleteOptions, esCheckResult and etWhereUsedList with RSOBJS_DELETE, and also
   ''' returns a single esNewNode structure.
   ''' </summary>
   Sub RSOBJS_ALTER_NODE_REFS(ByRef isParams As RSOBJS_RFC_INTERFACE.RSOBJS_S_ALTER_NODE_REFS_RFC,ByRef isDeleteOptions As RSOBJS_RFC_INTERFACE.RSOBJS_S_DELETE_OPTIONS,ByRef esCheckResult As RSOBJS_RFC_INTERFACE.RSOBJS_S_CHECK_RESULT_RFC,ByRef esNewNode As RSOBJS_RFC_INTERFACE.RSOBJS_S_NODES_RFC,ByRef etWhereUsedList As RSOBJS_RFC_INTERFACE.RSOBJS_T_WHERE_USED_LIST,ByRef etMessages As RSOBJS_RFC_INTERFACE.BICS_PROV_T_MESSAGE,ByRef eSubRc As Integer)
	''' <summary>
	''' iB4HanaClient defaults to False when omitted; VB requires it to sit after every required
	''' parameter, which is why it follows eSubRc.
	''' </summary>
	Sub RSOBJS_INIT(ByRef isParams As RSOBJS_RFC_INTERFACE.RSOBJS_S_INIT_PARAMS_RFC,ByRef esInitParams As RSOBJS_RFC_INTERFACE.RSOBJS_S_INIT_VALUES_RFC,ByRef etInitParamsTable As RSOBJS_RFC_INTERFACE.RSOBJS_T_DISP_VALUES_RFC,ByRef etSearchAttributes As RSOBJS_RFC_INTERFACE.RSOBJS_T_SEARCH_ATTR,ByRef etMessages As RSOBJS_RFC_INTERFACE.BICS_PROV_T_MESSAGE,ByRef eSubRc As Integer,Optional ByRef iB4HanaClient As Boolean = False)
       ''' <summary>
       ''' Returns the same check-result and where-used types as RSOBJS_DELETE and
       ''' RSOBJS_ALTER_NODE_REFS.
       ''' </summary>
       Sub RSOBJS_CHECK(ByRef isParams As RSOBJS_RFC_INTERFACE.RSOBJS_S_CHECK_RFC,ByRef esCheckResult As RSOBJS_RFC_INTERFACE.RSOBJS_S_CHECK_RESULT_RFC,ByRef etWhereUsedList As RSOBJS_RFC_INTERFACE.RSOBJS_T_WHERE_USED_LIST,ByRef etMessages As RSOBJS_RFC_INTERFACE.BICS_PROV_T_MESSAGE,ByRef eSubRc As Integer)
	Sub RSOBJS_DELETE(ByRef isParams As RSOBJS_RFC_INTERFACE.RSOBJS_S_DELETE_RFC,ByRef isDeleteOptions As RSOBJS_RFC_INTERFACE.RSOBJS_S_DELETE_OPTIONS,ByRef esCheckResult As RSOBJS_RFC_INTERFACE.RSOBJS_S_CHECK_RESULT_RFC,ByRef etWhereUsedList As RSOBJS_RFC_INTERFACE.RSOBJS_T_WHERE_USED_LIST,ByRef etMessages As RSOBJS_RFC_INTERFACE.BICS_PROV_T_MESSAGE,ByRef eSubRc As Integer)
End Interface
