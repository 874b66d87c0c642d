''' <summary>
''' Edits one budget against its fiscal year in a dialog. The caller passes the budget to
''' InitializeForm(objBudget), which builds labels, fills the three-choice period radio group, and
''' loads stored values when the budget already has an ID. Monthly labels and text boxes are
''' registered in two dictionaries keyed by calendar month, and those dictionaries drive loading,
''' saving, clearing and visibility. Changing the radio choice re-lays out the boxes. OK copies the
''' form back into the budget, then inserts or updates it, and closes with OK only when that
''' succeeds.
''' </summary>
Friend Class frmBudgetValues
  Inherits MELRAREN.frmBaseDevX
  Implements IAEForm

#Region " USE "

  ' This form is used to create, and update Budget objects.



#End Region

#Region " STRUCTURES "


#End Region

#Region " Data Members "

  ''' <summary>
  ''' Taken from the budget itself; its start date and period ranges decide which month boxes exist
  ''' and how they are labelled.
  ''' </summary>
  Private mobjFiscalYear As clsGXFiscalYears
  Private mobjBudget As clsGXBudget
  ''' <summary>
  ''' Keyed by the calendar month of each period's start, not by box number: with a fiscal year
  ''' starting in April, lblAmount1 is stored under key 4 and lblAmount12 under key 3.
  ''' </summary>
  Private mdicLabels As New Generic.Dictionary(Of Integer, DevExpress.XtraEditors.LabelControl)
  Private mdicTextBoxes As New Generic.Dictionary(Of Integer, GARDENIA.AETextEditSpecial)

#End Region

#Region " Public Properties "

  ''' <summary>
  ''' Returns the same budget instance passed to InitializeForm, carrying any values written by OK.
  ''' </summary>
  Public Function GetBudget() As clsGXBudget
    Return mobjBudget
  End Function

#End Region

