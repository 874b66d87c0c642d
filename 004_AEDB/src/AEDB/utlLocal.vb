Namespace AEDB
''' <summary>
''' Local folders of the program under the user's documents (copied from MELRAREN's utlLocal, the
''' part AEDB calls).
''' </summary>
Friend Class utlLocal

    Public Shared Function GetLocalLogPath(Optional ByVal strFile As String = "") As String

        Dim strPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        strPath = utlCmn.PathCombine(utlCmn.PathCombine(strPath, Application.ProductName), gcstrLogFolder)

        If Not IO.Directory.Exists(strPath) Then IO.Directory.CreateDirectory(strPath)

        Return utlCmn.PathCombine(strPath, strFile)

    End Function

End Class
End Namespace
