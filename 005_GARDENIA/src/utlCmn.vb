' Shared path helpers. PathCompare treats two directories as equal once NormalizeDirectory has
' stripped trailing separators and upper-cased them. GetMyDocuments returns the current user's
' Documents folder.
Imports System.IO

Friend Class utlCmn

    Public Shared Function PathCompare(strDirectory1 As String, strDirectory2 As String) As Boolean
        Return (NormalizeDirectory(strDirectory1) = NormalizeDirectory(strDirectory2))
    End Function

    Public Shared Function NormalizeDirectory(strDirectory As String) As String
        ' Only trailing separators are removed, so "C:\Data\\" becomes "C:\DATA", but "a/b" and
        ' "a\b" still differ. Passing Nothing throws.
        Return strDirectory.TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar).ToUpperInvariant()
    End Function

    Public Shared Function GetMyDocuments() As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    End Function

End Class
