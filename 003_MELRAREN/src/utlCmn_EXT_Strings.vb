' Replaces every character that is invalid in a file name, including path separators, with the
' chosen replacement character.
Imports System.IO

Partial Friend Class utlCmn

    Public Shared Function SanitizeFileName(ByVal strFileName As String, ByVal chrReplace As Char) As String

        For Each charInvalid As Char In Path.GetInvalidFileNameChars
            strFileName = strFileName.Replace(charInvalid, chrReplace)
        Next

        Return strFileName

    End Function

End Class
