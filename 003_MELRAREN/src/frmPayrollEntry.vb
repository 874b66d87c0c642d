' Runs a two-tab payroll screen. The first tab lists the employees of the chosen pay cycle and
' creates pay cheques for the checked ones. Each cheque comes either from an edit dialog (manual)
' or from a default cheque (automatic). The second tab lists unposted cheques, which can be
' edited, deleted or recorded. Recording applies each cheque's advance and vacation-pay changes to
' the employee, builds and inserts its transaction, drops the row and may print the cheque. The
' cheque grid's last column carries the cheque object that edit, delete and record read back, and
' mblnLoading keeps change handlers idle until InitializeForm has set the defaults.
Imports C1.Win.C1FlexGrid

Friend Class frmPayrollEntry
    Inherits frmBase
    Implements IAEForm
    ''' <summary>
    ''' Stays True until InitializeForm reaches its end. While it is set, the pay cycle and pay
    ''' period handlers return at once, so the defaults set in SetDefaults neither refill the
    ''' employee grid nor overwrite the cheque date.
    ''' </summary>
    Private mblnLoading As Boolean = True

    ''' <summary>
    ''' Each value is a column index in flxCheques, so the order must match the agxAddCol calls in
    ''' FormatGridCheques. The objPayCheque column holds the clsGXPayCheques object behind the row.
    ''' </summary>
    Private Enum menmColsCheques
        Selected
        ChequeDate
        ChequeNumber
        EmployeeName
        ChequeType
        NetAmount
        objPayCheque
    End Enum
    ''' <summary>
    ''' Each value is a column index in flxEmployees and must follow the agxAddCol order in
    ''' FormatGridEmployees. EmployeeID is the key that CreateCheques passes to
    ''' mgrGXEmployees.GetByKey.
    ''' </summary>
    Private Enum menmColsEmployees
        EmployeeID
        Selected
        Tag
        EmployeeNumber
        EmployeeName
        PayStatus
    End Enum

    ''' <summary>
    ''' The order matters here. Controls and the pay cycle list are set up before SetDefaults
    ''' assigns values, and both grids are formatted before they are filled. FillGridEmployees reads
    ''' the default pay cycle. On an exception the error is logged and False is returned, so
    ''' mblnLoading is only cleared on success.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            Cursor.Current = Cursors.WaitCursor
            AESetupBase(Me)
            SetGUIStrings()
            SetControls()
            LoadCombos()
            SetDefaults()
            FormatGridEmployees()
            FormatGridCheques()
            FillGridEmployees(True)
            FillGridCheques()
            ' The balance checks only inform the user; the form still loads when either one fails.
            If Not mgrGXPayCheques.IsBalancedAdvances() Then
                utlMsg.ShowInformation(-1480382563, "", "")
            End If

            If Not mgrGXPayCheques.IsBalancedVacationPay() Then
                utlMsg.ShowInformation(2023438380, "", "")
            End If
            AESetupResize()
        Catch ex As Exception
            glbError.SetError(ex, -1092695134, Me.Name, "", "")
            Return False
        Finally
            Cursor.Current = Cursors.Default
        End Try
        ' From here on, the AEModified handlers react to user changes.
        mblnLoading = False
        Return True
    End Function
    ''' <summary>
    ''' Called at Shown, after both grids exist. Each "all" button is tied to its grid's check
    ''' column.
    ''' </summary>
    Private Sub Form_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        flxEmployees.agxTurnOnHighlighting(btnEmployeesAll, menmColsEmployees.Selected)
        flxCheques.agxTurnOnHighlighting(btnChequesAll, menmColsCheques.Selected)
    End Sub
    ''' <summary>
    ''' Loads localized captions by message ID. The form title and the create tab share one ID, as
    ''' do the two cancel buttons and the two "all" buttons.
    ''' </summary>
    Private Sub SetGUIStrings()
        Text = utlMsg.GetString(-894348046, "", "", "")
        tbpCreate.Text = utlMsg.GetString(-894348046, "", "", "")
        grpProcessMode.Text = utlMsg.GetString(-102004361, "", "", "")
        optCreManual.Text = utlMsg.GetString(357405179, "", "", "")
        optCreAuto.Text = utlMsg.GetString(1313507000, "", "", "")
        grpChequeType.Text = utlMsg.GetString(-825162428, "", "", "")
        optCreRegular.Text = utlMsg.GetString(-439747289, "", "", "")
        optCreAdvance.Text = utlMsg.GetString(-251709053, "", "", "")
        optCreVacation.Text = utlMsg.GetString(-1076641104, "", "", "")
        lblPayCycle.Text = utlMsg.GetString(-485476042, "", "", "")
        lblPayPeriod.Text = utlMsg.GetString(-2130943891, "", "", "")
        lblPaychequeDate.Text = utlMsg.GetString(-1971929949, "", "", "")
        btnEmployeesAll.Text = utlMsg.GetString(2143106574, "", "", "")
        lblEmployees.agxText = utlMsg.GetString(1169611213, "", "", "")
        btnCreate.Text = utlMsg.GetString(507382804, "", "", "")
        btnCreateCancel.Text = utlMsg.GetString(-78056245, "", "", "")
        tbpRecord.Text = utlMsg.GetString(-970348811, "", "", "")
        btnChequesAll.Text = utlMsg.GetString(2143106574, "", "", "")
        lblCheques.Text = utlMsg.GetString(-816812766, "", "", "")
        btnRemit.Text = utlMsg.GetString(-1795443507, "", "", "")
        btnEdit.Text = utlMsg.GetString(-1348542515, "", "", "")
        btnDelete.Text = utlMsg.GetString(-637737872, "", "", "")
        btnRecord.Text = utlMsg.GetString(-1166279177, "", "", "")
        btnRecordCancel.Text = utlMsg.GetString(-78056245, "", "", "")
        lblBankAccount.Text = utlMsg.GetString(1529298495, "", "", "")
        btnPrint.Text = utlMsg.GetString(-1285128601, "", "", "")
    End Sub
    Private Sub SetControls()
        ' Set up controls

        ' Account
        bizBankAccount.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableBankAndCreditCard, False)
        ' The default bank account comes from payroll settings. It feeds the regular and vacation
        ' cheque dialogs and ProcessPayCheque when recording.
        bizBankAccount.AEValue = mgrGXPayrollSettings.Settings.ChequingAccountID

        ' Dates
        txtPayPeriodDate.AESetup(mgrGXFiscalYears.GetRangeCurrentAndPreviousFiscal)
        txtPayChequeDate.AESetup(mgrGXFiscalYears.GetRangeCurrentAndPreviousFiscal)

        ' RecordCheques checks the same ShowCheques preference before it prints.
        If Not mgrGXPreferences.Settings().ShowCheques Then
            btnPrint.Visible = False
        End If

    End Sub
    Private Sub LoadCombos()

        ' Pay cycle frequency
        cboPayCycle.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.PayCycle))

    End Sub
    Private Sub SetDefaults()

        optCreManual.Checked = True
        optCreRegular.Checked = True
        ' The preferred pay cycle decides which employees the first FillGridEmployees lists.
        cboPayCycle.AEValue = mgrGXPayrollSettings.Settings().PreferredPayCycle
        ' Both dates start from the same "PR" default date, with the time part dropped by .Date.
        txtPayPeriodDate.AEValue = mgrGXPreferences.GetDefaultDate("PR").Date
        txtPayChequeDate.AEValue = mgrGXPreferences.GetDefaultDate("PR").Date

        ' Owner drawing lets tabMain_DrawItem show the record tab in bold while unposted cheques
        ' exist.
        tabMain.DrawMode = TabDrawMode.OwnerDrawFixed
        tabMain.Padding = New Point(15, 5)

    End Sub
    ''' <summary>
    ''' Columns are added in menmColsEmployees order. The check box column is the only one that
    ''' isn't read-only.
    ''' </summary>
    Private Sub FormatGridEmployees()
        With flxEmployees
            .agxRedrawOff()
            .agxInitializeGrid()
            .agxSelectionOff()
            .agxExtendLastCol = True
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iCheckBox, String.Empty, 16, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-386845963, "", "", ""), 60, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(1725234600, "", "", ""), 100, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-88064884, "", "", ""), 225, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(1716824667, "", "", ""), 10, True)
            .agxRedrawOn()
        End With
    End Sub
    Private Sub FormatGridCheques()
        With flxCheques
            .agxRedrawOff()
            .agxInitializeGrid()
            .agxSelectionOff()
            .agxExtendLastCol = True
            ' The check box column comes first to match menmColsCheques.Selected.
            .agxAddCol(agxFlexGrid.meStyle.iCheckBox, String.Empty, 16, True)
            .agxAddCol(agxFlexGrid.meStyle.iDateReadOnly, utlMsg.GetString(-88064961, "", "", ""), 60, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-165838002, "", "", ""), 100, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-88064884, "", "", ""), 200, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(2094632588, "", "", ""), 100, True)
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(1827095079, "", "", ""), 100, True)
            ' This column receives the cheque object in SetGridCheque.
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False)
            .agxRedrawOn()
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the employee list from scratch, so any checks are lost. The Tag then EmployeeNumber
    ''' sort is applied only when blnDefaultSort is True, which happens only from InitializeForm. A
    ''' pay cycle change refills without sorting. EnableEmployees then recomputes the Create button
    ''' for the new rows.
    ''' </summary>
    Private Sub FillGridEmployees(Optional ByVal blnDefaultSort As Boolean = False)
        Dim intRow As Integer
        With flxEmployees
            .agxRedrawOff()
            .agxClearRows()

            ' The Selected cell is not written, so rows start without a check.
            For Each obj As clsGXEmployees In mgrGXEmployees.GetListByPayCycle(cboPayCycle.AEValue)
                intRow = .agxAddRow
                .Item(intRow, menmColsEmployees.EmployeeID) = obj.EmployeeID
                .Item(intRow, menmColsEmployees.Tag) = obj.Tag
                .Item(intRow, menmColsEmployees.EmployeeNumber) = obj.EmployeeNumber
                .Item(intRow, menmColsEmployees.EmployeeName) = obj.GetFullNamePicker
                ' The status code is turned into display text through the static EmployeeStatus
                ' list.
                .Item(intRow, menmColsEmployees.PayStatus) = mgrGXStatic.StText(mgrGXStatic.genmSStatic.EmployeeStatus, obj.Status)
            Next obj

            If blnDefaultSort Then
                .agxSortMulti(SortFlags.Ascending, {menmColsEmployees.Tag, menmColsEmployees.EmployeeNumber})
            End If

            .agxRedrawOn()
            EnableEmployees()
        End With
    End Sub
    ''' <summary>
    ''' Create is enabled only while at least one employee row is checked. It is called after every
    ''' fill and on every check change.
    ''' </summary>
    Private Sub EnableEmployees()
        btnCreate.Enabled = IsChecked(flxEmployees, menmColsEmployees.Selected)
    End Sub
    ''' <summary>
    ''' Lists only cheques that are not yet posted. The rows are cleared first, so checks on the
    ''' cheque grid don't survive a refill.
    ''' </summary>
    Private Sub FillGridCheques()
        With flxCheques
            .agxRedrawOff()
            .agxClearRows()

            For Each obj As clsGXPayCheques In mgrGXPayCheques.GetListNotPosted
                SetGridCheque(.agxAddRow, obj)
            Next obj

            .agxRedrawOn()
            EnableCheques()
        End With

    End Sub
    ''' <summary>
    ''' Writes one cheque row. It serves both new rows from FillGridCheques and edited rows from
    ''' EditCheques. Storing the object itself means later actions use it without another lookup.
    ''' </summary>
    Private Sub SetGridCheque(ByVal intRow As Integer, ByVal obj As clsGXPayCheques)
        With flxCheques
            .agxRedrawOff()
            .Item(intRow, menmColsCheques.ChequeDate) = obj.ChequeDate
            .Item(intRow, menmColsCheques.ChequeNumber) = obj.ChequeNumber
            .Item(intRow, menmColsCheques.EmployeeName) = obj.GetEmployee.GetFullNamePicker
            .Item(intRow, menmColsCheques.ChequeType) = mgrGXStatic.StText(mgrGXStatic.genmSStatic.PayChequeType, obj.ChequeType)
            .Item(intRow, menmColsCheques.NetAmount) = obj.NetAmount
            .Item(intRow, menmColsCheques.objPayCheque) = obj
            .agxRedrawOn()
        End With
    End Sub
    ''' <summary>
    ''' Record, Edit and Delete share one enabled state, based on whether any cheque is checked.
    ''' tabMain.Refresh repaints the tab headers so the bold state of the record tab follows the
    ''' grid's row count.
    ''' </summary>
    Private Sub EnableCheques()
        Dim blnEnabled As Boolean

        blnEnabled = IsChecked(flxCheques, menmColsCheques.Selected)
        btnRecord.Enabled = blnEnabled
        btnEdit.Enabled = blnEnabled
        btnDelete.Enabled = blnEnabled
        tabMain.Refresh()
    End Sub
    ''' <summary>
    ''' The pay period date must fall between an earliest allowable date and the end of the current
    ''' fiscal year. The earliest date is January 1 of the year before the current fiscal year ends,
    ''' raised to the first valid fiscal year's start if that start is later. Example: a fiscal year
    ''' ending in year Y gives January 1 of Y-1, unless the first valid fiscal year begins after
    ''' that. On failure the offending field gets the focus and False is returned.
    ''' </summary>
    Private Function ValidateChequeDates() As Boolean

        Dim objFinStart As clsGXFiscalYears
        Dim objFinEnd As clsGXFiscalYears
        Dim datEarliestAllowable As Date

        objFinEnd = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
        objFinStart = mgrGXFiscalYears.GetFirstValidFiscalYear
        datEarliestAllowable = New Date(objFinEnd.FiscalYearEnd.Year - 1, 1, 1)

        If datEarliestAllowable < objFinStart.FiscalYearBegin Then
            datEarliestAllowable = objFinStart.FiscalYearBegin
        End If

        If txtPayPeriodDate.AEValue > objFinEnd.FiscalYearEnd Or txtPayPeriodDate.AEValue < datEarliestAllowable Then
            utlMsg.ShowMessage(250325734, datEarliestAllowable.ToString("d"), objFinEnd.FiscalYearEnd.ToString("d"), "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            txtPayPeriodDate.Focus()
            Return False
        End If

        ' The cheque date has the stricter limit: it must lie inside the current fiscal year.
        If txtPayChequeDate.AEValue > objFinEnd.FiscalYearEnd Or txtPayChequeDate.AEValue < objFinEnd.FiscalYearBegin Then
            utlMsg.ShowMessage(1448826112, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            txtPayChequeDate.Focus()
            Return False
        End If
        ' The error is cleared first so the code read after CheckCRA belongs to that call. One
        ' specific error code is shown only as information and lets creation continue; any other
        ' failure blocks it.
        glbError.ClearError()
        If Not mgrCRA.CheckCRA(txtPayChequeDate.AEValue) Then
            If glbError.ErrorCode = -1012104016 Then
                utlMsg.ShowInformation(glbError.ErrorMessage)
            Else
                glbError.ShowError()
                txtPayChequeDate.Focus()
                Return False
            End If
        End If

        Return True

    End Function
    ''' <summary>
    ''' Maps the chosen option to a type code "R", "A" or "V" and validates the dates, then handles
    ''' each checked employee in grid order. Vacation cheques are skipped with a message for
    ''' employees whose accrued vacation pay is zero or less. The function returns True when at
    ''' least one cheque was created, and btnCreate_Click uses that to refresh the screen.
    ''' </summary>
    Private Function CreateCheques() As Boolean

        Dim lstObj As New List(Of clsGXPayCheques)
        Dim objEmployee As clsGXEmployees
        Dim strChqType As String
        Dim blnNewCreated As Boolean = False
        Dim objResult As DialogResult

        Cursor.Current = Cursors.WaitCursor

        If optCreRegular.Checked Then
            strChqType = "R"
        ElseIf optCreAdvance.Checked Then
            strChqType = "A"
        ElseIf optCreVacation.Checked Then
            strChqType = "V"
        Else
            Return False
        End If

        If Not ValidateChequeDates() Then
            Return False
        End If

        ' get all checked rows in order to be able to tell when we hit last selected row
        Dim lstRows As List(Of Row) = CheckedRows(flxEmployees, menmColsEmployees.Selected)
        ' Holds the grid index of the last checked row. A cancel before that row asks whether to
        ' stop; a cancel on it just ends the loop. Example: with rows 2, 5 and 7 checked,
        ' intLastRow is 7, so a cancel on row 5 prompts and a cancel on row 7 does not.
        Dim intLastRow As Integer = 0
        If lstRows.Count > 0 Then
            intLastRow = lstRows(lstRows.Count - 1).Index
        End If
        For Each objRow As Row In lstRows
            objEmployee = mgrGXEmployees.GetByKey(objRow.Item(menmColsEmployees.EmployeeID))

            If strChqType = "V" And objEmployee.AccruedVacationPay <= 0 Then
                utlMsg.ShowMessage(-44631934, objEmployee.GetFullName, "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            ElseIf optCreManual.Checked Then

                Select Case strChqType
                    Case "R"
                        Using frm As New frmChequeEditPayroll
                            ' The advance dialog takes no bank account, while the regular and
                            ' vacation dialogs do.
                            objResult = frm.ShowDialog(bizBankAccount.AEValue, _
                                                       txtPayChequeDate.AEValue, _
                                                       txtPayPeriodDate.AEValue, _
                                                       objEmployee)
                        End Using
                    Case "A"
                        Using frm As New frmChequeEditAdvance
                            objResult = frm.ShowDialog(txtPayChequeDate.AEValue, _
                                                       txtPayPeriodDate.AEValue, _
                                                       objEmployee)
                        End Using
                    Case "V"
                        Using frm As New frmChequeEditVacation
                            objResult = frm.ShowDialog(bizBankAccount.AEValue, _
                                                       txtPayChequeDate.AEValue, _
                                                       txtPayPeriodDate.AEValue, _
                                                       objEmployee)
                        End Using
                End Select


                ' Cancel continues with the next employee unless the user confirms stopping. Abort
                ' shows the stored error and stops. Any other result counts as a created cheque.
                If objResult = DialogResult.Cancel Then
                    If objRow.Index < intLastRow Then
                        If utlMsg.ShowConfirmation(1428765946, "", "", "") = DialogResult.Yes Then
                            Exit For
                        End If
                    End If
                ElseIf objResult = DialogResult.Abort Then
                    glbError.ShowError()
                    Exit For
                Else
                    blnNewCreated = True
                End If
            Else
                ' In automatic mode no dialog appears. A failed default cheque shows its error and
                ' the loop moves on to the next employee, unlike Abort in manual mode.
                Select Case strChqType
                    Case "R"
                        Using frm As New frmChequeEditPayroll
                            If Not frm.CreateDefaultCheque(txtPayChequeDate.AEValue, _
                                       txtPayPeriodDate.AEValue, _
                                       objEmployee) Then
                                glbError.ShowError()
                            Else
                                blnNewCreated = True
                            End If
                        End Using
                    Case "A"
                        Using frm As New frmChequeEditAdvance
                            If Not frm.CreateDefaultCheque(txtPayChequeDate.AEValue, _
                                       txtPayPeriodDate.AEValue, _
                                       objEmployee) Then
                                glbError.ShowError()
                            Else
                                blnNewCreated = True
                            End If
                        End Using
                    Case "V"
                        Using frm As New frmChequeEditVacation
                            If Not frm.CreateDefaultCheque(txtPayChequeDate.AEValue,
                                       txtPayPeriodDate.AEValue,
                                       objEmployee) Then
                                glbError.ShowError()
                            Else
                                blnNewCreated = True
                            End If
                        End Using
                End Select

            End If

        Next objRow

        Return blnNewCreated

    End Function
    ''' <summary>
    ''' Opens the dialog that matches each checked cheque's type code, reusing the Cancel and Abort
    ''' handling of CreateCheques. Checks on edited rows are kept.
    ''' </summary>
    Private Sub EditCheques()
        Dim objResult As DialogResult
        Dim objPayCheque As clsGXPayCheques
        ' get all checked rows in order to be able to tell when we hit last selected row
        Dim lstRows As List(Of Row) = CheckedRows(flxCheques, menmColsCheques.Selected)
        Dim intLastRow As Integer = 0
        If lstRows.Count > 0 Then
            intLastRow = lstRows(lstRows.Count - 1).Index
        End If

        For Each objRow As Row In lstRows
            objPayCheque = objRow.Item(menmColsCheques.objPayCheque)
            Select Case objPayCheque.ChequeType
                Case "R"
                    Using frm As New frmChequeEditPayroll
                        objResult = frm.ShowDialog(bizBankAccount.AEValue, objPayCheque)
                    End Using
                Case "A"
                    Using frm As New frmChequeEditAdvance
                        objResult = frm.ShowDialog(objPayCheque)
                    End Using
                Case "V"
                    Using frm As New frmChequeEditVacation
                        objResult = frm.ShowDialog(bizBankAccount.AEValue, objPayCheque)
                    End Using
            End Select

            If objResult = DialogResult.Cancel Then
                If objRow.Index < intLastRow Then
                    If utlMsg.ShowConfirmation(286706231, "", "", "") = DialogResult.Yes Then
                        Exit For
                    End If
                End If
            ElseIf objResult = DialogResult.Abort Then
                glbError.ShowError()
                Exit For
            Else
                ' The cheque is reloaded by PayChequeID rather than reusing the object, so the row
                ' and its stored object reflect what the dialog saved.
                SetGridCheque(objRow.Index, mgrGXPayCheques.GetByKey(objPayCheque.PayChequeID))
            End If
        Next objRow

    End Sub
    ''' <summary>
    ''' Totals the detail amounts by type. "A" adds to the advances change and "R" subtracts from
    ''' it. "V" lowers the vacation balance only on vacation cheques, and "W" raises it. Example:
    ''' details A 200 and R 50 give an advances change of +150. A vacation cheque with V 300 and W
    ''' 20 gives -280; against 250 accrued that leaves -30, so the error is set and False is
    ''' returned before the employee is touched.
    ''' </summary>
    Private Function ProcessEmployee(ByVal objPayCheque As clsGXPayCheques, _
                                     ByVal objEmployee As clsGXEmployees, _
                                     ByVal lstDetails As List(Of clsGXPayChequeDetails)) _
                                     As Boolean

        Dim decAdvancesChange As Decimal = 0
        Dim decVacationPayBalanceChange As Decimal = 0

        For Each objDetail As clsGXPayChequeDetails In lstDetails
            Select Case objDetail.DetailType
                Case "A"
                    decAdvancesChange += objDetail.Amount
                Case "R"
                    decAdvancesChange -= objDetail.Amount
                    'vacations pay accrued
                Case "V"
                    If objPayCheque.ChequeType = "V" Then 'vacation pay accrued
                        decVacationPayBalanceChange -= objDetail.Amount
                    End If
                    'vacations pay > refund for overpayment
                Case "W"
                    decVacationPayBalanceChange += objDetail.Amount
                Case "D"
                    Dim objDeduction As clsGXDeductions = objDetail.GetDeduction
                    ' The employer share is filled in only for deductions that have an employer
                    ' expense account. It is the share rate times the detail amount, rounded by
                    ' utlCmn.Round, and it is written into the detail object that RecordCheques
                    ' passes on to ProcessPayCheque and InsertPayChequeTransaction.
                    If objDeduction.EmployerShareExpenseAccountID.Length > 0 Then
                        objDetail.EmployerDeductionAmount = utlCmn.Round(objDeduction.EmployerShareRate * objDetail.Amount)
                    End If
                    objDeduction = Nothing
            End Select
        Next objDetail

        If objEmployee.AccruedVacationPay + decVacationPayBalanceChange < 0 Then
            glbError.SetError(-504833136, objPayCheque.ChequeNumber, "", "")
            Return False
        End If

        ' The balances change only on the in-memory employee object, which RecordCheques then
        ' passes to InsertPayChequeTransaction.
        objEmployee.AccruedAdvances += decAdvancesChange
        objEmployee.AccruedVacationPay += decVacationPayBalanceChange

        Return True

    End Function
    ''' <summary>
    ''' Each checked cheque goes through the same chain: load its details, adjust the employee,
    ''' build the transaction, insert it. Only when all of these succeed is its row removed and its
    ''' header kept for printing. A failure at any step shows that cheque's error, leaves its row in
    ''' the grid and moves on to the next one.
    ''' </summary>
    Private Sub RecordCheques()

        'recording one by one
        'if paychequeprintimmediately-confirm printer selected

        Dim lstPayCheques As List(Of Row) = CheckedRows(flxCheques, menmColsCheques.Selected)
        Dim objPayCheque As clsGXPayCheques
        Dim objEmployee As clsGXEmployees
        Dim lstDetails As List(Of clsGXPayChequeDetails)
        Dim lstTransactions As New List(Of clsGXTransactions)

        'Check if printing enabled and a printer selected
        If (lstPayCheques.Count > 0) And _
           mgrGXPreferences.Settings().ShowCheques And _
           mgrGXPreferences.Settings().ChequePrintImmediately Then
            If mgrGXPreferences.Settings().GetChequePrinterOrDefault.Length = 0 Then
                utlMsg.ShowErrorMessage(-894508324, "", "")
                Exit Sub
            End If
        End If

        Cursor.Current = Cursors.WaitCursor

        For Each objRow As Row In lstPayCheques

            objPayCheque = objRow.Item(menmColsCheques.objPayCheque)
            objEmployee = objPayCheque.GetEmployee
            lstDetails = mgrGXPayCheques.GetDetailsListByPayChequeID(objPayCheque.PayChequeID)

            ' Cleared so that ShowError after a failure reports only this cheque's error.
            glbError.ClearError()
            If Not ProcessEmployee(objPayCheque, _
                                   objEmployee, _
                                   lstDetails) Then
                glbError.ShowError()
            Else
                Dim objNext As New mgrGXTransactionsProcess()
                If Not objNext.ProcessPayCheque(bizBankAccount.AEValue, objPayCheque, lstDetails) Then
                    glbError.ShowError()
                ElseIf Not mgrGXTransactions.InsertPayChequeTransaction(objNext.GetHeader, _
                                                                       objNext.GetDetails, _
                                                                       objPayCheque, _
                                                                       lstDetails, _
                                                                       objEmployee) Then
                    glbError.ShowError()
                Else ' transaction recorded
                    ' lstPayCheques holds Row objects rather than indexes, so removing this row
                    ' doesn't change which rows the loop visits next.
                    flxCheques.Rows.Remove(objRow)
                    lstTransactions.Add(objNext.GetHeader)
                    objNext = Nothing
                End If
            End If

        Next objRow

        'Print if enabled and set to print immediately
        If lstTransactions.Count > 0 AndAlso _
           (mgrGXPreferences.Settings().ShowCheques And _
           mgrGXPreferences.Settings().ChequePrintImmediately) Then

            For Each objTransaction As clsGXTransactions In lstTransactions
                If Not mgrGXCheques.PrintCheque(objTransaction) Then
                    glbError.ShowError()
                End If
            Next objTransaction
        End If

    End Sub
    ''' <summary>
    ''' Scans from agxFirstRow to agxLastRow and returns the checked Row objects in grid order, or
    ''' an empty list if none are checked. The create and edit loops rely on this order to spot the
    ''' last checked row.
    ''' </summary>
    Private Function CheckedRows(ByVal flx As agxFlexGrid, ByVal intSelectedCol As Integer) As List(Of Row)
        Dim lst As New List(Of Row)
        With flx
            For i As Integer = .agxFirstRow To .agxLastRow
                If .agxGetCellCheck(i, intSelectedCol) = CheckEnum.Checked Then
                    lst.Add(.Rows(i))
                End If
            Next i
        End With
        Return lst
    End Function
    ''' <summary>
    ''' Same scan as CheckedRows, but it stops at the first checked row.
    ''' </summary>
    Private Function IsChecked(ByVal flx As agxFlexGrid, ByVal intSelectedCol As Integer) As Boolean
        With flx
            For i As Integer = .agxFirstRow To .agxLastRow
                If .agxGetCellCheck(i, intSelectedCol) = CheckEnum.Checked Then
                    Return True
                End If
            Next i
        End With
        Return False
    End Function
    ''' <summary>
    ''' A pay cycle change refills the employee list without the default sort.
    ''' </summary>
    Private Sub cboPayCycle_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPayCycle.AEModified
        If mblnLoading Then Exit Sub
        FillGridEmployees()
    End Sub
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles btnCreateCancel.Click, btnRecordCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Only after at least one cheque was created are the employee checks cleared, the cheque grid
    ''' refilled and the record tab brought forward. Otherwise the employee checks stay as they
    ''' were.
    ''' </summary>
    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        If CreateCheques() Then
            flxEmployees.agxSelectAll(CheckEnum.Unchecked)
            FillGridCheques()
            tabMain.SelectedTab = tbpRecord
        End If
    End Sub
    ''' <summary>
    ''' Asks once for all checked cheques, then removes from the grid only those whose Delete call
    ''' succeeded.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim lstRows As List(Of Row)
        Dim objPayCheque As clsGXPayCheques

        If Not IsChecked(flxCheques, menmColsCheques.Selected) Then Exit Sub

        If utlMsg.ShowConfirmation(-1338454655, "", "", "") <> Windows.Forms.DialogResult.Yes Then Exit Sub

        lstRows = CheckedRows(flxCheques, menmColsCheques.Selected)

        For Each objRow As Row In lstRows
            objPayCheque = objRow.Item(menmColsCheques.objPayCheque)
            If mgrGXPayCheques.Delete(objPayCheque) Then
                flxCheques.Rows.Remove(objRow)
            End If
        Next objRow

        EnableCheques()

    End Sub
    ''' <summary>
    ''' EnableCheques runs afterwards because recorded rows are removed and may leave nothing
    ''' checked.
    ''' </summary>
    Private Sub btnRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecord.Click
        RecordCheques()
        EnableCheques()
    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditCheques()
    End Sub
    ''' <summary>
    ''' On the create tab the help topic follows the chosen cheque type. On any other tab it is the
    ''' tab's Tag as text.
    ''' </summary>
    Public Overrides Function AEGetHelpParam() As String
        If tabMain.SelectedTab Is tbpCreate Then
            Select Case True
                Case optCreRegular.Checked
                    Return "Regular"
                Case optCreAdvance.Checked
                    Return "Advance"
                Case optCreVacation.Checked
                    Return "Vacation"
                Case Else
                    Return String.Empty
            End Select
        End If
        Return CStr(tabMain.SelectedTab.Tag)
    End Function


    'Transaction number
    Private Sub AuditNumber_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        ' When the preference is off, the box is hidden and no handler is added.
        ' AuditNumber_Form_Closing reads this hidden state to know there is nothing to remove.
        If Not mgrGXPreferences.Settings.ShowNextTransactionNumber Then
            txtAuditNumber.Visible = False
            Exit Sub
        End If

        ' Subscribes to observer refreshes so the shown next number updates when transactions are
        ' posted, then fills it once with empty arguments.
        AddHandler mgrGXObserver.GetObserver.Refresh, AddressOf AuditNumberRefresh
        Call AuditNumberRefresh(Nothing, Nothing)

    End Sub
    Public Sub AuditNumberRefresh(ByVal Sender As Object, ByVal Args As ObserverEventArgs)

        txtAuditNumber.Text = "#" & mgrGXTransactions.GetNextAuditNumber()

    End Sub
    ''' <summary>
    ''' Removes the handler only when the box is visible, matching the AddHandler in
    ''' AuditNumber_Form_Load.
    ''' </summary>
    Private Sub AuditNumber_Form_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not txtAuditNumber.Visible Then Exit Sub
        RemoveHandler mgrGXObserver.GetObserver.Refresh, AddressOf AuditNumberRefresh
    End Sub
    'Remit
    Private Sub btnRemit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemit.Click
        ' CType raises an exception if the MDI parent isn't a frmMainMenu.
        CType(MdiParent, frmMainMenu).LaunchPayrollRemit()
    End Sub

    ''' <summary>
    ''' Re-evaluates the Create button whenever an employee check changes.
    ''' </summary>
    Private Sub flxEmployees_agxCellCheckChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxEmployees.agxCellCheckChanged
        EnableEmployees()
    End Sub

    ''' <summary>
    ''' Re-evaluates the cheque buttons and repaints the tabs on every check change.
    ''' </summary>
    Private Sub flxCheques_agxCellCheckChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxCheques.agxCellCheckChanged
        EnableCheques()
    End Sub


    ''' <summary>
    ''' Copies a changed pay period date into the cheque date, except during loading. Changing the
    ''' cheque date alone leaves the period date untouched.
    ''' </summary>
    Private Sub txtPayPeriodDate_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPayPeriodDate.AEModified
        If mblnLoading Then Exit Sub
        txtPayChequeDate.AEValue = txtPayPeriodDate.AEValue
    End Sub


    ''' <summary>
    ''' Draws each tab label centred in its tab rectangle. The record tab is drawn in bold while the
    ''' cheque grid has rows. The brush, format and bold font are disposed after drawing.
    ''' </summary>
    Private Sub tabMain_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tabMain.DrawItem
        Dim g As Graphics = e.Graphics
        Dim curTab As TabPage = tabMain.TabPages.Item(e.Index)
        Dim brsText As New SolidBrush(Color.Black)
        Dim tabRect As Rectangle = tabMain.GetTabRect(e.Index)

        Dim fmtCenter As New StringFormat
        fmtCenter.Alignment = StringAlignment.Center
        fmtCenter.LineAlignment = StringAlignment.Center

        Dim fntBold As Font
        If flxCheques.agxRowCount > 0 And curTab Is tbpRecord Then
            fntBold = New Font(tabMain.Font.Name, tabMain.Font.Size, FontStyle.Bold)
            g.DrawString(curTab.Text, fntBold, brsText, tabRect, fmtCenter)
            fntBold.Dispose()
        Else
            g.DrawString(curTab.Text, e.Font, brsText, tabRect, fmtCenter)
        End If
        brsText.Dispose()
        fmtCenter.Dispose()
    End Sub

    ''' <summary>
    ''' Printing is requested by broadcasting a launch message to the observer instead of printing
    ''' here.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iLaunchScreen, mgrGXObserver.enmObserverLaunch.PrintPaycheques)
    End Sub
End Class