#Region " Methods "

  ''' <summary>
  ''' The interface's parameterless form always refuses with a message and returns False, so callers
  ''' must use the overload that takes a budget.
  ''' </summary>
  Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

    MsgBox("Must use alternate initialize.")
    Return False

  End Function

  ''' <summary>
  ''' Order matters: the fiscal year must be set before SetGuiStrings builds the dictionaries, and
  ''' SetControls selects the first radio item, which can fire SelectedIndexChanged and so needs
  ''' those dictionaries filled.
  ''' </summary>
  Public Function InitializeForm(objBudget As clsGXBudget) As Boolean

    ' This function should...
    '   - Initialize the form.
    '   - Instantiate internal data objects.

    Me.AESetupBase(Me)

    Me.mobjFiscalYear = objBudget.GetFiscalYear()
    Me.mobjBudget = objBudget
    Me.SetGuiStrings()
    Me.SetControls()
    ' An empty BudgetID marks a new budget, which keeps the default layout with no values loaded.
    If objBudget.BudgetID <> [String].Empty Then
      Me.MapToForm()
    End If
    Return True
  End Function

  Private Sub SetGuiStrings()

    Me.lblHeader.Text = utlMsg.GetString(-2110298377, "", "", "")

    Call Me.SetMonthlyPeriodLabels()

  End Sub

  ''' <summary>
  ''' Box n is labelled with the month n-1 months after the fiscal year begins, so a year starting
  ''' in April runs from April in box 1 to March in box 12.
  ''' </summary>
  Private Sub SetMonthlyPeriodLabels()

    Dim dtePeriodStart As Date = Me.mobjFiscalYear.FiscalYearBegin

    Me.FillDictionaries(Me.lblAmount1, Me.txtAmount1, 1, dtePeriodStart)
    Me.FillDictionaries(Me.lblAmount2, Me.txtAmount2, 2, dtePeriodStart.AddMonths(1))
    Me.FillDictionaries(Me.lblAmount3, Me.txtAmount3, 3, dtePeriodStart.AddMonths(2))
    Me.FillDictionaries(Me.lblAmount4, Me.txtAmount4, 4, dtePeriodStart.AddMonths(3))
    Me.FillDictionaries(Me.lblAmount5, Me.txtAmount5, 5, dtePeriodStart.AddMonths(4))
    Me.FillDictionaries(Me.lblAmount6, Me.txtAmount6, 6, dtePeriodStart.AddMonths(5))
    Me.FillDictionaries(Me.lblAmount7, Me.txtAmount7, 7, dtePeriodStart.AddMonths(6))
    Me.FillDictionaries(Me.lblAmount8, Me.txtAmount8, 8, dtePeriodStart.AddMonths(7))
    Me.FillDictionaries(Me.lblAmount9, Me.txtAmount9, 9, dtePeriodStart.AddMonths(8))
    Me.FillDictionaries(Me.lblAmount10, Me.txtAmount10, 10, dtePeriodStart.AddMonths(9))
    Me.FillDictionaries(Me.lblAmount11, Me.txtAmount11, 11, dtePeriodStart.AddMonths(10))
    Me.FillDictionaries(Me.lblAmount12, Me.txtAmount12, 12, dtePeriodStart.AddMonths(11))

  End Sub

  Private Sub FillDictionaries(lbl As DevExpress.XtraEditors.LabelControl, txt As GARDENIA.AETextEditSpecial, intPeriod As Integer, dtePeriodStart As Date)

    ' A period the fiscal year lacks hides both controls and leaves that month out of the
    ' dictionaries, so every later loop skips it.
    If Me.mobjFiscalYear.GetRangeForPeriod(intPeriod, False) Is Nothing Then
      lbl.Visible = False
      txt.Visible = False
      Return
    End If

    lbl.Text = Me.GetLabelText(dtePeriodStart)
    Me.mdicLabels(dtePeriodStart.Month()) = lbl
    Me.mdicTextBoxes(dtePeriodStart.Month()) = txt

  End Sub

  Private Function GetLabelText(dte As Date) As String

    Return Format(dte, "MMMM") & utlCmn.Translate(":", " :")

  End Function

  Private Sub SetControls()

    ' Item values are budget type codes added in the order 3, 1, 2, so index 0 selects type 3.
    Me.radPeriod.Properties.Items.Add(New DevExpress.XtraEditors.Controls.RadioGroupItem(3, mgrGXStatic.StText(mgrGXStatic.genmIStatic.BudgetType, 3)))
    Me.radPeriod.Properties.Items.Add(New DevExpress.XtraEditors.Controls.RadioGroupItem(1, mgrGXStatic.StText(mgrGXStatic.genmIStatic.BudgetType, 1)))
    Me.radPeriod.Properties.Items.Add(New DevExpress.XtraEditors.Controls.RadioGroupItem(2, mgrGXStatic.StText(mgrGXStatic.genmIStatic.BudgetType, 2)))
    Me.radPeriod.SelectedIndex = 0

  End Sub

  Private Sub MapToForm()

    Me.radPeriod.EditValue = Me.mobjBudget.BudgetType
    ' The layout is rebuilt before values are written because SetBudgetPeriods resets every
    ' registered box to zero.
    Me.SetBudgetPeriods()

    Select Case Me.mobjBudget.BudgetType
      Case 3
        Me.txtAmount1.EditValue = Me.mobjBudget.Yearly

      Case 1
        For intCount As Integer = 1 To 12
          If Me.mdicTextBoxes.ContainsKey(intCount) Then
            ' Only the lowest registered month is read into txtAmount1, and its change handler
            ' then copies that amount to every registered box.
            Me.txtAmount1.EditValue = Me.mobjBudget(intCount)
            Exit For
          End If
        Next

      Case Else
        For intCount As Integer = 1 To 12
          If Me.mdicTextBoxes.ContainsKey(intCount) Then
            Me.mdicTextBoxes(intCount).EditValue = Me.mobjBudget(intCount)
          End If
        Next
    End Select

    Me.txtNotes.Text = Me.mobjBudget.Notes

  End Sub

  Private Sub MapFromForm()

    Me.mobjBudget.BudgetType = CInt(Me.radPeriod.EditValue)

    Select Case Me.mobjBudget.BudgetType
      Case 3
        Me.mobjBudget.Yearly = CDec(Me.txtAmount1.EditValue)
        ' Type 3 keeps its amount only in Yearly, so all twelve monthly values are zeroed.
        For intMonth As Integer = 1 To 12
          Me.mobjBudget(intMonth) = 0@
        Next

      Case Else
        ' Per-month types clear Yearly and store zero for any month without a visible box.
        Me.mobjBudget.Yearly = 0@
        For intCount As Integer = 1 To 12
          If Me.mdicTextBoxes.ContainsKey(intCount) Then
            Me.mobjBudget(intCount) = CDec(Me.mdicTextBoxes(intCount).EditValue)
          Else
            Me.mobjBudget(intCount) = 0@
          End If
        Next

    End Select

    Me.mobjBudget.Notes = Me.txtNotes.Text

  End Sub

  ''' <summary>
  ''' Only registered boxes are reset, so boxes hidden for missing periods keep whatever they held.
  ''' </summary>
  Private Sub ClearValues()

    For intCount As Integer = 1 To 12
      If Me.mdicTextBoxes.ContainsKey(intCount) Then
        Me.mdicTextBoxes(intCount).EditValue = 0@
      End If
    Next

  End Sub

  Private Sub SetBudgetPeriods()

    Me.ClearValues()

    Select Case CInt(Me.radPeriod.EditValue)
      Case 3
        ' Type 3 relabels box 1 with a fixed message. The other types restore its month label,
        ' because the yearly text would otherwise remain.
        Me.lblAmount1.Text = utlMsg.GetStringAddColon(-340134241, "")
        Me.SetYearly()

      Case 1
        Me.lblAmount1.Text = Me.GetLabelText(Me.mobjFiscalYear.FiscalYearBegin)
        Me.SetAmountsVisible(True)
        ' Type 1 shows every month but leaves only txtAmount1 editable, since the others are
        ' filled by copying.
        Me.SetAmountsEnabled(False)

      Case Else
        Me.lblAmount1.Text = Me.GetLabelText(Me.mobjFiscalYear.FiscalYearBegin)
        Me.SetAmountsVisible(True)
        Me.SetAmountsEnabled(True)

    End Select

  End Sub

  ''' <summary>
  ''' Works by control name rather than through the dictionaries, so all eleven other pairs are
  ''' hidden whether or not their periods exist.
  ''' </summary>
  Private Sub SetYearly()

    Me.lblAmount1.Visible = True
    Me.lblAmount2.Visible = False
    Me.lblAmount3.Visible = False
    Me.lblAmount4.Visible = False
    Me.lblAmount5.Visible = False
    Me.lblAmount6.Visible = False
    Me.lblAmount7.Visible = False
    Me.lblAmount8.Visible = False
    Me.lblAmount9.Visible = False
    Me.lblAmount10.Visible = False
    Me.lblAmount11.Visible = False
    Me.lblAmount12.Visible = False
    Me.txtAmount1.Visible = True
    Me.txtAmount2.Visible = False
    Me.txtAmount3.Visible = False
    Me.txtAmount4.Visible = False
    Me.txtAmount5.Visible = False
    Me.txtAmount6.Visible = False
    Me.txtAmount7.Visible = False
    Me.txtAmount8.Visible = False
    Me.txtAmount9.Visible = False
    Me.txtAmount10.Visible = False
    Me.txtAmount11.Visible = False
    Me.txtAmount12.Visible = False

  End Sub

  Private Sub SetAmountsVisible(blnVisible As Boolean)

    For intCount As Integer = 1 To 12
      If Me.mdicLabels.ContainsKey(intCount) Then
        Me.mdicLabels(intCount).Visible = blnVisible
      End If
      If Me.mdicTextBoxes.ContainsKey(intCount) Then
        Me.mdicTextBoxes(intCount).Visible = blnVisible
      End If
    Next

  End Sub

  Private Sub SetAmountsEnabled(blnEnabled As Boolean)

    ' Box 1 stays enabled in every layout because it is the input for both type 3 and type 1.
    Me.txtAmount1.Enabled = True
    Me.txtAmount2.Enabled = blnEnabled
    Me.txtAmount3.Enabled = blnEnabled
    Me.txtAmount4.Enabled = blnEnabled
    Me.txtAmount5.Enabled = blnEnabled
    Me.txtAmount6.Enabled = blnEnabled
    Me.txtAmount7.Enabled = blnEnabled
    Me.txtAmount8.Enabled = blnEnabled
    Me.txtAmount9.Enabled = blnEnabled
    Me.txtAmount10.Enabled = blnEnabled
    Me.txtAmount11.Enabled = blnEnabled
    Me.txtAmount12.Enabled = blnEnabled

  End Sub

