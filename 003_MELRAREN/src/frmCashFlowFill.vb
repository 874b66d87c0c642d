''' <summary>
''' A dialog that runs a bulk fill on a cash-flow list for one of three scopes: a single row, a
''' single month column, or all twelve months of the sheet. The caller must set mlst, mobjYear,
''' mintRow, mintMonth and mdteStartMonth before showing it, because Load already reads mobjYear. On
''' each tab the radio buttons enable only the inputs for the chosen option. The tab's Apply handler
''' passes those inputs with mlst to mgrGXCashFlow.FillRow or FillMonths, then sets DialogResult to
''' OK so the caller can act on the result.
''' </summary>
Friend Class frmCashFlowFill

    ''' <summary>
    ''' Cash-flow rows handed to every fill call; mintRow indexes into this list when checking the
    ''' row's class code.
    ''' </summary>
    Public mlst As List(Of clsGXCashFlow)
    ''' <summary>
    ''' Fiscal year that caps which years the combos offer and is preselected in them; it must be
    ''' assigned before Load runs FormatFields.
    ''' </summary>
    Public mobjYear As clsGXFiscalYears

    ''' <summary>
    ''' Index in mlst of the row the Row tab fills.
    ''' </summary>
    Public mintRow As Integer
    ''' <summary>
    ''' Month passed as both the first and last month of the column fill.
    ''' </summary>
    Public mintMonth As Integer
    ''' <summary>
    ''' Passed only to the amount-plus-percent and amount-plus-increment row fills.
    ''' </summary>
    Public mdteStartMonth As Date

#Region " Form Events "

    Private Sub CashFlowFill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AESetupBase(Me)

        FormatFields()

        ' Checking the first option of each group raises that group's CheckedChanged handler if
        ' the state changes, which disables every other input on the tab.
        rdbRow1.Checked = True
        rdbCol1.Checked = True
        rdbSheet1.Checked = True

        TabFill.TabIndex = 0
        SetGUIStrings()
    End Sub

    Private Sub CashFlowFill_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        ' Puts the cursor in the amount box of the default first row option.
        ctxtRowAmt1.Focus()
    End Sub

#End Region

#Region " Format / Validate "

    Private Sub FormatFields()
        ' Format the fields
        utlForm.FormatC1Currency(ctxtRowAmt1)
        utlForm.FormatC1Currency(ctxtRowAmt2)
        utlForm.FormatC1Percent(ctxtRowPct2, 1)
        utlForm.FormatC1Currency(ctxtRowAmt3)
        utlForm.FormatC1Currency(ctxtRowInc3)
        utlForm.FormatC1Percent(ctxtRowPct4, 1)

        cboActualRow.AESetup()

        utlForm.FormatC1Percent(ctxtColPct, 1)

        cboActualColumn.AESetup()

        utlForm.FormatC1Percent(ctxtSheetPct, 1)

        cboActualSheet.AESetup()


        ' Get Fiscal year for projections
        Dim lstProjectedSheetItems As New List(Of GARDENIA.AEListItemString)
        Dim lstYearItems As New List(Of GARDENIA.AEListItemString)
        ' Each year is tested against both lists independently, so a year can appear in the
        ' projected list, the budget list, both or neither. For example, if the years offered are
        ' A, B and C and mobjYear ends with B, then C is dropped from both lists even if it has
        ' values.
        For Each objYear As clsGXFiscalYears In mgrGXFiscalYears.GetFiscalYearsExcludeFirst()

            'set items for projected list
            'only includes years up to the year selected in the projection grid, projections must be made for those years
            If objYear.FiscalYearEnd <= mobjYear.FiscalYearEnd And mgrGXCashFlow.ProjectionExists(objYear.FiscalYearID) Then
                lstProjectedSheetItems.Add(New GARDENIA.AEListItemString(objYear.FiscalYearID, objYear.DropDownString))
            End If


            'set items for budget years
            If objYear.FiscalYearEnd <= mobjYear.FiscalYearEnd And mgrGXBudget.BudgetValuesExistForFiscalYear(objYear.FiscalYearID) Then
                lstYearItems.Add(New GARDENIA.AEListItemString(objYear.FiscalYearID, objYear.DropDownString))

            End If


        Next objYear


        'hide the projected sheet option when no projections exist
        If lstProjectedSheetItems.Count = 0 Then
            Me.cboProjectedSheet.Visible = False
            Me.lblDivider10.Visible = False
            Me.rdbSheet4.Visible = False
        Else
            Me.cboProjectedSheet.Visible = True
            Me.lblDivider10.Visible = True
            Me.rdbSheet4.Visible = True
            Me.cboProjectedSheet.AESetup(lstProjectedSheetItems, True)
        End If


        ' Set items for Budget Row and Column and sheet items
        cboBudgetRow.AESetup(lstYearItems, True)
        cboBudgetColumn.AESetup(lstYearItems, True)
        cboBudgetSheet.AESetup(lstYearItems, True)
    End Sub

#End Region

#Region " Fill Button Events "

    Private Sub btnFillRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRowApply.Click

        ' Row fill is allowed only for class codes D and S. Any other code shows a message, and
        ' resetting DialogResult to None keeps the dialog open instead of letting the button close
        ' it.
        Dim strClassCode As String = mlst(mintRow).ClassCode
        If (strClassCode <> "D" AndAlso strClassCode <> "S") Then
            utlMsg.ShowMessage(utlMsg.GetString(-134332972, "", "", ""), "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
            Me.DialogResult = DialogResult.None
            Return
        End If

        ' Select Case True runs the branch for the checked option on this tab. If that option's
        ' main field is empty, no fill is made, but the dialog still closes with OK.
        Select Case True
            Case rdbRow1.Checked
                If Not ctxtRowAmt1.ValueIsDbNull Then
                    mgrGXCashFlow.FillRow(mlst, mintRow, CDec(ctxtRowAmt1.Value), False)
                End If
            Case rdbRow2.Checked
                If Not ctxtRowAmt2.ValueIsDbNull Then
                    ' A blank percent counts as 0. For example, amount 100 with an empty percent
                    ' calls FillRow with 100, 0, True and the start month.
                    Dim decPercent As Decimal = If(ctxtRowPct2.ValueIsDbNull, 0, CDec(ctxtRowPct2.Value))
                    mgrGXCashFlow.FillRow(mlst, mintRow, CDec(ctxtRowAmt2.Value), decPercent, True, mdteStartMonth)
                End If
            Case rdbRow3.Checked
                If Not ctxtRowAmt3.ValueIsDbNull Then
                    ' A blank increment counts as 0, and the False flag separates this call from
                    ' the percent variant above, which passes True.
                    Dim decIncrement As Decimal = If(ctxtRowInc3.ValueIsDbNull, 0, CDec(ctxtRowInc3.Value))
                    mgrGXCashFlow.FillRow(mlst, mintRow, CDec(ctxtRowAmt3.Value), decIncrement, False, mdteStartMonth)
                End If
            Case rdbRow4.Checked
                If Not ctxtRowPct4.ValueIsDbNull Then
                    mgrGXCashFlow.FillRow(mlst, mintRow, CDec(ctxtRowPct4.Value), True)
                End If
            Case rdbRow5.Checked
                ' Passes the fiscal year selected in the budget combo; the combo was preset to
                ' mobjYear when the option was chosen, if that year was listed.
                mgrGXCashFlow.FillRow(mlst, mintRow, cboBudgetRow.AEValue, True)

            Case rdbRow6.Checked
                mgrGXCashFlow.FillRow(mlst, mintRow, cboActualRow.AEValue, False)
        End Select
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnFillCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColumnApply.Click
        Select Case True
            Case rdbCol1.Checked
                If Not ctxtColPct.ValueIsDbNull Then
                    ' Using mintMonth as both bounds limits the fill to the one selected month
                    ' column.
                    mgrGXCashFlow.FillMonths(mlst, mintMonth, mintMonth, CDec(ctxtColPct.Value))
                End If
            Case rdbCol2.Checked
                ' The budget and actual column fills differ only in the first Boolean (True for
                ' budget, False for actual).
                mgrGXCashFlow.FillMonths(mlst, mintMonth, mintMonth, cboBudgetColumn.AEValue, True, True)
            Case rdbCol3.Checked
                mgrGXCashFlow.FillMonths(mlst, mintMonth, mintMonth, cboActualColumn.AEValue, False, True)
        End Select
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnFillSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSheetApply.Click
        Select Case True
            Case rdbSheet1.Checked
                If Not ctxtSheetPct.ValueIsDbNull Then
                    ' Months 1 through 12 make the sheet fill cover every month of the list.
                    mgrGXCashFlow.FillMonths(mlst, 1, 12, CDec(ctxtSheetPct.Value))
                End If
            Case rdbSheet2.Checked
                mgrGXCashFlow.FillMonths(mlst, 1, 12, cboBudgetSheet.AEValue, True, True)
            Case rdbSheet3.Checked
                mgrGXCashFlow.FillMonths(mlst, 1, 12, cboActualSheet.AEValue, False, True)

            Case rdbSheet4.Checked
                ' The projected fill passes the same flags as the actual fill; only the source
                ' year comes from the projected combo.
                mgrGXCashFlow.FillMonths(mlst, 1, 12, cboProjectedSheet.AEValue, False, True)
        End Select
        Me.DialogResult = DialogResult.OK
    End Sub

#End Region

#Region " Radio Button Events "

    Private Sub Row_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbRow1.CheckedChanged, rdbRow2.CheckedChanged, _
        rdbRow3.CheckedChanged, rdbRow4.CheckedChanged, rdbRow5.CheckedChanged, rdbRow6.CheckedChanged

        ' Every input on the Row tab is disabled first, then only the inputs that belong to the
        ' sender are enabled again.
        Dim rdb As RadioButton = CType(sender, RadioButton)

        ctxtRowAmt1.Enabled = False
        ctxtRowAmt2.Enabled = False
        ctxtRowPct2.Enabled = False
        ctxtRowAmt3.Enabled = False
        ctxtRowInc3.Enabled = False
        ctxtRowPct4.Enabled = False
        cboBudgetRow.Enabled = False
        cboActualRow.Enabled = False

        ' Only the main value boxes are cleared; ctxtRowPct2 and ctxtRowInc3 keep their text, and
        ' a blank value there becomes 0 at apply time.
        ctxtRowAmt1.ValueIsDbNull = True
        ctxtRowAmt2.ValueIsDbNull = True
        ctxtRowAmt3.ValueIsDbNull = True
        ctxtRowPct4.ValueIsDbNull = True

        Select Case rdb.Name
            Case "rdbRow1"
                ctxtRowAmt1.Enabled = True
                ctxtRowAmt1.Focus()
            Case "rdbRow2"
                ctxtRowAmt2.Enabled = True
                ctxtRowAmt2.Focus()
                ctxtRowPct2.Enabled = True
            Case "rdbRow3"
                ctxtRowAmt3.Enabled = True
                ctxtRowAmt3.Focus()
                ctxtRowInc3.Enabled = True
            Case "rdbRow4"
                ctxtRowPct4.Enabled = True
                ctxtRowPct4.Focus()
            Case "rdbRow5"
                ' The budget combo is enabled only when budget years exist. AETrySet preselects
                ' mobjYear when that year is in the list.
                If cboBudgetRow.AECount() > 0 Then
                    cboBudgetRow.Enabled = True
                    cboBudgetRow.AETrySet(mobjYear.FiscalYearID)
                    cboBudgetRow.Focus()
                End If
            Case "rdbRow6"
                cboActualRow.Enabled = True
                ' The actual combo is enabled without a count check, unlike the budget combo.
                cboActualRow.AETrySet(mobjYear.FiscalYearID)
                cboActualRow.Focus()
        End Select
    End Sub

    Private Sub Col_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbCol1.CheckedChanged, _
        rdbCol2.CheckedChanged, rdbCol3.CheckedChanged

        Dim rdb As RadioButton = CType(sender, RadioButton)

        ctxtColPct.Enabled = False
        cboActualColumn.Enabled = False
        cboBudgetColumn.Enabled = False

        ' Clearing the percent means a stale value is never applied after switching back to the
        ' percent option.
        ctxtColPct.ValueIsDbNull = True

        Select Case rdb.Name
            Case "rdbCol1"
                ctxtColPct.Enabled = True
                ctxtColPct.Focus()
            Case "rdbCol2"
                ' Same rule as the Row tab: the budget combo stays disabled when there are no
                ' budget years.
                If cboBudgetColumn.AECount() > 0 Then
                    cboBudgetColumn.Enabled = True
                    cboBudgetColumn.AETrySet(mobjYear.FiscalYearID)
                    cboBudgetColumn.Focus()
                End If
            Case "rdbCol3"
                cboActualColumn.Enabled = True
                cboActualColumn.AETrySet(mobjYear.FiscalYearID)
                cboActualColumn.Focus()
        End Select
    End Sub

    Private Sub Sheet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbSheet1.CheckedChanged, _
            rdbSheet2.CheckedChanged, rdbSheet3.CheckedChanged, rdbSheet4.CheckedChanged

        Dim rdb As RadioButton = CType(sender, RadioButton)

        ctxtSheetPct.Enabled = False
        cboBudgetSheet.Enabled = False
        cboActualSheet.Enabled = False
        cboProjectedSheet.Enabled = False

        ' The sheet percent is cleared on every option change, so the user has to re-enter it
        ' after switching.
        ctxtSheetPct.ValueIsDbNull = True

        Select Case rdb.Name
            Case "rdbSheet1"
                ctxtSheetPct.Enabled = True
                ctxtSheetPct.Focus()
            Case "rdbSheet2"
                If cboBudgetSheet.AECount() > 0 Then
                    cboBudgetSheet.Enabled = True
                    cboBudgetSheet.AETrySet(mobjYear.FiscalYearID)
                    cboBudgetSheet.Focus()
                End If
            Case "rdbSheet3"
                cboActualSheet.Enabled = True
                cboActualSheet.AETrySet(mobjYear.FiscalYearID)
                cboActualSheet.Focus()
            Case "rdbSheet4"
                ' The projected combo is not preset to mobjYear; it keeps whatever selection
                ' AESetup gave it.
                cboProjectedSheet.Enabled = True
                cboProjectedSheet.Focus()
        End Select

    End Sub

#End Region

    ''' <summary>
    ''' Fills every caption on the three tabs from utlMsg by numeric message ID, passing empty
    ''' strings for the remaining arguments. Load calls it after the radio defaults are set.
    ''' </summary>
    Private Sub SetGUIStrings()

        'dialog box
        Me.Text = utlMsg.GetString(-244756509, "", "", "")

        'top label
        Me.lblRowDescription.Text = utlMsg.GetString(821745317, "", "", "")

        'tab page
        Me.tbpRow.Text = utlMsg.GetString(-1150929457, "", "", "")

        'radio buttons
        Me.rdbRow1.Text = utlMsg.GetString(1803613650, "", "", "")
        Me.rdbRow2.Text = utlMsg.GetString(1803613647, "", "", "")
        Me.lblRow2.Text = utlMsg.GetString(593215777, "", "", "")
        Me.rdbRow3.Text = utlMsg.GetString(1803613648, "", "", "")
        Me.lblRow3.Text = utlMsg.GetString(593215778, "", "", "")
        Me.rdbRow4.Text = utlMsg.GetString(1803613645, "", "", "")
        Me.rdbRow5.Text = utlMsg.GetString(1803613646, "", "", "")
        Me.rdbRow6.Text = utlMsg.GetString(1803613643, "", "", "")

        'Buttons
        Me.btnRowApply.Text = utlMsg.GetString(2131629233, "", "", "")
        ' Each tab has its own apply and cancel buttons, and each button gets its own caption ID.
        Me.btnRowCancel.Text = utlMsg.GetString(-1451246921, "", "", "")

        'column tab
        Me.tbpColumn.Text = utlMsg.GetString(605588863, "", "", "")
        Me.lblColumnDescription.Text = utlMsg.GetString(-1301380331, "", "", "")

        Me.rdbCol1.Text = utlMsg.GetString(-871308992, "", "", "")
        Me.rdbCol2.Text = utlMsg.GetString(-871308995, "", "", "")
        Me.rdbCol3.Text = utlMsg.GetString(-871308994, "", "", "")

        'buttons
        Me.btnColumnApply.Text = utlMsg.GetString(-305446787, "", "", "")
        Me.btnColumnCancel.Text = utlMsg.GetString(435360335, "", "", "")

        'sheet tab
        Me.tbpSheet.Text = utlMsg.GetString(1016192518, "", "", "")
        'top label
        Me.lblAllDescription.Text = utlMsg.GetString(-1647561760, "", "", "")

        'radio buttons
        Me.rdbSheet1.Text = utlMsg.GetString(-1881276723, "", "", "")
        Me.rdbSheet2.Text = utlMsg.GetString(-1881276722, "", "", "")
        Me.rdbSheet3.Text = utlMsg.GetString(-1881276721, "", "", "")
        Me.rdbSheet4.Text = utlMsg.GetString(-1881276728, "", "", "")

        'buttons
        Me.btnSheetApply.Text = utlMsg.GetString(-1517785004, "", "", "")
        Me.btnSheetCancel.Text = utlMsg.GetString(-1441656818, "", "", "")



    End Sub


End Class
