' Lets the user enter a user ID and password, fills them in from saved preferences when the form
' is shown, and allows Import only when both are filled. Import first saves the trimmed
' credentials to preferences, with the password encrypted. It then downloads transactions from the
' cloud service and passes them to the import helper. After a successful import it deletes the
' transactions from the cloud. Any failure is shown from glbError and keeps the dialog open;
' success closes it with DialogResult OK.
Imports GARDENIA

Friend Class frmAnalystAppGetData
  Inherits frmBase
  Implements IAEForm

#Region "   Windows Form Designer generated code "

  Public Sub New()
    MyBase.New()
    InitializeComponent()
  End Sub

#End Region

  ''' <summary>
  ''' Import helper whose StartImport, UpdateProgress and EndImport events drive the progress bar.
  ''' </summary>
  Private WithEvents mobjImport As New utlImportAnalystApp
  Private mlstIssues As New List(Of String)

#Region " IAEForm Interface "

  ''' <summary>
  ''' Returns False after recording the exception in glbError; Enable runs last so the button state
  ''' matches the still-empty fields.
  ''' </summary>
  Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

    Try

      AESetupBase(Me)
      SetGUIStrings()
      SetControls()

      Enable()

    Catch ex As Exception
      glbError.SetError(ex)
      Return False
    End Try

    Return True

  End Function

  Private Sub SetGUIStrings()

    Me.Text = utlMsg.GetString(utlMsgBase.frmAnalystAppGetData.Title)
    Me.lblPassword.Text = utlMsg.GetString(utlMsgBase.frmAnalystAppGetData.lblPassword)
    Me.lblUserID.Text = utlMsg.GetString(utlMsgBase.frmAnalystAppGetData.lblUserID)
    btnCancel.Text = utlMsg.GetString(utlMsgBase.Common.ButtonClose)
    btnImport.Text = utlMsg.GetString(utlMsgBase.Common.ButtonImport)

  End Sub

  Private Sub SetControls()

    prbMain.Visible = False

    Me.txtUserID.MaxLength = 64
    Me.txtPassword.MaxLength = 16

  End Sub

#End Region

#Region " User Defined Procedures "

  Private Sub txtText_TextChanged(sender As Object, e As System.EventArgs) Handles txtPassword.TextChanged, txtUserID.TextChanged
    Enable()
  End Sub

  Private Sub Enable()
    ' Whitespace-only input counts as filled here, even though Save and DoImport trim it.
    If Len(txtUserID.Text) > 0 And Len(txtPassword.Text) > 0 Then
      btnImport.Enabled = True
    Else
      btnImport.Enabled = False
    End If
  End Sub

  ''' <summary>
  ''' Loads the stored user ID and decrypted password rather than a file name, then refreshes the
  ''' Import button state.
  ''' </summary>
  Private Sub GetFileName()

    txtUserID.Text = mgrGXPreferences.Settings.AppUserID
    txtPassword.Text = utlGXEncryption.DecryptString(mgrGXPreferences.Settings.AppPassword)
    Enable()

  End Sub

#End Region


#Region "   Control Events "

  Private Sub btnClose_agxClick(sender As Object, e As EventArgs) Handles btnCancel.Click
    Me.Close()
  End Sub

  Private Sub frmAnalystAppGetData_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
    GetFileName()
  End Sub

  Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click

    ' Credentials are saved before the import, so they persist even if the import fails.
    Save()

    ' The progress bar is hidden and the stored error shown; the dialog stays open so the user can
    ' retry.
    If DoImport() = False Then
      prbMain.Visible = False
      glbError.ShowError()
      Exit Sub
    End If

    Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Close()

  End Sub

#End Region

  Private Sub Save()

    Dim objSettings As MELRAREN.clsGXPreferences

    ' Edits a clone and hands it to UpdatePreferences instead of changing the live settings
    ' object.
    objSettings = mgrGXPreferences.Settings.Clone
    objSettings.AppUserID = txtUserID.Text.Trim
    objSettings.AppPassword = utlGXEncryption.EncryptString(txtPassword.Text.Trim)
    mgrGXPreferences.UpdatePreferences(objSettings)

  End Sub

  Private Function DoImport() As Boolean

    Dim strSource = String.Empty
    Dim lstECADData As List(Of String)

    ' strSource receives the downloaded payload; only OK continues, as a one-item list that is
    ' also saved locally before import.
    Dim status = AgExpert.Cloud.GetTransactions(txtUserID.Text.Trim, txtPassword.Text.Trim, strSource)
    If status = Net.HttpStatusCode.OK Then
      lstECADData = New List(Of String)
      lstECADData.Add(strSource)
      utlCloud.SaveDownload(txtUserID.Text.Trim, lstECADData)
    ElseIf status = Net.HttpStatusCode.NoContent Then
      glbError.SetErrorWithHelpUrl(utlMsgBase.AnalystAppImport.NoDataUploadedEver, mgrGXStatic.genmCeresLinks.MobileSync)
      Return False
    ElseIf status = Net.HttpStatusCode.Forbidden Then
      glbError.SetErrorWithHelpUrl(utlMsgBase.AnalystAppImport.AppImportErrorUsernamePassword, mgrGXStatic.genmCeresLinks.MobileSync)
      Return False
    Else
      glbError.SetErrorWithHelpUrl(utlMsgBase.AnalystAppImport.HTTPError, mgrGXStatic.genmCeresLinks.MobileSync, status.ToString())
      Return False
    End If

    ' Cleared so any later error comes from the import or the delete, not an earlier call.
    glbError.ClearError()
    If mobjImport.DoImport(lstECADData) = False Then Return False

    utlMsg.ShowInformation(utlMsgBase.AnalystAppImport.ImportResults, mobjImport.ImportCount)

    ' Runs only after a successful import, so a failed import leaves the data on the server for
    ' another try.
    status = AgExpert.Cloud.DeleteTransactions(txtUserID.Text.Trim, txtPassword.Text.Trim)
    If status <> Net.HttpStatusCode.OK Then
      If status = Net.HttpStatusCode.Forbidden Then
        glbError.SetErrorWithHelpUrl(utlMsgBase.AnalystAppImport.AppImportErrorUsernamePassword, mgrGXStatic.genmCeresLinks.MobileSync)
      Else
        glbError.SetErrorWithHelpUrl(utlMsgBase.AnalystAppImport.HTTPError, mgrGXStatic.genmCeresLinks.MobileSync, status.ToString())
      End If
      Return False
    End If

    Return True
  End Function

  Private Sub mobjImport_StartImport(ByVal intMaxSetting As Integer) Handles mobjImport.StartImport

    ' Example: intMaxSetting 10 starts the bar at 1, and nine updates reach 10.
    prbMain.Minimum = 1
    prbMain.Maximum = intMaxSetting
    prbMain.Value = 1
    prbMain.Visible = True

  End Sub

  Private Sub mobjImport_UpdateProgress() Handles mobjImport.UpdateProgress

    ' Stops at Maximum, since a larger Value would throw, even if more updates arrive than
    ' expected.
    If prbMain.Value < prbMain.Maximum Then
      prbMain.Value += 1
    End If

  End Sub

  Private Sub mobjImport_EndImport() Handles mobjImport.EndImport

    ' Fills the bar at the end even if fewer updates arrived than the maximum.
    prbMain.Value = prbMain.Maximum

  End Sub

End Class
