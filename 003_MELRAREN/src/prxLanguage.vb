' Holds the user's chosen language in a small XML file, which the shared constructor reads into a
' shared DataSet; the value sits in section "language", column "value". The dataset exists only if
' the file was found at load or InitFile has created it. Until then, GetLanguage returns an empty
' string through GetText's catch. InitFile replaces the data and saves it at once. IsEnglish
' answers from glbCulture, not from this file.
Imports System.IO
Imports System.Data

Friend Class prxLanguage

   'Single xml file to hold all values... ini file like
   Private Shared ReadOnly mcstrLanguageXMLPath As String

    ''' <summary>
    ''' Left as Nothing when no file exists at load; InitFile is the only other place that creates
    ''' it.
    ''' </summary>
    Private Shared mobjDataSet As DataSet

    Private Const mcstrRoot As String = "text"
    Private Const mcstrEmpty As String = "empty"
    Private Const mcstrLanguage As String = "language"
    Private Const mcstrValue As String = "value"

    Shared Sub New()
        mcstrLanguageXMLPath = utlLocal.GetLocalSettingsPath("Language.xml", False)
        Load()
    End Sub

    Public Shared Function GetLanguage() As String
        Return GetText(mcstrLanguage, mcstrValue)

    End Function

    Private Shared Function GetText(sSection As String, ByVal sName As String) As String
        Try
            Return mobjDataSet.Tables(sSection).Rows(0)(sName).ToString
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Uses the same one-row-per-section layout as prxFinance.SetText; only InitFile calls it,
    ''' after creating the dataset.
    ''' </summary>
    Private Shared Sub SetText(sSection As String, sName As String, sValue As String, Optional blnFlush As Boolean = True)
        Try
            If Not mobjDataSet.Tables.Contains(sSection) Then mobjDataSet.Tables.Add(sSection)
            If mobjDataSet.Tables(sSection).Columns.Contains(mcstrEmpty) Then mobjDataSet.Tables(sSection).Columns.Remove(mcstrEmpty)
            If Not mobjDataSet.Tables(sSection).Columns.Contains(sName) Then mobjDataSet.Tables(sSection).Columns.Add(sName, GetType(String))
            If mobjDataSet.Tables(sSection).Rows.Count = 0 Then
                mobjDataSet.Tables(sSection).Rows.Add(sValue)
            Else
                mobjDataSet.Tables(sSection).Rows(0)(sName) = sValue
            End If
            If blnFlush Then Save()
        Catch ex As Exception
            Call glbError.SetError(ex)
            Call glbError.ShowError()
        End Try
    End Sub

    Public Shared Function IsEnglish() As Boolean
        Return glbCulture.IsEnglish
    End Function

    'Normal settings load on startup to the Documents directory (with default filename)
    Private Shared Sub Load()
        Try
            If File.Exists(mcstrLanguageXMLPath) Then
                mobjDataSet = New DataSet(mcstrRoot)
                'Load the file's data into the dataset
                mobjDataSet.ReadXml(mcstrLanguageXMLPath)
            End If

        Catch ex As Exception
            Call glbError.SetError(ex)
            Call glbError.ShowError()
        End Try
    End Sub

    Private Shared Sub Save()
        ' Deletes and rewrites the file in place, with no temp file; errors here are caught by
        ' SetText, its caller.
        File.Delete(mcstrLanguageXMLPath)
        mobjDataSet.WriteXml(mcstrLanguageXMLPath)
    End Sub

    Public Shared Sub InitFile(ByVal strLanguage As String)
        mobjDataSet = New DataSet(mcstrRoot)
        SetText(mcstrLanguage, mcstrValue, strLanguage)
    End Sub

End Class
