' Builds timestamped zip archives in the local support folder and fills them with text. CreateZip
' names the file from the sanitized company name, a timestamp and an "-in" or "-out" suffix, and
' adds an _info.txt entry. It returns the open archive, or Nothing after reporting an error.
' SaveDownload calls it with the "-in" suffix, adds each string as a numbered .fmx entry, and
' closes the archive whether or not adding succeeds.
Imports System.IO
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json

Friend Class utlCloud
    Friend Enum genmCloudErrorCodes
        GeneralError = 1
        EmailAddressPasswordError = 2
    End Enum

    Private Shared Function CreateZip(strEmailAddress As String,
                               blnUpload As Boolean) As C1.C1Zip.C1ZipFile
        Try
            Dim strBusinessName As String = mgrGXBusinessInformation.Settings.CompanyName
            Dim strFileName As String = utlCmn.SanitizeFileName(strBusinessName, "_"c)
            ' The same timestamp text is also written as the Date line of _info.txt, which ties
            ' the file name to its contents.
            Dim strSuffix As String = Date.Now.ToString("yyyyMMdd-HHmmss-fffffff")
            strFileName &= "-" & strSuffix
            If blnUpload Then
                strFileName &= "-out"
            Else
                strFileName &= "-in"
            End If
            strFileName &= ".zip"
            strFileName = utlCmn.PathCombine(utlLocal.GetLocalDocumentPath(utlLocal.menmFolders.Support, "", False), strFileName)

            Dim c1zZip As New C1.C1Zip.C1ZipFile

            c1zZip.Create(strFileName)

            Using msBuffer As New MemoryStream
                Using swBuffer As New StreamWriter(msBuffer)
                    swBuffer.WriteLine("Business Name: " & strBusinessName)
                    swBuffer.WriteLine("Email Address: " & strEmailAddress)
                    swBuffer.WriteLine("Date: " & strSuffix)
                    swBuffer.Flush()

                    ' Rewinding after Flush lets the zip entry read the buffer from its start
                    ' instead of from the end.
                    msBuffer.Position = 0
                    c1zZip.Entries.Add(msBuffer, "_info.txt")
                    swBuffer.Close()
                End Using
            End Using

            Return c1zZip
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return Nothing
        End Try
    End Function

    Public Shared Sub SaveDownload(strEmailAddress As String,
                           lstXML As List(Of String))
        Dim c1zZip As C1.C1Zip.C1ZipFile = CreateZip(strEmailAddress, False)
        ' Nothing means CreateZip has already reported its error, so no archive is written to.
        If c1zZip Is Nothing Then Return
        Try
            For i As Integer = 0 To lstXML.Count - 1
                Using msBuffer As New MemoryStream
                    Using swBuffer As New StreamWriter(msBuffer)
                        swBuffer.Write(lstXML(i))
                        swBuffer.Flush()

                        msBuffer.Position = 0
                        ' Entries are named by list position, so the third string becomes 2.fmx.
                        c1zZip.Entries.Add(msBuffer, i & ".fmx")
                        swBuffer.Close()
                    End Using
                End Using
            Next
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
        Finally
            ' Closing in Finally releases the archive even when adding an entry throws, which
            ' keeps the entries added before the failure.
            c1zZip.Close()
        End Try
    End Sub

End Class
