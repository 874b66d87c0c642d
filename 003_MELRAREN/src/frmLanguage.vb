''' <summary>
''' The language choice of the first start, shown when neither the settings nor a marker file
''' beside the program name one. OK stores the choice for glbCulture.SetLanguage to read.
''' </summary>
Friend Class frmLanguage
    Inherits frmBase
    Implements IAEForm

#Region "Interface"

    Public Overloads Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Call AESetupBase(Me)
        Return True
    End Function

#End Region

#Region "Event Methods"

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        glbCulture.SetLanguageFirstTime(If(optFrench.Checked, "fr", "en"))
    End Sub

#End Region

End Class
