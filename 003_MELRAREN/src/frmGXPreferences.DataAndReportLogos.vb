' Moves a preferences object to and from the controls on a tabbed preferences form, and handles
' the buttons, dialogs and captions on those tabs. MapToForm fills the controls from
' mobjPreferences and embeds the show/hide features sub-form, and MapToObject reads the controls
' back into the same object, so MapToForm must run first to create mfrmShowHide. Save calls
' MapToObject, checks the password and its confirmation, stores the object through
' mgrGXPreferences, broadcasts a change, and clears the dirty flag. The invoice template index and
' the report footer RTF are kept in the fields mintInvoiceTemplateTemp and mstrReportFooterTemp,
' because the dialogs that edit them write there and MapToObject saves from those fields rather
' than from a control.
Imports System.Data.SqlClient

Imports AEF.PRX
Imports C1.Win.C1FlexGrid
Imports AgExpert.BC


Partial Friend Class frmGXPreferences
	Inherits frmBase
	Implements IAEForm

	Private Sub MapToForm()
		With mobjPreferences

			chkEnableDocUsedWarning.Checked = .ShowDocumentNumberUsedWarning
			ctxtPassword.Value = .Password
			ctxtConfirmPassword.Value = .Password
			optShowReversedTrue.Checked = .ShowReversed
			' The two option buttons are always set as a pair, so exactly one shows as selected.
			optShowReversedFalse.Checked = Not(.ShowReversed)

			optSubtractGSTFromTotalTrue.Checked = .SubtractTaxesFromTotal
			optSubtractGSTFromTotalFalse.Checked = Not(.SubtractTaxesFromTotal)
			' The password checkbox has no stored value of its own; it is on whenever a non-empty
			' password is stored.
			chkUsePassword.Checked = Not (.Password = String.Empty)

			cboDefaultDate.AEValue = .DefaultDate
			chkShowNextTransactionNumber.Checked = .ShowNextTransactionNumber
			chkShowStartupScreen.Checked = .ShowStartupScreen
			ctxtBackupReminderDays.Value = .BackupReminderDays
			cboCaisProvince.AEValue = .AgriStabilityProvince

			'Accounts Tab
			bizChequingAccountID.AEValue = .ChequingAccountID
			bizPOSBankAccountID.AEValue = .POSBankAccountID
			bizGSTPayableContactID.AEValue = .GSTPayableContactID
			bizGSTReceivableContactID.AEValue = .GSTReceivableContactID
			bizPSTPayableContactID.AEValue = .PSTPayableContactID
			bizPSTReceivableContactID.AEValue = .PSTReceivableContactID
			bizPOSCashContactID.AEValue = .POSCashContactID

			'Cheques tab
			cboChequePrinterName.AEValue = .ChequePrinterName
			cboChequeTemplate.AEValue = .ChequeTemplateID
			chkChequePrintImmediately.Checked = .ChequePrintImmediately

			'Invoice Tab
			cboInvoicePrinterName.AEValue = .InvoicePrinterName
			' Only a thumbnail of the template is shown, so the template index is kept in
			' mintInvoiceTemplateTemp for MapToObject to save.
			picInvoiceTemplate.Image = mgrGXStatic.StInvoiceTemplate(.InvoiceTemplate).Thumbnail
			mintInvoiceTemplateTemp = .InvoiceTemplate
			cboInvoiceDateFormat.AEValue = .InvoiceDateFormat
			colInvoiceColour.AEValue = .InvoiceColour
			fntInvoiceFont.AEValue = .InvoiceFont
			ctxtInvoiceNextNumber.Value = .NextInvoiceNumber
			ctxtInvoiceCopiesToPrint.Value = .InvoiceCopiesToPrint
			chkInvoiceShowUnitPrice.Checked = .InvoiceShowUnitPrice
			txtInvoiceGreeting.agxText = .InvoiceGreeting
			txtInvoiceTerms1.agxText = .InvoiceTerms1
			txtInvoiceTerms2.agxText = .InvoiceTerms2
			SetLogo(picInvoiceLogo, utlCmn.GetImageFromByteArray(.InvoiceLogo))

			'Statements Tab
			If (.StatementFormat = "1") Then
				optStatementFormUsedBlank.Checked = True
			ElseIf (.StatementFormat = "2") Then
				optStatementFormUsedUniversalSheet.Checked = True

			End If

			If .StatementMessage <> String.Empty Then

				chkStatementPrintMessage.Checked = True
				Dim strMessage As String
				' The message is stored as three lines, each 78 characters plus a two-character
				' line break, so every line starts 80 characters after the one before. Padding to
				' 240 keeps the Substring calls in range when the stored text is shorter, for
				' example a 30-character message.
				strMessage = .StatementMessage.PadRight(240)
				ctxtStatementMessage1.Value = strMessage.Substring(0, 78)
				ctxtStatementMessage2.Value = strMessage.Substring(80, 78)
				ctxtStatementMessage3.Value = strMessage.Substring(160, 78)

			End If
			
			cboStatementPrinterName.AEValue = .StatementPrinterName
			ctxtStatementCopiesToPrint.Value = .StatementCopiesToPrint
			chkStatementPrintCoName.Checked = .PrintCompanyNameOnStatement

			'Feature Tab
			mfrmShowHide = New frmShowHideFeatures
			mfrmShowHide.TopLevel = False
			' If initialization fails, the method returns here, so the Reports tab values and the
			' EnableShowHide call below are not applied.
			If Not mfrmShowHide.InitializeForm() Then
				Exit Sub
			End If

			mfrmShowHide.Show()
			pnlShowHide.Controls.Add(mfrmShowHide)
			pnlShowHide.Dock = DockStyle.Fill
			mfrmShowHide.Dock = DockStyle.Fill

			mfrmShowHide.MaptoForm(mobjPreferences)

			'Reports Tab
			SetLogo(picReportLogoLeft, utlCmn.GetImageFromByteArray(.ReportLogoLeft))
			SetLogo(picReportLogoRight, utlCmn.GetImageFromByteArray(.ReportLogoRight))
			rtfReportFooter.agxRtf = .ReportFooter
			mstrReportFooterTemp = .ReportFooter
			chkPrefShowPrintDate.Checked = .ShowPrintDateOnReports
			' The tabs start out shown or hidden according to the stored feature flags; after
			' that, mfrmShowHide_evnPrefsChanged keeps them up to date.
			EnableShowHide(.ShowCheques, .ShowPOS, .ShowStatements)

		End With

	End Sub

	Private Sub MapToObject()

		With mobjPreferences

			.ShowDocumentNumberUsedWarning = chkEnableDocUsedWarning.Checked

			' A blank password field is saved as an empty string, and Save reads an empty string
			' as "no password".
			.Password = IIf(ctxtPassword.ValueIsDbNull, String.Empty, ctxtPassword.Value)
			.ShowReversed = optShowReversedTrue.Checked

			.SubtractTaxesFromTotal = optSubtractGSTFromTotalTrue.Checked
			.DefaultDate = cboDefaultDate.AEValue
			.AgriStabilityProvince = cboCaisProvince.AEValue

			.ShowNextTransactionNumber = chkShowNextTransactionNumber.Checked
			.ShowStartupScreen = chkShowStartupScreen.Checked
			.BackupReminderDays = ctxtBackupReminderDays.Value

			'Accounts Tab
			.ChequingAccountID = bizChequingAccountID.AEValue
			.POSBankAccountID = bizPOSBankAccountID.AEValue
			.GSTPayableContactID = bizGSTPayableContactID.AEValue
			.GSTReceivableContactID = bizGSTReceivableContactID.AEValue
			.PSTPayableContactID = bizPSTPayableContactID.AEValue
			.PSTReceivableContactID = bizPSTReceivableContactID.AEValue
			.POSCashContactID = bizPOSCashContactID.AEValue

			' Cheques Tab
			.ChequePrinterName = cboChequePrinterName.AEValue
			.ChequeTemplateID = cboChequeTemplate.AEValue
			.ChequePrintImmediately = chkChequePrintImmediately.Checked

			'invoices tab
			.InvoicePrinterName = cboInvoicePrinterName.AEValue
			' The index comes from the temp field, not from a control, because the picture box
			' only holds the thumbnail.
			.InvoiceTemplate = mintInvoiceTemplateTemp
			.InvoiceColour = colInvoiceColour.AEValue
			.InvoiceFont = fntInvoiceFont.AEValue
			.InvoiceDateFormat = cboInvoiceDateFormat.AEValue
			' A blank next-number field or a blank copies field is saved as 0, while a blank
			' statement copies field below falls back to 1.
			.NextInvoiceNumber = IIf(ctxtInvoiceNextNumber.ValueIsDbNull, 0, ctxtInvoiceNextNumber.Value)

			.InvoiceCopiesToPrint = IIf(ctxtInvoiceCopiesToPrint.ValueIsDbNull, 0, ctxtInvoiceCopiesToPrint.Value)
			.InvoiceShowUnitPrice = chkInvoiceShowUnitPrice.Checked
			.InvoiceLogo = utlCmn.GetByteArrayAsJpegFromImage(picInvoiceLogo.Image)
			.InvoiceGreeting = txtInvoiceGreeting.agxText
			.InvoiceTerms1 = txtInvoiceTerms1.agxText
			.InvoiceTerms2 = txtInvoiceTerms2.agxText

			'Statements Tab
			.StatementPrinterName = cboStatementPrinterName.AEValue

			' If neither option is checked, StatementFormat keeps its previous value.
			If optStatementFormUsedBlank.Checked Then
				.StatementFormat = "1"
			ElseIf optStatementFormUsedUniversalSheet.Checked Then
				.StatementFormat = "2"
			End If

			.StatementCopiesToPrint = IIf(ctxtStatementCopiesToPrint.ValueIsDbNull, 1, ctxtStatementCopiesToPrint.Value)
			.PrintCompanyNameOnStatement = chkStatementPrintCoName.Checked
			' Each line is padded with spaces to 78 characters and ends with a line break, which
			' matches the 80-character slots MapToForm reads. For example, "Thanks" becomes 6
			' characters plus 72 spaces plus a line break, and an all-blank message gives 240
			' characters. intLength adds up the typed lengths so that three empty lines save as an
			' empty message instead.
			If chkStatementPrintMessage.Checked Then
				Dim strMessage1 As String
				Dim strMessage2 As String
				Dim strMessage3 As String
				Dim intCtr As Integer
				Dim intPos1 As Integer
				Dim intPos2 As Integer
				Dim intLength As Integer

				strMessage1 = ctxtStatementMessage1.Text
				intCtr = 78 - Len(strMessage1)
				intPos1 = Len(strMessage1)
				strMessage1 = strMessage1 & Space(intCtr) & vbCrLf

				strMessage2 = ctxtStatementMessage2.Text
				intCtr = 78 - Len(strMessage2)
				intPos2 = intPos1 + Len(strMessage2)
				strMessage2 = strMessage2 & Space(intCtr) & vbCrLf

				strMessage3 = ctxtStatementMessage3.Text
				intCtr = 78 - Len(strMessage3)
				intLength = intPos2 + Len(strMessage3)
				strMessage3 = strMessage3 & Space(intCtr) & vbCrLf

				If intLength > 0 Then
					.StatementMessage = strMessage1 & strMessage2 & strMessage3
				Else
					.StatementMessage = String.Empty
				End If
			Else
				.StatementMessage = String.Empty
			End If

			'Feature Tab
			mobjPreferences = mfrmShowHide.MapToObject(mobjPreferences)

			'Reports Tab
			.ReportLogoLeft = utlCmn.GetByteArrayAsJpegFromImage(picReportLogoLeft.Image)
			.ReportLogoRight = utlCmn.GetByteArrayAsJpegFromImage(picReportLogoRight.Image)
			' The footer comes from the temp field that the RTF edit dialog and the Clear button
			' keep current.
			.ReportFooter = mstrReportFooterTemp
			.ShowPrintDateOnReports = chkPrefShowPrintDate.Checked

		End With

	End Sub

	''' <summary>
	''' Shows the password fields only while the checkbox is on. Turning it off also empties both
	''' fields, which lets Save's confirmation check pass without a value.
	''' </summary>
	Private Sub Enable()

		ctxtPassword.Visible = chkUsePassword.Checked

		lblPassword.Visible = chkUsePassword.Checked
		lblConfirmPassword.Visible = chkUsePassword.Checked

		ctxtPassword.Visible = chkUsePassword.Checked
		ctxtConfirmPassword.Visible = chkUsePassword.Checked

		If Not chkUsePassword.Checked Then
			ctxtPassword.Value = String.Empty
			ctxtConfirmPassword.Value = String.Empty
		Else
			ctxtPassword.Focus()
		End If

		pnlStatementMessage.Visible = chkStatementPrintMessage.Checked

		EnableChequeTemplate()

		' The AgriStability province group is hidden when detailed inventory is off; nothing here
		' shows it again.
		If Not (mobjPreferences.ShowDetailedInventory) Then
			GroupBox17.Visible = False
		End If

		' A PST rate of zero or less hides the two PST contact pickers and their labels.
		If mgrGXBusinessInformation.Settings.PSTRate <= 0 Then
			bizPSTPayableContactID.Visible = False
			bizPSTReceivableContactID.Visible = False
			lblPrefPSTRecvContactIDLabel.Visible = False
			lblPrefPSTPaybContactIDLabel.Visible = False
		End If

		' Enable runs when the user changes these controls, so the form is marked as having
		' unsaved changes.
		mobjDirtyHelper.IsDirty = True
	End Sub

	''' <summary>
	''' Updates tab and control visibility as soon as the user changes feature settings in the
	''' embedded sub-form, before anything is saved.
	''' </summary>
	Private Sub mfrmShowHide_evnPrefsChanged() Handles mfrmShowHide.evnPrefsChanged
		EnableShowHide(mfrmShowHide.ShowCheques, mfrmShowHide.ShowPOS, mfrmShowHide.ShowStatements)
	End Sub

	''' <summary>
	''' The POS flag controls both the Invoices tab and the POS bank and cash pickers on the
	''' Accounts tab.
	''' </summary>
	Private Sub EnableShowHide(ByVal blnShowCheques As Boolean, ByVal blnShowPOS As Boolean, ByVal blnShowStatements As Boolean)

		tabCheques.PageVisible = blnShowCheques

		tabInvoices.PageVisible = blnShowPOS

		Label6.Visible = blnShowPOS
		Label7.Visible = blnShowPOS
		bizPOSBankAccountID.Visible = blnShowPOS
		bizPOSCashContactID.Visible = blnShowPOS

		tabStatements.PageVisible = blnShowStatements

	End Sub

	''' <summary>
	''' Delete needs at least two templates, so one always remains; Edit needs at least one. For
	''' example, a count of 1 enables Edit but not Delete.
	''' </summary>
	Private Sub EnableChequeTemplate()
		If cboChequeTemplate.AECount > 1 Then
			btnChequeTemplateDelete.Enabled = True
		Else
			btnChequeTemplateDelete.Enabled = False
		End If

		If cboChequeTemplate.AECount > 0 Then
			btnChequeTemplateEdit.Enabled = True
		Else
			btnChequeTemplateEdit.Enabled = False
		End If

	End Sub

	''' <summary>
	''' Validation happens after MapToObject, so the checks use the values just read from the
	''' controls. If any check fails, the object has already been updated but nothing has been
	''' stored.
	''' </summary>
	Private Function Save() As Boolean

		MapToObject()

		' The password checkbox is on, but no password was typed.
		If chkUsePassword.Checked AndAlso
		 mobjPreferences.Password = String.Empty Then
			utlMsg.ShowErrorMessage(1516915786, "", "")
			tabMain.SelectedTabPageIndex = 0
			ctxtPassword.Focus()
			Return False
		End If

		' A password was typed, but the confirmation is blank or does not match it.
		If mobjPreferences.Password <> String.Empty AndAlso _
			(ctxtConfirmPassword.ValueIsDbNull OrElse mobjPreferences.Password <> CStr(ctxtConfirmPassword.Value)) Then
			utlMsg.ShowErrorMessage(-1671863119, "", "")
			tabMain.SelectedTabPageIndex = 0
			ctxtConfirmPassword.Focus()
			Return False
		End If

		' On failure, the error held by glbError is shown and the form stays open for correction.
		If Not (mgrGXPreferences.UpdatePreferences(mobjPreferences, False)) Then
			glbError.ShowError()
			SetErrorFocus()
			Return False
		End If

		' Lets other open forms know that the preferences have changed.
		mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iPreferencesChanged)

		mobjDirtyHelper.IsDirty = False

		' Setting DialogResult closes the form with OK when it was opened as a dialog.
		DialogResult = Windows.Forms.DialogResult.OK

		Return True

	End Function

	Private Sub SetErrorFocus()

	End Sub

	Private Sub cboChequeTemplate_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboChequeTemplate.AEModified

		' mblnEditingTemplate is true while the cheque template dropdown is being reloaded, so
		' changes caused by that reload exit here.
		If mblnEditingTemplate Then
			Exit Sub
		End If

	End Sub

	''' <summary>
	''' Returns the help topic key for the tab that is currently selected, or an empty string if no
	''' tab matches.
	''' </summary>
	Public Overrides Function AEGetHelpParam() As String
		Dim strParam As String = String.Empty
		If tabMain.SelectedTabPage Is tabGeneral Then
			strParam = "General"
		ElseIf tabMain.SelectedTabPage Is tabAccounts Then
			strParam = "Accounts"
		ElseIf tabMain.SelectedTabPage Is tabCheques Then
			strParam = "Cheques"
		ElseIf tabMain.SelectedTabPage Is tabInvoices Then
			strParam = "Invoices"
		ElseIf tabMain.SelectedTabPage Is tabStatements Then
			strParam = "Statements"
		ElseIf tabMain.SelectedTabPage Is tabReports Then
			strParam = "Reports"
		ElseIf tabMain.SelectedTabPage Is tabFeatures Then
			strParam = "Feature"
		End If

		Return (strParam)

	End Function

#Region " Cheque Template "

	''' <summary>
	''' An empty template ID opens the template form for a new template, using the printer selected
	''' on the Cheques tab. After OK, the dropdown is reloaded and the buttons are refreshed,
	''' because the template count has changed.
	''' </summary>
	Private Sub btnChequeTemplateAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChequeTemplateAdd.Click
		Dim frmChequeTemplate As New frmGXChequeTemplate

		frmChequeTemplate.InitializeForm(cboChequePrinterName.AEValue, String.Empty)
		If frmChequeTemplate.ShowDialog() = DialogResult.OK Then

			mblnEditingTemplate = True
			LoadDropdownChequeTemplate()
			mblnEditingTemplate = False
			EnableChequeTemplate()

		End If

	End Sub
	''' <summary>
	''' Opens the template form for the selected template and reloads the dropdown after OK, with
	''' the editing flag set around the reload.
	''' </summary>
	Private Sub btnChequeTemplateEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChequeTemplateEdit.Click
		Dim frmChequeTemplate As New frmGXChequeTemplate

		frmChequeTemplate.InitializeForm(cboChequePrinterName.AEValue, cboChequeTemplate.AEValue)
		If frmChequeTemplate.ShowDialog() = DialogResult.OK Then

			mblnEditingTemplate = True
			LoadDropdownChequeTemplate()
			mblnEditingTemplate = False

		End If

	End Sub

	''' <summary>
	''' Deletes the selected template only after the user confirms, then reloads the dropdown and
	''' re-checks whether Edit and Delete still apply.
	''' </summary>
	Private Sub btnChequeTemplateDeleted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChequeTemplateDelete.Click

		If utlMsg.ShowConfirmation(1521279602, "", "", "") = DialogResult.No Then
			Exit Sub
		End If

		mgrGXChequeTemplate.DeleteChequeTemplate(cboChequeTemplate.AEValue)
		LoadDropdownChequeTemplate()
		EnableChequeTemplate()

	End Sub

