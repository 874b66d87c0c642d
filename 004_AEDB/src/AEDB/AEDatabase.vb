Namespace AEDB
''' <summary>
''' New data files, for the program's File > New.
''' </summary>
Public Class AEDatabase

    ''' <summary>
    ''' Creates strFileName with the current schema (prvDbCreate) and its SystemSettings row, then
    ''' closes it. strLanguage sets glbCulture as Convert does; blnIsSample marks a sample file. On
    ''' failure a file made here is deleted and False is returned (the error is in AEDB's glbError);
    ''' a file that was there before is left as it is.
    ''' </summary>
    Public Shared Function Create(ByVal strFileName As String, ByVal strLanguage As String, ByVal blnIsSample As Boolean) As Boolean
        Dim objSettings As New clsGXSystemSettings
        Dim blnSuccess As Boolean
        Dim blnExisted As Boolean = System.IO.File.Exists(strFileName)

        Call glbCulture.SetLanguage(strLanguage)

        objSettings.VersionNumber = cniDbVersion
        objSettings.IsSample = blnIsSample
        objSettings.IsBetaVersion = gcblnBeta

        Try
            blnSuccess = utlGXDatabase.CreateDatabase(strFileName) AndAlso objSettings.IsValidForInsert() AndAlso prvGXSystemSettings.Insert(objSettings) = 1
        Catch ex As Exception
            glbError.SetError(ex, utlMsgBase.Database.NewDatabaseCreating)
            blnSuccess = False
        End Try

        Call utlGXDatabase.CloseDatabase()
        If Not blnSuccess AndAlso Not blnExisted AndAlso System.IO.File.Exists(strFileName) Then Call utlGXDatabase.DeleteFile(strFileName)

        Return blnSuccess
    End Function

End Class
End Namespace
