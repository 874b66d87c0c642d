' Shows a password prompt for a data file and compares the typed text with the password stored in
' the preferences. A match closes the dialog with OK, and the third wrong attempt closes it with
' Cancel. Only the file name, without its folder, is kept and shown. A second Load handler
' replaces the captions with French ones when the language is not English.
Partial Class frmPassword
  Inherits frmBase

	Private miTries As Integer = 0

	Property FileName() As String
		Get
			Return msFileName
		End Get
		Set(ByVal value As String)
			' Strips the folder, so for example a full path ending in "books.db" becomes
			' "books.db".
			msFileName = System.IO.Path.GetFileName(value)
		End Set
	End Property
	Private msFileName As String

	Private Sub Password_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		AESetupBase(Me)

		Text = utlMsg.GetString(1217407524, "", "", "")

		lblFileName.Text = msFileName
		utlForm.FormatC1TextPlain(ctxtPassword, 8)
		ctxtPassword.Value = ""

	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
		' A null value is turned into an empty string so CStr works and an empty entry is compared
		' normally.
		If ctxtPassword.ValueIsDbNull Then
			ctxtPassword.Value = String.Empty
		End If

		If CStr(ctxtPassword.Value) <> mgrGXPreferences.Settings.Password Then
			utlMsg.ShowMessage(-1567748293, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)

			miTries += 1
			' On the third failure the dialog closes with Cancel. Focus is still called
			' afterwards.
			If miTries >= 3 Then Me.DialogResult = DialogResult.Cancel : Me.Close()
			ctxtPassword.Focus()
		Else
			Me.DialogResult = DialogResult.OK : Me.Close()
		End If
	End Sub

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.DialogResult = DialogResult.Cancel : Me.Close()
	End Sub

	Private Sub FillFrenchCaptions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		If Not prxLanguage.IsEnglish Then
			Me.Text = "Mot de passe"
			Me.btnCancel.Text = "A&nnuler"
			Me.btnOk.Text = "&OK"
			Me.Label2.Text = "Mot de passe : "
			Me.Label1.Text = "Saisir un mot de passe pour le fichier de données suivant : "
		End If
	End Sub
End Class