#End Region

	''' <summary>
	''' Runs on form load. It always sets the labels that have message-table strings, and when the
	''' language is not English it also sets the remaining captions to fixed French text.
	''' </summary>
	Private Sub FillFrenchCaptions(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		lblPrefGSTRecvContactIDLabel.Text = utlMsg.GetString(-946568419, "", "", "")
		lblPrefGSTPaybContactIDLabel.Text = utlMsg.GetString(-1017461387, "", "", "")
		lblPrefPSTRecvContactIDLabel.Text = utlMsg.GetString(-968297932, "", "", "")
		lblPrefPSTPaybContactIDLabel.Text = utlMsg.GetString(574717804, "", "", "")

		lblPurchaseChequesLink.Text = utlMsg.GetString(-1157185635, "", "", "")
		chkChequePrintImmediately.Text = utlMsg.GetString(59132012, "", "", "")
		grpTips.Text = utlMsg.GetString(583109417, "", "", "")
		btnResetTips.Text = utlMsg.GetString(1208758820, "", "", "")
		btnChequeTemplateAdd.Text = utlMsg.GetString(1301533610, "", "", "")
		btnChequeTemplateDelete.Text = utlMsg.GetString(1712173400, "", "", "")
		btnChequeTemplateEdit.Text = utlMsg.GetString(1563590791, "", "", "")
		tabInvoices.Text = utlMsg.GetString(2008029584, "", "", "")
		lblInvoicePrinterName.Text = utlMsg.GetString(-237183095, "", "", "")
		chkInvoiceShowUnitPrice.Text = utlMsg.GetString(1003029130, "", "", "")
		lblInvoiceCopies.Text = utlMsg.GetString(-1663183781, "", "", "")
		lblInvoiceTemplate.Text = utlMsg.GetString(-1122896434, "", "", "")
		lblinvoiceDateFormat.Text = utlMsg.GetString(-2012400733, "", "", "")
		lblNextInvoiceNumber.Text = utlMsg.GetString(-882593026, "", "", "")
		lblInvoiceLogoLabel.Text = utlMsg.GetString(20385993, "", "", "")
		lblInvoiceColour.Text = utlMsg.GetString(-936910036, "", "", "")
		lblInvoiceFont.Text = utlMsg.GetString(1752226667, "", "", "")
		lblInvoiceGreeting.Text = utlMsg.GetString(-1812536647, "", "", "")
		lblInvoiceTerms1.Text = utlMsg.GetString(1933927306, "", "", "")
		lblInvoiceTerms2.Text = utlMsg.GetString(1933927307, "", "", "")
		tabReports.Text = utlMsg.GetString(-1672840643, "", "", "")
		lblReportLogoLeftLabel.agxText = utlMsg.GetString(1203562085, "", "", "")

		lblReportLogoRightLabel.agxText = utlMsg.GetString(1810104016, "", "", "")
		lblReportFooterLabel.agxText = utlMsg.GetString(400099946, "", "", "")

		grpReference.Text = utlMsg.GetString(-1902957387, "", "", "")

		If Not prxLanguage.IsEnglish() Then

			Text = "Préférences"

			tabAccounts.Text = "Comptes"
			Label2.Text = utlMsg.GetString(1079476893, "", "", "")
			Label6.Text = utlMsg.GetString(1982179742, "", "", "")
			Label7.Text = utlMsg.GetString(462287400, "", "", "")

			tabFeatures.Text = utlMsg.GetString(1913680723, "", "", "")
			GroupBox10.Text = "Imprimante"

			chkEnableDocUsedWarning.Text = "Prévenir l’utilisateur si le numéro a déjà été utilisé"
			Label1.Text = "Préférences d'affichage"
			tabCheques.Text = "Chèques"
			tabGeneral.Text = "Général"
			optShowReversedFalse.Text = "Masquer"
			GroupBox15.Text = "Date par défaut"
			GroupBox1.Text = "Mot de passe"
			chkUsePassword.Text = "Utiliser un mot de passe"
			chkPrefShowPrintDate.Text = "Afficher la date d'impression sur le rapport"
			optShowReversedTrue.Text = "Afficher"
			optSubtractGSTFromTotalFalse.Text = "Ajouter"
			optSubtractGSTFromTotalTrue.Text = "Soustraire"

			grpBackupReminder.Text = "Liens rapides"
			Label8.Text = "Sélectionnez votre imprimante :"

			GroupBox5.Text = "Transactions contrepassées"
			Label15.Text = "Sélectionnez votre imprimante :"
			tabStatements.Text = "Relevés"
			chkStatementPrintCoName.Text = "Imprimer votre nom d’entreprise sur le relevé "
			chkStatementPrintMessage.Text = "Message"
			GroupBox13.Text = "Imprimante"
			GroupBox14.Text = "Type de relevé"
			optStatementFormUsedUniversalSheet.Text = "Universel - alimentation en feuilles"
			optStatementFormUsedBlank.Text = "Vierge - alimentation en feuilles"
			btnSave.Text = "&Enregistrer"
			btnCancel.Text = "A&nnuler"
			Label14.Text = "Nombre d'exemplaires :"
			GroupBox17.Text = "Province du programme Agri-stabilité"

			chkShowNextTransactionNumber.Text = "Afficher le prochain numéro de vérification"
			GroupBox19.Text = "Numéro de vérification"
			GroupBox20.Text = "Tableau de bord d'Analyste AgExpert"
			chkShowStartupScreen.Text = "Afficher le tableau de bord d’Analyste AgExpert"

			grpChequeTemplate.Text = "Concepteur de chèques"
			lblChequeTemplateInfo.Text = "Sélectionnez un modèle de chèque. Vous pouvez ajouter ou modifier un modèle existant."


			lblPassword.Text = "Mot de passe :"
			lblConfirmPassword.Text = "Confirmer le mot de passe :"
			grpBackupReminder.Text = "Rappel concernant la copie de sauvegarde"
			lblBackupReminderDay1.Text = "Afficher l’avertissement après"
			lblBackupReminderDay2.Text = "jours"

		End If

	End Sub

	''' <summary>
	''' Opens the help link for buying cheques and marks the link as visited.
	''' </summary>
	Private Sub lblPurchaseChequesLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPurchaseChequesLink.LinkClicked

		utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.PurchaseCheques)
		lblPurchaseChequesLink.LinkVisited = True

	End Sub

	''' <summary>
	''' Resets every tip so it shows again, then tells the user.
	''' </summary>
	Private Sub btmTipsReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetTips.Click
		mgrGXTip.ResetAll()
		utlMsg.ShowInformation(1453002354, "", "")

	End Sub

	''' <summary>
	''' When the Features tab is selected, focus moves to the sub-form's tree so the keyboard works
	''' there at once.
	''' </summary>
	Private Sub tabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		If tabMain.SelectedTabPage Is tabFeatures Then
			mfrmShowHide.trvShowHideFeatures.Focus()
		End If

	End Sub

	''' <summary>
	''' A cancelled dialog changes nothing. If the file cannot be loaded as an image, an error is
	''' shown and the current logo stays in place; the form is marked dirty only when loading
	''' succeeds.
	''' </summary>
	Private Sub btnReportLogoLeftBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReportLogoLeftBrowse.Click


		Using dlgOpen As New OpenFileDialog

			dlgOpen.Filter = utlMsg.GetString(-1460359087, "", "", "")
			If dlgOpen.ShowDialog <> DialogResult.OK Then
				Exit Sub
			End If

			Try
				SetLogo(picReportLogoLeft, utlCmn.GetImageFromFile(dlgOpen.FileName))
				mobjDirtyHelper.IsDirty = True
			Catch ex As exception
				utlMsg.ShowErrorMessage(329921337, "", "")
			End Try
		End Using
	End Sub

	''' <summary>
	''' Works the same as the left-logo browse handler, but for the right logo.
	''' </summary>
	Private Sub btnReportLogoRightBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReportLogoRightBrowse.Click
		Using dlgOpen As New OpenFileDialog

			dlgOpen.Filter = utlMsg.GetString(-1460359087, "", "", "")
			If dlgOpen.ShowDialog <> DialogResult.OK Then
				Exit Sub
			End If

			Try
				SetLogo(picReportLogoRight, utlCmn.GetImageFromFile(dlgOpen.FileName))
				mobjDirtyHelper.IsDirty = True
			Catch ex As exception
				utlMsg.ShowErrorMessage(329921337, "", "")
			End Try
		End Using


	End Sub

	''' <summary>
	''' Clearing the picture makes MapToObject save an empty logo for this side.
	''' </summary>
	Private Sub btnReportLogoLeftClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReportLogoLeftClear.Click
		SetLogo(picReportLogoLeft, Nothing)
		mobjDirtyHelper.IsDirty = True
	End Sub

	Private Sub btnReportLogoRightClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReportLogoRightClear.Click
		SetLogo(picReportLogoRight, Nothing)
		mobjDirtyHelper.IsDirty = True
	End Sub

	''' <summary>
	''' A Nothing image clears the picture box; otherwise the given image is shown.
	''' </summary>
	Private Sub SetLogo(ByVal ctl As agxPictureBox, ByRef img As Image)
		If img Is Nothing Then
			ctl.Image = Nothing
		Else
			ctl.Image = img
		End If
	End Sub


	''' <summary>
	''' The editor starts from the temp footer, not from the preview control. After OK, both the
	''' temp field (which is what gets saved) and the preview are updated.
	''' </summary>
	Private Sub btnReportFooterEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReportFooterEdit.Click
		Dim frmEditRtf As New frmRtf

		If Not frmEditRtf.InitializeForm(mstrReportFooterTemp) Then
			glbError.ShowError()
			Exit Sub
		End If

		If frmEditRtf.ShowDialog = DialogResult.OK Then

			mstrReportFooterTemp = frmEditRtf.RtfText
			rtfReportFooter.Rtf = frmEditRtf.RtfText

		End If

	End Sub

	''' <summary>
	''' Empties both the saved footer value and the preview.
	''' </summary>
	Private Sub btnReportFooterClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReportFooterClear.Click
		mstrReportFooterTemp = String.Empty
		rtfReportFooter.Text = String.Empty
	End Sub

	''' <summary>
	''' The tooltip text is set on hover; the left and right buttons share the same message strings.
	''' </summary>
	Private Sub btnReportLogoLeftBrowse_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReportLogoLeftBrowse.MouseHover
		ToolTip1.SetToolTip(btnReportLogoLeftBrowse, utlMsg.GetString(-2040461901, "", "", ""))
	End Sub

	Private Sub btnReportLogoLeftClear_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReportLogoLeftClear.MouseHover
		ToolTip1.SetToolTip(btnReportLogoLeftClear, utlMsg.GetString(-863151452, "", "", ""))
	End Sub

	Private Sub btnReportLogoRightBrowse_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReportLogoRightBrowse.MouseHover
		ToolTip1.SetToolTip(btnReportLogoRightBrowse, utlMsg.GetString(-2040461901, "", "", ""))
	End Sub

	Private Sub btnReportLogoRightClear_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReportLogoRightClear.MouseHover
		ToolTip1.SetToolTip(btnReportLogoRightClear, utlMsg.GetString(-863151452, "", "", ""))


	End Sub

End Class
