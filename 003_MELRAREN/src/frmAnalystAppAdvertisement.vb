''' <summary>
''' Shows a promotional picture with localized texts, choosing the French image when the culture is
''' French. A click inside one of the fixed pixel rectangles opens the matching store link, using
''' different rectangles for English and French. On closing, a set checkbox turns this tip off
''' through mgrGXTip.
''' </summary>
Friend Class frmAnalystAppAdvertisement

    Private Sub frmAnalystAppAdvertisement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If glbCulture.IsFrench Then
            picMain.Image = My.Resources.imgAgExpertMobileFrench
        End If
        Me.Text = utlMsg.GetString(561494087, "", "", "")
        btnClose.Text = utlMsg.GetString(-78056245, "", "", "")
        chkShow.Text = utlMsg.GetString(-1711427925, "", "", "")
    End Sub

    Private Sub frmAnalystAppAdvertisement_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If chkShow.AEValue Then
            mgrGXTip.SetTipShow(False, utlMsgBase.Tips.AnalystAppAdvertisement)
        End If
    End Sub

    Private Sub picMain_MouseClick(sender As Object, e As MouseEventArgs) Handles picMain.MouseClick
        Dim x As Integer
        Dim y As Integer

        x = e.X
        y = e.Y

        Select Case True

            ' Coordinates are relative to picMain; cultures other than English and French, or
            ' clicks outside every rectangle, match no case and do nothing.
            Case glbCulture.IsEnglish And (x >= 170) And (x <= 310) And (y >= 350) And (y <= 387)
                utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.MobileAppleStore)

            Case glbCulture.IsEnglish And (x >= 328) And (x <= 454) And (y >= 350) And (y <= 392)
                utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.MobileGoogleStore)

            Case glbCulture.IsFrench And (x >= 180) And (x <= 313) And (y >= 352) And (y <= 389)
                utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.MobileAppleStore)

            Case glbCulture.IsFrench And (x >= 329) And (x <= 456) And (y >= 352) And (y <= 394)
                utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.MobileGoogleStore)

        End Select

    End Sub
End Class
