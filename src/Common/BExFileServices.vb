Imports System.IO

Namespace Global.com.sap.bi.et.common

    ''' <summary>File helpers.</summary>
    Public NotInheritable Class BExFileServices

        Private Sub New()
        End Sub

        ''' <summary>The text without a leading byte-order mark; Nothing stays Nothing.</summary>
        Public Shared Function StripBOM(ByVal iText As String) As String
            If iText Is Nothing Then Return Nothing
            If iText.StartsWith(ChrW(&HFEFF), StringComparison.Ordinal) Then Return iText.Substring(1)
            ' A UTF-8 mark read as single-byte characters.
            If iText.StartsWith(ChrW(&HEF) & ChrW(&HBB) & ChrW(&HBF), StringComparison.Ordinal) Then Return iText.Substring(3)
            Return iText
        End Function

        ''' <summary>Creates the folder and all its parents where missing.</summary>
        Public Shared Sub CreatePathFull(ByVal iPath As String)
            Directory.CreateDirectory(iPath)
        End Sub

        ''' <summary>The temporary folder, ending with a separator.</summary>
        Public Shared Function GetTempPathFN() As String
            Dim lPath As String = Path.GetTempPath()
            If Not lPath.EndsWith(Path.DirectorySeparatorChar) AndAlso Not lPath.EndsWith(Path.AltDirectorySeparatorChar) Then
                lPath &= Path.DirectorySeparatorChar
            End If
            Return lPath
        End Function

        ''' <summary>Deletes the file, read-only or not; a missing file is no error.</summary>
        Public Shared Sub RemoveFileForcedFN(ByVal iFileName As String)
            If Not File.Exists(iFileName) Then Return
            File.SetAttributes(iFileName, FileAttributes.Normal)
            File.Delete(iFileName)
        End Sub

        ''' <summary>Appends the text to the file, creating it where missing.</summary>
        Public Shared Sub AppendStringToFileFN(ByVal iFileName As String, ByVal iText As String)
            File.AppendAllText(iFileName, iText)
        End Sub

    End Class

End Namespace
