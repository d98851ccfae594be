Imports Microsoft.Win32

Namespace Global.com.sap.bi.et.common

    ''' <summary>The user's switches under HKEY_CURRENT_USER\Software\SAP\BEx\&lt;section&gt;.</summary>
    Public NotInheritable Class BExRegistryServices

        Private Const cRoot As String = "Software\SAP\BEx\"

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The switch as Boolean: a number other than 0, or "X", "TRUE", "YES", "ON" is True; absent
        ''' or empty gives the default.
        ''' </summary>
        Public Shared Function RegistryGetBool(ByVal iSection As String, ByVal iName As String, ByVal iDefault As Boolean) As Boolean
            Dim lValue As Object = RegistryGetValue(iSection, iName)
            If lValue Is Nothing Then Return iDefault
            If TypeOf lValue Is Integer OrElse TypeOf lValue Is Long Then Return Convert.ToInt64(lValue) <> 0
            Dim lText As String = lValue.ToString().Trim().ToUpperInvariant()
            If lText = "" Then Return iDefault
            Dim lNumber As Long
            If Long.TryParse(lText, lNumber) Then Return lNumber <> 0
            Return lText = "X" OrElse lText = "TRUE" OrElse lText = "YES" OrElse lText = "ON"
        End Function

        ''' <summary>The switch as Integer; absent or not a number gives the default.</summary>
        Public Shared Function RegistryGetInt(ByVal iSection As String, ByVal iName As String, ByVal iDefault As Integer) As Integer
            Dim lValue As Object = RegistryGetValue(iSection, iName)
            If lValue Is Nothing Then Return iDefault
            If TypeOf lValue Is Integer Then Return CInt(lValue)
            Dim lNumber As Integer
            If Integer.TryParse(lValue.ToString().Trim(), lNumber) Then Return lNumber
            Return iDefault
        End Function

        Private Shared Function RegistryGetValue(ByVal iSection As String, ByVal iName As String) As Object
            Using lKey As RegistryKey = Registry.CurrentUser.OpenSubKey(cRoot & iSection)
                If lKey Is Nothing Then Return Nothing
                Return lKey.GetValue(iName)
            End Using
        End Function

    End Class

End Namespace
