Imports System.Diagnostics
Imports System.Reflection

Namespace Global.com.sap.bi.et.common

    ''' <summary>Writes the product's trace lines to System.Diagnostics.Trace.</summary>
    Public NotInheritable Class BExTrace

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The application's name: the entry assembly's, or this library's where there is no entry
        ''' assembly (as under a test host). Sent to the back end as FRONTEND_TOOL.
        ''' </summary>
        Public Shared ReadOnly Property APPPrefix() As String
            Get
                Return ApplicationAssembly().GetName().Name
            End Get
        End Property

        ''' <summary>The file version of the entry assembly (or this library's); sent as FRONTEND_TOOL_VERSION.</summary>
        Public Shared Function GetEntryAssemblyFileVersion() As String
            Dim lAssembly As Assembly = ApplicationAssembly()
            Dim lVersion As String = Nothing
            Try
                If lAssembly.Location <> "" Then
                    lVersion = FileVersionInfo.GetVersionInfo(lAssembly.Location).FileVersion
                End If
            Catch ex As Exception
                lVersion = Nothing
            End Try
            If String.IsNullOrEmpty(lVersion) Then
                Dim lAttribute As AssemblyFileVersionAttribute = CType(Attribute.GetCustomAttribute(lAssembly, GetType(AssemblyFileVersionAttribute)), AssemblyFileVersionAttribute)
                If lAttribute IsNot Nothing Then lVersion = lAttribute.Version
            End If
            If String.IsNullOrEmpty(lVersion) Then lVersion = lAssembly.GetName().Version.ToString()
            Return lVersion
        End Function

        Public Shared Sub WriteLine(ByVal iMessage As String)
            Trace.WriteLine(iMessage, APPPrefix)
        End Sub

        Public Shared Sub WriteException(ByVal iMessage As String, ByVal iException As Exception)
            If iException Is Nothing Then
                Trace.WriteLine(iMessage, APPPrefix)
            Else
                Trace.WriteLine(iMessage & iException.ToString(), APPPrefix)
            End If
        End Sub

        Private Shared Function ApplicationAssembly() As Assembly
            Dim lAssembly As Assembly = Assembly.GetEntryAssembly()
            If lAssembly Is Nothing Then lAssembly = GetType(BExTrace).Assembly
            Return lAssembly
        End Function

    End Class

End Namespace
