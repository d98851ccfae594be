Imports System.Windows.Forms
Imports sapnco

''' <summary>
''' SetTicket takes an index but GetTicket takes none, so which ticket the getter returns is up
''' to the implementation. GetCallType returns a plain Integer, so the meaning of each value is
''' set by the implementer, not by an enum here. FUNCTION_EXISTS lets callers test for a remote
''' function before calling it.
''' </summary>
Public Interface ISUNI
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' SAP connection property
    ''' </summary>
    ''' <returns>BExSAPConnection</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Property SAPConnection() As BExSAPConnection

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Check if function exists
    ''' </summary>
    ''' <param name="iFUNCNAME">Name of function</param>
    ''' <returns>Boolean</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Function FUNCTION_EXISTS(ByVal iFUNCNAME As String) As Boolean

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Set SSO ticket
    ''' </summary>
    ''' <param name="iTicket">Ticket</param>
    ''' <param name="iIndex">Index</param>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Sub SetTicket(ByVal iTicket As String, ByVal iIndex As Integer)

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Get SSO ticket
    ''' </summary>
    ''' <returns>String</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Function GetTicket() As String

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Get call type of the function
    ''' </summary>
    ''' <returns>Integer</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Function GetCallType() As Integer
End Interface