#End Region

#Region " Event Methods "


  Private Sub radPeriod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles radPeriod.SelectedIndexChanged

    ' Each change clears the amounts through SetBudgetPeriods, so switching type discards values
    ' already typed.
    Me.SetBudgetPeriods()

  End Sub

  Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click

    Me.MapFromForm()
    ' An empty ID chooses insert. On failure the error is shown and the dialog stays open, while
    ' the budget object already holds the mapped values.
    If Me.mobjBudget.BudgetID = [String].Empty Then
      If Not mgrGXBudget.InsertBudget(Me.mobjBudget) Then
        glbError.ShowError()
        Return
      End If
    Else
      If Not mgrGXBudget.UpdateBudget(Me.mobjBudget) Then
        glbError.ShowError()
        Return
      End If
    End If
    Me.DialogResult = DialogResult.OK
    Me.Close()

  End Sub

  Private Sub txtAmount1_EditValueChanged(sender As Object, e As EventArgs) Handles txtAmount1.EditValueChanged

    ' Mirroring applies only to type 1. Writing box 1's value into every registered box, itself
    ' included, keeps the months equal for MapFromForm to save.
    If CInt(Me.radPeriod.EditValue) <> 1 Then
      Return
    End If

    For intCount As Integer = 1 To 12
      If Me.mdicTextBoxes.ContainsKey(intCount) Then
        Me.mdicTextBoxes(intCount).EditValue = Me.txtAmount1.EditValue
      End If
    Next

  End Sub

#End Region

End Class
