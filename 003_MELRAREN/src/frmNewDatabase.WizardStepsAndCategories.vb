' Runs a three-panel wizard for creating a new database: the main panel chooses between starting
' fresh with starter categories and importing an existing file, then come a feature-set panel and
' a custom-features panel. Next validates the fiscal year and then either the category choice or
' the business type against the import file before it advances a panel, and Back steps one panel
' back. Each starter category checkbox is paired with a link label in a clsCategory held in
' mlstCategories, and checking one opens a commodity picker whose result sets the link caption.
' Most handlers end by calling Enable() to refresh the controls.
Option Strict Off
Option Explicit On

Partial Friend Class frmNewDatabase
	Inherits frmBase
#Region " Constants "

	Private Enum menmStep
		intStep1
		intStep2
	End Enum

	Private Enum menmCardCols
		intName
		intAddress
	End Enum

	Public Enum menmColsAcct
		intNode
		intSelected
		intDescription
	End Enum

	Public Enum menmColsCat
		intCategory
		intDescription
	End Enum
#End Region

#Region "Member Data"
#End Region

#Region "method"
	''' <summary>
	''' Reads the import file's business type for ConfirmImportBusinessType. If the open fails, the
	''' error is shown and no type is read. Otherwise the main connection is restored before the
	''' other database is closed.
	''' </summary>
	Private Function SetImportDefaults() As Boolean
		Dim lobjBusInfo As clsGXBusinessInformation
		If Not utlGXDatabase.OpenOtherDatabase(filImport.AEValue, False) Then
			glbError.ShowError()
			Return False
		End If
		lobjBusInfo = prvGXBusinessInformation.GetRecordNoCache()
		mstrImportDefaultBusinessType = lobjBusInfo.TypeOfBusiness
		glbConnections.SetMainConnection()
		utlGXDatabase.CloseOtherDatabase()
		Return True
	End Function

	Private Function ConfirmImportBusinessType() As Boolean
		'''<summary>
		'''   The business type selected for the new database is different from 
		'''   the business type selected for the imported database. continue??
		'''</summary>
		''' <returns>     <para>Boolean value.</para>
		''' </returns>
		''' <remarks>
		''' </remarks>
		''' <example>
		''' <code> blnRes = x.ConfirmImportBusinessType()  
		''' </code>
		''' </example>
		Select Case True
			' Only a mismatch on "C" prompts. For example, new "C" against imported "S" hits the
			' first case. New "S" against imported "P" matches neither case and returns True with
			' no prompt.
			Case cboBusType.AEValue = "C" And Not mstrImportDefaultBusinessType = "C"
				If utlMsg.ShowConfirmation(-1554494221, "", "", "") = DialogResult.No Then
					Return False
				End If
			Case Not cboBusType.AEValue = "C" And mstrImportDefaultBusinessType = "C"
				If utlMsg.ShowConfirmation(411877310, "", "", "") = DialogResult.No Then
					Return False
				End If
		End Select
		Return True
	End Function

	Private Sub optStartWithNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStartWithNew.CheckedChanged
		If optStartWithNew.Checked Then
			pnlCategories.Enabled = True
			filImport.Enabled = False
			Enable()
		End If
	End Sub

	Private Sub optStartWithImport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStartWithImport.CheckedChanged
		If optStartWithImport.Checked Then
			pnlCategories.Enabled = False
			filImport.Enabled = True
			' The file picker opens only when no import path has been chosen yet, so switching
			' back and forth does not re-prompt.
			If filImport.AEValue = String.Empty Then
				filImport.AEShowPicker()
			End If
			Enable()
		End If
	End Sub

	Private Sub cboProvince_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProvince.AEModified
		Enable()
	End Sub

	Private Sub cboBusType_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBusType.AEModified
		Enable()
	End Sub

	Private Sub btnNext_agxClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
		' The fiscal year check runs on every step. The category and business type checks run only
		' while the main panel is showing.
		If Not CheckFiscalYearBeg() Then Exit Sub

		If pnlMain.Visible Then
			Select Case optStartWithNew.Checked
				Case True
                    marlSelectedCategories = GetSelectedCategories()

                    ' With no starter category chosen, the user must confirm before moving on, and
                    ' No keeps them on the main panel.
                    If marlSelectedCategories.Count = 0 Then
                        If utlMsg.ShowConfirmation(-1640180183, "", "", "") = DialogResult.No Then Exit Sub
                    End If
                Case Else
                    If Not ConfirmImportBusinessType() Then
                        Exit Sub
                    End If
			End Select
		End If

		' Select Case True acts on the first visible panel. On the custom-features panel neither
		' case matches, so Next changes nothing there.
		Select Case True
			Case pnlMain.Visible 'First step
				pnlMain.Visible = False
				pnlFeatureSet.Visible = True
				pnlCustomFeatures.Visible = False
				pnlFeatureSet.BringToFront()
			Case pnlFeatureSet.Visible
				pnlMain.Visible = False
				pnlFeatureSet.Visible = False
				pnlCustomFeatures.Visible = True
				pnlCustomFeatures.BringToFront()
		End Select
		' Pending window messages are processed so the panel swap is painted before Enable() runs.
		Application.DoEvents()
		Enable()
	End Sub

	Private Sub btnBack_agxClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack.Click
		' On the main panel neither case matches, so Back does nothing.
		Select Case True
			Case pnlFeatureSet.Visible 'First step
				pnlMain.Visible = True
				pnlFeatureSet.Visible = False
				pnlCustomFeatures.Visible = False
				pnlMain.BringToFront()
			Case pnlCustomFeatures.Visible
				pnlMain.Visible = False
				pnlFeatureSet.Visible = True
				pnlCustomFeatures.Visible = False
				pnlFeatureSet.BringToFront()
		End Select
		Enable()
	End Sub

	Private Sub optBasic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAllFeatures.CheckedChanged, optBasic.CheckedChanged, optCustom.CheckedChanged
		' One handler serves all three options and is skipped while mblnLoading is set. Basic or
		' All swaps Next for OK and unchecks or checks every feature node. Custom shows Next and
		' leaves the tree as it was.
		If Not mblnLoading Then
			Dim blnShow As Boolean = optBasic.Checked OrElse optAllFeatures.Checked
            btnOk.Enabled = blnShow
			btnOk.Visible = blnShow
			btnNext.Visible = Not blnShow
			Select Case True
				Case optBasic.Checked
					mfrmShowHide.CheckAllTreeNodes(False)
				Case optAllFeatures.Checked
					mfrmShowHide.CheckAllTreeNodes(True)
			End Select
		End If
	End Sub
	Private Sub btnPrintChecklist_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetupChecklist.Click
		Dim lrptChecklist As New rptSetupChecklist
		Dim lfrmViewer As frmReportViewer = New frmReportViewer
		If mgrGXActivation.PayrollActivationMode = mgrGXStatic.genmPayrollActivationMode.Activated Then
			lrptChecklist.PayrollActivated = True
		Else
			lrptChecklist.PayrollActivated = False
		End If
		If cboBusType.AEValue = "C" Then
			lrptChecklist.IsCorporation = True
		End If


		' Finally disposes both the viewer and the report even when running or showing it fails.
		Try
			lrptChecklist.Run()
			lfrmViewer.Text = utlMsg.GetString(-947290992, "", "", "")
			lfrmViewer.Viewer1.Document = lrptChecklist.Document
			lfrmViewer.ShowDialog()
		Catch ex As Exception
			glbError.SetError(ex, -1, "", "", "")
			glbError.ShowError()
		Finally
			lfrmViewer.Dispose()
			lrptChecklist.Dispose()
		End Try
	End Sub
#End Region

	''' <summary>
	''' Pairs a category's checkbox and link label with its ID, description, available commodities
	''' and the commodities picked so far.
	''' </summary>
	Private Class clsCategory
		Property CategoryID As String
		Property Description As String
		Property CheckBox As GARDENIA.AECheckEdit
		Property LinkLabel As agxLinkLabel
		Property Commodities As List(Of String)
		Property SelectedCommodities As List(Of String)

		Sub New(chk As GARDENIA.AECheckEdit, lnk As agxLinkLabel)
			Commodities = New List(Of String)
			SelectedCommodities = New List(Of String)
			CategoryID = String.Empty
			CheckBox = chk
			LinkLabel = lnk
		End Sub

		Sub SetCategory(obj As GARDENIA.AEListItemString)
			CategoryID = obj.ID
			Description = obj.Text
			CheckBox.Text = obj.Text
			LinkLabel.Text = obj.Text
		End Sub

		Sub SetLinkCaption()
			' For example, a description "Grains" with three selected commodities gives "Grains
			' (3)".
			LinkLabel.Text = String.Format("{0} ({1})", Description, SelectedCommodities.Count)
		End Sub

		Sub initializeCommodities(obj As mgrNewDatabase)
			' A Static local in an instance method is kept per object, so commodities are fetched
			' at most once for each category, on its first check.
			Static bInitialized As Boolean = False

			If Not bInitialized Then
				bInitialized = True
				Commodities = obj.GetStarterCommoditiesForCategory(CategoryID)

			End If
		End Sub
	End Class

	Private Sub chkStarterCategory_CheckedChanged(sender As Object, e As EventArgs)
		' Finds the category by reference to the checkbox that raised the event.
		Dim c As clsCategory = mlstCategories.Find(Function(x) x.CheckBox Is sender)
		c.initializeCommodities(mobjStarter)

		' The link shows only for a checked category that has commodities. mblnTestingClicked
		' suppresses the picker dialog.
		If c.CheckBox.Checked And c.Commodities.Count > 0 Then
			c.LinkLabel.Visible = True
			c.SetLinkCaption()
			' Bring up commodities window if not testing
			If Not mblnTestingClicked Then
				GetCommodities(c)
			End If
		Else
			c.LinkLabel.Visible = False
		End If
	End Sub

	Private Sub lnkStarterCategory_Click(sender As Object, e As EventArgs)
		Dim c As clsCategory = mlstCategories.Find(Function(x) x.LinkLabel Is sender)

		GetCommodities(c)
	End Sub

	Private Sub GetCommodities(obj As clsCategory)
		' The form is disabled while the modal picker is open, and each change is wrapped in
		' RefreshOff and RefreshOn.
		utlCmn.RefreshOff(Me)
		Me.Enabled = False
		utlCmn.RefreshOn(Me)
		Dim frm As New frmNewDatabaseCommodities
		frm.InitializeForm(obj.Commodities, obj.SelectedCommodities)
		' Cancel keeps the earlier selection, and only OK replaces it and updates the caption.
		If frm.ShowDialog() = DialogResult.OK Then
			obj.SelectedCommodities = frm.SelectedCommodities
			obj.SetLinkCaption()
		End If
		frm.Dispose()
		' An empty selection unchecks the category, so a category is never left checked with no
		' commodities picked.
		If obj.SelectedCommodities.Count = 0 Then
			obj.CheckBox.Checked = False
		End If
		utlCmn.RefreshOff(Me)
		Me.Enabled = True
		utlCmn.RefreshOn(Me)
	End Sub
End Class
