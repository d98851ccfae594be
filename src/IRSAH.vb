' Declares a contract for a set of remote operations that all go through a shared SAPConnection
' property. Each operation comes as a triple. There is a plain member, a _CreateET member with an
' identical parameter list, and a _CreateTables member that takes only the operation's table
' argument, or nothing when there is none. Every member is a Sub, so results can only come back
' through ByRef parameters.
Imports com.sap.bi.et.Common

Public Interface IRSAH
    ''' <summary>
    ''' Read-write property of type BExSAPConnection; each interface in this group declares the same
    ''' property, so one connection object can be assigned to all of them.
    ''' </summary>
    Property SAPConnection() As BExSAPConnection
    Sub InitPrepare()
    ''' <summary>
    ''' All four arguments are ByRef, including the table, so an implementation may replace the
    ''' caller's variables rather than only read them.
    ''' </summary>
    Sub RSAH_LAUNCH_EXCEL(ByRef I_GENUNIID As String, ByRef I_OBJVERS As String, ByRef I_WORKBOOKID As String, ByRef I_T_VAR As RSAH.RRX_VARTable)
    Sub RSAH_LAUNCH_EXCEL_CreateET(ByRef I_GENUNIID As String, ByRef I_OBJVERS As String, ByRef I_WORKBOOKID As String, ByRef I_T_VAR As RSAH.RRX_VARTable)
    ''' <summary>
    ''' Keeps only the table argument of RSAH_LAUNCH_EXCEL and drops the three string arguments.
    ''' </summary>
    Sub RSAH_LAUNCH_EXCEL_CreateTables(ByRef I_T_VAR As RSAH.RRX_VARTable)
    Sub RSAH_GET_ROUTING_INFO(ByRef E_DECORATE_GWHOST As String, ByRef E_DECORATE_GWSERVICE As String)
    Sub RSAH_GET_ROUTING_INFO_CreateET(ByRef E_DECORATE_GWHOST As String, ByRef E_DECORATE_GWSERVICE As String)
    ''' <summary>
    ''' The parameter list is empty to match RSAH_GET_ROUTING_INFO, which has no table argument.
    ''' </summary>
    Sub RSAH_GET_ROUTING_INFO_CreateTables()
    ''' <summary>
    ''' E_SUBRC is a ByRef Integer returned alongside the ByRef result table.
    ''' </summary>
    Sub RSAH_DISPLAY_REPORT_F4(ByRef I_TITLE As String, ByRef E_SUBRC As Integer, ByRef E_T_GENUNIID As RSAH.W3HTMLTable)
    Sub RSAH_DISPLAY_REPORT_F4_CreateET(ByRef I_TITLE As String, ByRef E_SUBRC As Integer, ByRef E_T_GENUNIID As RSAH.W3HTMLTable)
    Sub RSAH_DISPLAY_REPORT_F4_CreateTables(ByRef E_T_GENUNIID As RSAH.W3HTMLTable)
    Sub RSAH_BIW_SERVER(ByRef CLIENT As String, ByRef LANGU As String, ByRef USER As String)
    Sub RSAH_BIW_SERVER_CreateET(ByRef CLIENT As String, ByRef LANGU As String, ByRef USER As String)
    Sub RSAH_BIW_SERVER_CreateTables()
    Sub RSAH_ENSURE_GUI_VISIBLE(ByRef SWITCH As String)
    Sub RSAH_ENSURE_GUI_VISIBLE_CreateET(ByRef SWITCH As String)
    Sub RSAH_ENSURE_GUI_VISIBLE_CreateTables()
    Sub RSAH_LAUNCH_TRANSACTION_SLAVE(ByRef TRANSACTION As String)
    Sub RSAH_LAUNCH_TRANSACTION_SLAVE_CreateET(ByRef TRANSACTION As String)
    Sub RSAH_LAUNCH_TRANSACTION_SLAVE_CreateTables()
    Sub RSAH_LAUNCH_TRANSACTION_MASTER(ByRef TRANSACTION As String)
    Sub RSAH_LAUNCH_TRANSACTION_MASTER_CreateET(ByRef TRANSACTION As String)
    Sub RSAH_LAUNCH_TRANSACTION_MASTER_CreateTables()
    Sub RSAH_BIW_CALL_SERVER(ByRef GWHOST As String, ByRef GWSERV As String, ByRef PROGID As String)
    Sub RSAH_BIW_CALL_SERVER_CreateET(ByRef GWHOST As String, ByRef GWSERV As String, ByRef PROGID As String)
    Sub RSAH_BIW_CALL_SERVER_CreateTables()
End Interface
