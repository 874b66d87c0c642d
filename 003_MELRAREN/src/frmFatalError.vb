''' <summary>
''' Shown by glbError.ShowError for an error that carries an exception, after the error log has
''' been written: the error message and the logged details.
''' </summary>
Friend Class frmFatalError
    Inherits frmBase

#Region "Event Methods"

    Private Sub frmFatalError_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call AESetupBase(Me)

        Me.Text = utlMsg.Title()
        lblMessage.Text = glbError.ErrorMessage
        txtDetails.Text = glbError.ErrorExpMessage
        btnOk.Text = utlMsg.GetString(utlMsgBase.Common.ButtonOK)
    End Sub

#End Region

End Class
