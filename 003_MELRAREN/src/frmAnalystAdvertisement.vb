' Shows a modal notice that an update is available, but only while the tip named by the supplied
' update object may still be shown. Callers must use the overload that takes that object: it
' stores it, checks the tip, sets the localized captions and logo, then shows the dialog. Closing
' with the skip box ticked turns that tip off, so later calls return without showing anything. The
' two buttons open links through the help helper.
Imports MivaDex

Friend Class frmAnalystAdvertisement
    Implements IAEForm

    Private mobjCeresUpdate As clsCeresUpdate = Nothing

    ''' <summary>
    ''' This overload only shows a message and returns the default False, because the form needs an
    ''' update object.
    ''' </summary>
    Public Overloads Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        MsgBox("Call the other initialize.")
        ' Call overload initialize now - overload requires an argument defined.

    End Function

    Public Overloads Function InitializeForm(obj As clsCeresUpdate) As Boolean
        mobjCeresUpdate = obj
        ' A suppressed tip still counts as success, so True is returned here.
        If Not mgrGXTip.CanShowTip(mobjCeresUpdate.TipName) Then Return True

        Try

            AESetupBase(Me)

            SetGuiStrings()

            Me.ShowDialog()

        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            ' The exception is recorded globally, and the caller sees only False.
            Return False
        End Try

        Return True

    End Function

   
    Private Sub SetGuiStrings()

        Me.Text = utlMsg.GetString(434631234, "", "", "")
        lblMessage1.Text = utlMsg.GetString(377907096, "", "", "") ' "A new update to the software is now available."
        lblMessage2.Text = utlMsg.GetString(377907093, "", "", "")
        chkSkipThisVersion.Text = utlMsg.GetString(107397347, "", "", "")
        btnWhatsNew.Text = utlMsg.GetString(-2067435773, "", "", "")
        btnRenewNow.Text = utlMsg.GetString(1690646875, "", "", "") '"Renew Now"
        btnClose.Text = utlMsg.GetString(-78056245, "", "", "") '"Close"

        ' Any culture other than English gets the French logo.
        If glbCulture.IsEnglish Then
            picAnalyst.Image = My.Resources.imgWebLogoEnglish
        Else
            picAnalyst.Image = My.Resources.imgWebLogoFrench
        End If


    End Sub

    Private Sub frmAnalystAppAdvertisement_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' mobjCeresUpdate was set before ShowDialog, so its tip name is available here.
        If chkSkipThisVersion.AEValue Then
            mgrGXTip.SetTipShow(False, mobjCeresUpdate.TipName)
        End If

    End Sub

    Private Sub btnWhatsNew_Click(sender As Object, e As EventArgs) Handles btnWhatsNew.Click
        utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.WhatsNew)
    End Sub

    Private Sub btnRenewNow_Click(sender As Object, e As EventArgs) Handles btnRenewNow.Click

        utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.RenewNow)

    End Sub

End Class
