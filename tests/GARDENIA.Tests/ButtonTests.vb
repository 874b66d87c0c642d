Imports GARDENIA
Imports Xunit

' The controls are built on one thread at a time: Mono's GDI+ font handling is not safe across threads.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's buttons: captions in the user's language, grey while disabled.
''' </summary>
Public Class ButtonTests

    <Fact>
    Public Sub SpecialButton_CaptionFollowsTheLanguage_AndTheFormsOwnTextStaysOnTheOtherTypes()
        Using New UICulture("fr-CA")
            Dim btnCancel As New AEButtonSpecial
            btnCancel.AESpecialType = AEButtonSpecial.menmSpecialTypes.Cancel
            Assert.Equal("&Annuler", btnCancel.Text)
        End Using
        Using New UICulture("en-CA")
            Dim btnCancel As New AEButtonSpecial
            btnCancel.AESpecialType = AEButtonSpecial.menmSpecialTypes.Cancel
            Assert.Equal("&Cancel", btnCancel.Text)

            ' The invoice print button: the print-preview type keeps the form's own caption.
            Dim btnPrint As New AEButtonSpecial
            btnPrint.AESpecialType = AEButtonSpecial.menmSpecialTypes.PrintPreview
            btnPrint.Text = "&Print"
            btnPrint.CreateControl()
            Assert.Equal("&Print", btnPrint.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Button_CaptionIsBlackWhileEnabled_AndGreyWhileDisabled()
        Dim btn As New AEButton
        Assert.Equal(Color.Black.ToArgb, btn.Appearance.ForeColor.ToArgb)
        btn.Enabled = False
        Assert.Equal(Color.FromArgb(152, 152, 152).ToArgb, btn.Appearance.ForeColor.ToArgb)
        btn.Enabled = True
        Assert.Equal(Color.Black.ToArgb, btn.Appearance.ForeColor.ToArgb)
    End Sub

End Class
