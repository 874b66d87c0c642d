' Handles the branding controls of the preferences form: choosing or clearing an invoice logo,
' picking an invoice template, and clearing the statement message lines. Logo changes go through
' SetLogo and set mobjDirtyHelper.IsDirty. A template pick updates mintInvoiceTemplateTemp along
' with the preview, colour and font controls.
Imports System.Math

Partial Friend Class frmGXPreferences
    Inherits frmBase

#Region " Class-level Declarations "

    'used to determine if anything has been changed before saving

#End Region

#Region " Branding "

    Private Sub btnInvoiceLogoBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvoiceLogoBrowse.Click
        Using objOFD As New System.Windows.Forms.OpenFileDialog
            objOFD.Filter = utlMsg.GetString(-1460359087, "", "", "")
            If objOFD.ShowDialog() = DialogResult.OK Then
                Try
                    ' Loading happens inside the Try, so a file that cannot be read as an image
                    ' shows an error message instead of escaping the handler; the dirty flag is
                    ' set only after the logo is applied.
                    SetLogo(picInvoiceLogo, utlCmn.GetImageFromFile(objOFD.FileName))
                    mobjDirtyHelper.IsDirty = True
                Catch ex As Exception
                    utlMsg.ShowErrorMessage(329921337, "", "")
                End Try
            End If
        End Using
    End Sub

    Private Sub btnInvoiceLogoClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvoiceLogoClear.Click
        SetLogo(picInvoiceLogo, Nothing)
        mobjDirtyHelper.IsDirty = True
    End Sub

    Private Sub btnInvoiceLogoBrowse_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInvoiceLogoBrowse.MouseHover
        ToolTip1.SetToolTip(btnInvoiceLogoBrowse, utlMsg.GetString(-2040461901, "", "", ""))
    End Sub

    Private Sub btnInvoiceLogoClear_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInvoiceLogoClear.MouseHover
        ToolTip1.SetToolTip(btnInvoiceLogoClear, utlMsg.GetString(-863151452, "", "", ""))
    End Sub


    Private Sub btnInvoiceTemplateBrowse_Click(sender As Object, e As EventArgs) Handles btnInvoiceTemplateBrowse.Click
        Dim dlg As New frmInvoicePicker()
        ' The picker starts from the currently chosen template. If it cannot initialize, the
        ' recorded error is shown and the dialog is disposed here, because the Finally below is
        ' never reached.
        If Not dlg.InitializeForm(mintInvoiceTemplateTemp) Then
            glbError.ShowError()
            dlg.Dispose()
            Return
        End If
        Try
            If dlg.ShowDialog() = DialogResult.OK Then
                mintInvoiceTemplateTemp = dlg.GetValue().ID
                picInvoiceTemplate.Image = dlg.GetValue().Thumbnail
                ' Picking a template replaces any earlier colour and font choice with that
                ' template's defaults.
                colInvoiceColour.AEValue = dlg.GetValue().DefaultColour
                fntInvoiceFont.AEValue = dlg.GetValue().DefaultFont
            End If
        Catch ex As Exception
            Throw ex
        Finally
            dlg.Dispose()
        End Try
    End Sub


    Private Sub chkStatementPrintMessage_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStatementPrintMessage.AEModified
        ' Unchecking the option blanks all three message lines so no stale text is kept; checking
        ' it leaves them as they are.
        If chkStatementPrintMessage.AEValue = False Then
            ctxtStatementMessage1.Value = String.Empty
            ctxtStatementMessage2.Value = String.Empty
            ctxtStatementMessage3.Value = String.Empty
        End If
    End Sub


#End Region

End Class
