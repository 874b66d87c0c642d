' Builds a new regular payroll cheque for one employee, or edits an existing one, showing its pay
' types, cash benefits, non-cash benefits and deductions as sectioned rows in a grid. Both
' ShowDialog overloads and CreateDefaultCheque first set the cheque, the employee and the optional
' advance-repayment and vacation detail objects. InitializeForm then builds the grid, maps values
' onto the controls and, for a new cheque, recalculates deductions. Grid edits recompute amounts,
' vacation pay, deductions, subtotals and labels. Each detail row keeps its clsGXPayChequeDetails
' object in a hidden column, so MapToObjects can copy grid values back before a save or recap.
Imports MELRAREN.Extensions

Friend Class frmChequeEditPayroll
    Inherits MELRAREN.frmBase

#Region " Constants "

    ''' <summary>
    ''' Grid column indexes. The values are positions, so they must stay in the same order as the
    ''' agxAddCol calls in FormatGrid. A row whose objPayChequeDetail cell is empty is a section
    ''' header or a total row, not a detail row.
    ''' </summary>
    Private Enum menmCols
        RowType = 0
        PayChequeDetailID = 1
        Description = 2
        Quantity = 3
        Rate = 4
        Amount = 5
        YTDPlusAmount = 6
        YTD = 7
        Max = 8
        RecordID = 9
        objPayChequeDetail = 10
    End Enum

    ''' <summary>
    ''' Row kinds. AddSectionRow also uses the numeric value as an index into mastrSection, so this
    ''' order must match the order of the pieces in that split string.
    ''' </summary>
    Private Enum menmRowType
        PayType = 0
        Benefit = 1
        BenefitNC = 2
        Deduction = 3
    End Enum

#End Region

#Region " Member Variables "

    ''' <summary>
    ''' Set only by CreateCheque. It decides whether the grid is filled from the employee's setup or
    ''' from stored details, whether deductions are recalculated at load, and whether SaveData
    ''' inserts or updates.
    ''' </summary>
    Private mblnAddMode As Boolean = False
    ''' <summary>
    ''' Set by edits to the header controls and the grid, and cleared after setup and after a
    ''' successful save. FormClosing prompts to save only while it is True.
    ''' </summary>
    Private mblnDirty As Boolean
    ''' <summary>
    ''' Stays False until InitializeForm finishes, so grid events raised while rows are being built
    ''' are ignored.
    ''' </summary>
    Private mblnLoaded As Boolean = False
    Private mobjPayCheque As clsGXPayCheques
    ''' <summary>
    ''' Rebuilt from scratch by every MapToObjects call. It stays empty until a save or recap has
    ''' run.
    ''' </summary>
    Private mlstPayChequeDetails As New List(Of clsGXPayChequeDetails)
    Private mobjEmployee As clsGXEmployees
    ''' <summary>
    ''' Year-to-date pay for the cheque. It is computed once when the cheque is set up and passed to
    ''' the deduction recalculation.
    ''' </summary>
    Private mdecYtdPayAmount As Decimal
    ''' <summary>
    ''' Each of these three stays Nothing when the cheque has no line of that kind (detail types R,
    ''' W and V). They are kept out of the grid and mapped through their own controls or through
    ''' mdecVacPaid.
    ''' </summary>
    Private mobjAdvanceRepayment As clsGXPayChequeDetails
    Private mobjVacationRetained As clsGXPayChequeDetails
    Private mobjVacationPaid As clsGXPayChequeDetails
    ''' <summary>
    ''' Vacation paid out on this cheque. No control holds it: it feeds CalcNetAmount, the gross
    ''' amount, the taxable base and the lblVacPaid label.
    ''' </summary>
    Private mdecVacPaid As Decimal
    ''' <summary>
    ''' Section header captions, indexed by menmRowType. The list needs at least four pieces.
    ''' </summary>
    Private mastrSection() As String
    Private mstrBankAccountId As String = String.Empty
    ''' <summary>
    ''' The three lookups are loaded once when the form is constructed and keyed by ID. Any row
    ''' whose ID is missing from its dictionary makes Item throw KeyNotFoundException.
    ''' </summary>
    Private ReadOnly mcdicPayTypes As Dictionary(Of String, clsGXPayTypes) = mgrGXPayTypes.GetDictionaryAll
    Private ReadOnly mcdicBenefits As Dictionary(Of String, clsGXBenefits) = mgrGXBenefits.GetDictionaryAll
    Private ReadOnly mcdicDeductions As Dictionary(Of String, clsGXDeductions) = mgrGXDeductions.GetDictionaryAll

#End Region

    ''' <summary>
    ''' Entry point for a new cheque. It returns Abort without showing the form when CreateCheque
    ''' reports failure.
    ''' </summary>
    Public Function ShowDialog(strBankAccountID As String, dteChequeDate As Date, dtePayPeriodEndDate As Date, objEmployee As clsGXEmployees) As DialogResult
        mstrBankAccountId = strBankAccountID
        If Not CreateCheque(dteChequeDate, dtePayPeriodEndDate, objEmployee) Then Return DialogResult.Abort
        Return ShowDialog()
    End Function

    ''' <summary>
    ''' Entry point for an existing cheque. mblnAddMode stays False, so the grid is filled from
    ''' stored details and save performs an update. Editing works on the value returned by Clone.
    ''' </summary>
    Public Function ShowDialog(strBankAccountID As String, objPayCheque As clsGXPayCheques) As DialogResult
        mstrBankAccountId = strBankAccountID
        mobjPayCheque = objPayCheque.Clone
        mobjEmployee = mobjPayCheque.GetEmployee
        mdecYtdPayAmount = mgrGXPayCheques.GetYTDPayAmount(mobjPayCheque)

        ' When a cheque has several details of one of these types, only the first one is kept.
        With mgrGXPayCheques.GetDetailsListByPayChequeIDAndDetailType(mobjPayCheque.PayChequeID, "R")
            If .Count > 0 Then mobjAdvanceRepayment = .Item(0)
        End With

        With mgrGXPayCheques.GetDetailsListByPayChequeIDAndDetailType(mobjPayCheque.PayChequeID, "W")
            If .Count > 0 Then mobjVacationRetained = .Item(0)
        End With

        With mgrGXPayCheques.GetDetailsListByPayChequeIDAndDetailType(mobjPayCheque.PayChequeID, "V")
            If .Count > 0 Then mobjVacationPaid = .Item(0)
        End With

        Return ShowDialog()
    End Function

    ''' <summary>
    ''' Creates and saves a cheque without showing the form. InitializeForm is still needed because
    ''' SaveData reads every value back from the grid and the controls. If a deduction exceeds its
    ''' maximum, the save confirmation can still appear. The result is read afterwards through
    ''' GetCheque and GetChequeDetails.
    ''' </summary>
    Public Function CreateDefaultCheque(dteChequeDate As Date, dtePayPeriodEndDate As Date, objEmployee As clsGXEmployees) As Boolean

        If Not CreateCheque(dteChequeDate, dtePayPeriodEndDate, objEmployee) Then Return False
        If Not InitializeForm() Then Return False
        Return SaveData()

    End Function

    ''' <summary>
    ''' Returns the cheque object the form works on. Its totals and header fields reflect the last
    ''' MapToObjects call.
    ''' </summary>
    Public Function GetCheque() As clsGXPayCheques
        Return mobjPayCheque
    End Function

    Public Function GetChequeDetails() As List(Of clsGXPayChequeDetails)
        Return mlstPayChequeDetails
    End Function

    ''' <summary>
    ''' Pairs each deduction row's detail object with its YTD cell. The tuples hold the same object
    ''' references stored in the grid. This is why RecalcDeductions can read amounts back from the
    ''' grid objects after the manager call.
    ''' </summary>
    Public Function GetDeductionDetails() As List(Of (clsGXPayChequeDetails, Decimal))
        Return GetRowsOfType(menmRowType.Deduction).Select(Function(row) (CType(row.Item(menmCols.objPayChequeDetail), clsGXPayChequeDetails), CDec(row.Item(menmCols.YTD)))).ToList
    End Function

    ''' <summary>
    ''' Sets add mode and a new unposted cheque of type R with the next cheque number. YTD pay is
    ''' taken for this cheque before any details exist. Vacation detail amounts start at 0 and are
    ''' filled by MapToForm once the grid has pay-type rows.
    ''' </summary>
    Private Function CreateCheque(dteChequeDate As Date, dtePayPeriodEndDate As Date, objEmployee As clsGXEmployees) As Boolean

        ' Create cheque object.
        mblnAddMode = True
        mobjPayCheque = New clsGXPayCheques With {.ChequeType = "R", .ChequeNumber = mgrGXPayCheques.GetNextChequeNumber, .ChequeDate = dteChequeDate, .PayPeriodEndDate = dtePayPeriodEndDate, .EmployeeID = objEmployee.EmployeeID, .Posted = False}
        mobjEmployee = objEmployee
        mdecYtdPayAmount = mgrGXPayCheques.GetYTDPayAmount(mobjPayCheque)

        ' If employee has an accrued balance, create advance payback details object.
        If mobjEmployee.AccruedAdvances <> 0 Then
            ' The repayment defaults to the whole accrued balance. Employees with a zero balance
            ' get no repayment object, so the repayment control is hidden.
            mobjAdvanceRepayment = New clsGXPayChequeDetails With {.DetailType = "R", .Amount = mobjEmployee.AccruedAdvances}
        End If

        ' If employee has vacation pay rates setup, create vacation retained/paid details object.
        If mgrGXPayrollSettings.Settings.VacationRate1 <> 0 Then
            ' A vacation line exists only when the first vacation rate is non-zero. Y creates a
            ' retained line and N creates a paid line; any other value creates neither.
            Select Case mobjEmployee.RetainVacationPay
                Case "Y"
                    mobjVacationRetained = New clsGXPayChequeDetails With {.DetailType = "W", .Amount = 0}
                Case "N"
                    mobjVacationPaid = New clsGXPayChequeDetails With {.DetailType = "V", .Amount = 0}
            End Select
        End If

        Return True

    End Function

    ''' <summary>
    ''' Both public overloads end here once the cheque state is set.
    ''' </summary>
    Private Function ShowDialog() As DialogResult

        ' Show this form modally.
        If Not InitializeForm() Then Return DialogResult.Abort
        Return MyBase.ShowDialog()

    End Function

    ''' <summary>
    ''' The order of steps matters. SetGUIStrings fills mastrSection, which AddSectionRow needs.
    ''' FormatGrid creates the columns that FillGrid writes to. FillGrid must run before MapToForm
    ''' because vacation pay is summed from pay-type rows. Deductions depend on the vacation paid
    ''' and the repayment set by MapToForm. Any exception is recorded in glbError and makes this
    ''' return False.
    ''' </summary>
    Private Function InitializeForm() As Boolean
        Try
            ' Call framework set up function.
            AESetupBase(Me)
            ' Set up GUI strings.
            SetGUIStrings()
            ' Set up grid header.
            FormatGrid()
            ' Fill grid
            FillGrid()
            ' Set up additional F/W elements.
            SetMasks()
            ' Map data onto the form.
            MapToForm()
            ' If adding a cheque then calculate deductions
            If (mblnAddMode) Then
                ' Only a new cheque gets recalculated deductions at load. An existing cheque keeps
                ' its stored deduction amounts until a non-deduction cell is edited.
                RecalcDeductions()
            End If
            ' Call framework function to add resizing as appropriate.
            AESetupResize()
            ' Element properties and variables needed by derrived classes.
            mblnLoaded = True
            ' Setup can raise agxMadeDirty on the header controls, so the flag is reset after
            ' setup.
            mblnDirty = False
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    Private Sub SetGUIStrings()

        ' Window title.
        If mblnAddMode Then
            Me.Text = utlMsg.GetString(-1267978, "", "", "")
        Else
            Me.Text = utlMsg.GetString(522847713, "", "", "")
        End If

        ' Cheque label.
        lblReferenceLabel.Text = utlMsg.GetString(741012042, "", "", "")
        ' Date label.
        lblChequeDateLabel.Text = utlMsg.GetString(1346394970, "", "", "")
        ' Net amount label.
        lblNetAmountLabel.Text = utlMsg.GetString(-1201675376, "", "", "")

        grpVacationPaid.Text = utlMsg.GetString(-1610360331, "", "", "")
        lblVacPaidLabel.Text = utlMsg.GetString(-500209719, "", "", "")
        grpVacationRetained.Text = utlMsg.GetString(-1824830563, "", "", "")
        lblVacRetAmtLabel.Text = utlMsg.GetString(-1701995274, "", "", "")

        lblVacAccruedLabel.Text = utlMsg.GetString(-1690790614, "", "", "")

        grpAdvanceRepayment.Text = utlMsg.GetString(-1807981877, "", "", "")
        lblAdvAccruedLabel.Text = utlMsg.GetString(-969981415, "", "", "")
        lblAdvRepLabel.Text = utlMsg.GetString(-810468331, "", "", "")

        btnRecap.Text = utlMsg.GetString(104610256, "", "", "")
        btnSave.Text = utlMsg.GetString(-952164610, "", "", "")
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")

        lblMemo.agxText = utlMsg.GetString(258675685, "", "", "")

        ' The section captions come from one pipe-separated string.
        mastrSection = Split(utlMsg.GetString(884729811, "", "", ""), "|")

    End Sub

    Private Sub SetMasks()

        ' Both currency controls hold editable amounts. The vacation paid amount has no control
        ' and appears only as a label.
        utlForm.FormatC1Currency(ctxtAdvRep)
        utlForm.FormatC1Currency(ctxtVacRetAmt)

        txtMemo.agxMaxLength = 50
        ctxtChequeNumber.agxMaxLength = 10

    End Sub

    Private Sub FormatGrid()

        ' Sorting is turned off because sections, header rows and the total row depend on row
        ' position.
        With cflxMain

            ' Clear.
            .agxRedrawOff()
            .agxInitializeGrid()

            ' Grid behaviour.
            .agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            .agxExtendLastCol = True
            .SubtotalPosition = C1.Win.C1FlexGrid.SubtotalPositionEnum.BelowData

            ' Define cols.
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 220, True)
            .agxAddCol(agxFlexGrid.meStyle.iQuantity, utlMsg.GetString(775289399, "", "", ""), 90, True, -99999999.999D, 99999999.999D)
            .agxAddCol(agxFlexGrid.meStyle.iPayrollRate, utlMsg.GetString(-1960417706, "", "", ""), 90, True, -99999999.9999D, 99999999.9999D)
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyNegative, utlMsg.GetString(-1976318136, "", "", ""), 90, True, -99999999.99D, 99999999.99D)
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(-1588575095, "", "", ""), 90, True)
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, String.Empty, 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(-641101858, "", "", ""), 90, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False)

            'End update.
            .agxRedrawOn()

        End With

    End Sub

    Private Sub MapToForm()

        ' Fills the header controls, then decides which vacation group is visible. A new cheque
        ' takes vacation pay computed from the current grid, while an existing one shows its
        ' stored amounts. When both vacation objects exist, the retained one wins.
        lblEmployeeName.Text = mobjEmployee.GetFullName
        ctxtChequeNumber.agxText = mobjPayCheque.ChequeNumber
        txtMemo.agxText = mobjPayCheque.Memo
        lblChequeDate.Text = mobjPayCheque.ChequeDate.ToShortDateString

        ' The repayment control is hidden and disabled when there is no repayment object.
        ' ValidateCheque checks agxEnabled, so the limit check is skipped in that case.
        If mobjAdvanceRepayment Is Nothing Then
            ctxtAdvRep.Enabled = False
            ctxtAdvRep.Visible = False
        Else
            ctxtAdvRep.agxValue = mobjAdvanceRepayment.Amount
        End If

        ' The vacation values and groups are reset first, so only the matching branch below turns
        ' one on.
        ctxtVacRetAmt.agxValue = 0
        mdecVacPaid = 0
        grpVacationRetained.Visible = False
        grpVacationPaid.Visible = False

        If mblnAddMode Then
            If mgrGXPayrollSettings.Settings.VacationRate1 <> 0 Then
                If (Not mobjVacationRetained Is Nothing) Then
                    grpVacationRetained.Visible = True
                    ctxtVacRetAmt.agxValue = GetVacationPay()
                ElseIf (Not mobjVacationPaid Is Nothing) Then
                    grpVacationPaid.Visible = True
                    mdecVacPaid = GetVacationPay()
                End If
            End If
        Else
            If (Not mobjVacationRetained Is Nothing) Then
                grpVacationRetained.Visible = True
                ctxtVacRetAmt.agxValue = mobjVacationRetained.Amount
            ElseIf (Not mobjVacationPaid Is Nothing) Then
                grpVacationPaid.Visible = True
                mdecVacPaid = mobjVacationPaid.Amount
            End If
        End If

        MapToFormLabels()

    End Sub

    ''' <summary>
    ''' Refreshes the display labels. Negative values are shown in parentheses, so -1234.5 becomes
    ''' "(1,234.50)" and 0 becomes ".00". Accrued vacation shows 0 unless the cheque has a
    ''' retained-vacation line.
    ''' </summary>
    Private Sub MapToFormLabels()

        If Not mobjEmployee Is Nothing Then

            ' Advance repayment
            lblAdvAccrued.Text = mobjEmployee.AccruedAdvances.ToString("##,###,###.00;(##,###,###.00)")
            lblVacAccrued.Text = If(mobjVacationRetained Is Nothing, 0D, mobjEmployee.AccruedVacationPay).ToString("##,###,###.00;(##,###,###.00)")
            lblAdvRep.Text = ctxtAdvRep.agxValue.ToString("##,###,###.00;(##,###,###.00)")
            lblVacPaid.Text = mdecVacPaid.ToString("##,###,###.00;(##,###,###.00)")

            lblNetAmount.Text = CalcNetAmount.ToString("##,###,###.00;(##,###,###.00)")

        End If

    End Sub

    ''' <summary>
    ''' Net pay is pay types plus cash benefits plus vacation paid, minus deductions and the advance
    ''' repayment. Non-cash benefits are left out. For example, 1000 + 50 + 40 − 200 − 100 = 790.
    ''' </summary>
    Private Function CalcNetAmount() As Decimal

        Return GetTotalAmountFromRowsOfType(menmRowType.PayType, False, False) + GetTotalAmountFromRowsOfType(menmRowType.Benefit, False, False) + mdecVacPaid - GetTotalAmountFromRowsOfType(menmRowType.Deduction, False, False) - ctxtAdvRep.agxValue

    End Function

    ''' <summary>
    ''' Sums the Amount cell of each detail row of one type, and returns 0 when there are none. The
    ''' RecordID cell is the dictionary key for the row's pay type or benefit.
    ''' </summary>
    Private Function GetTotalAmountFromRowsOfType(intRowType As menmRowType, blnTaxableBen As Boolean, blnExcludeTaxablePayTypes As Boolean) As Decimal

        Dim decAmount As Decimal = 0

        ' A pay type is left out of the sum when its T4Box is in hs_t or its RL1Box is in hs_rl.
        Dim hs_t As New HashSet(Of String) From {"69", "71", "88"}
        Dim hs_rl As New HashSet(Of String) From {"Q"}

        For Each row In GetRowsOfType(intRowType)
            ' Or evaluates both lookups, so both dictionary entries must exist for the row.
            If intRowType = menmRowType.PayType AndAlso blnExcludeTaxablePayTypes AndAlso (hs_t.Contains(mcdicPayTypes.Item(row.Item(menmCols.RecordID)).T4Box) Or hs_rl.Contains(mcdicPayTypes.Item(row.Item(menmCols.RecordID)).RL1Box)) Then Continue For
            ' blnTaxableBen looks rows up in the benefits dictionary, so it is only passed for
            ' benefit row types.
            If blnTaxableBen AndAlso Not mcdicBenefits.Item(row.Item(menmCols.RecordID)).IsTaxable Then Continue For
            decAmount += CDec(row.Item(menmCols.Amount))
        Next

        Return decAmount

    End Function

    ''' <summary>
    ''' The result depends on the current pay-type amounts, so it must be called again after any
    ''' pay-type edit.
    ''' </summary>
    Private Function GetVacationPay() As Decimal
        Return mgrGXPayCheques.GetVacationPay(GetVacationableAmount, mobjEmployee, mobjPayCheque.ChequeDate)
    End Function

    ''' <summary>
    ''' Only pay types flagged Vacationable count. For example, 800 regular plus 200 in a
    ''' non-vacationable type gives 800.
    ''' </summary>
    Private Function GetVacationableAmount() As Decimal

        Dim decAmount As Decimal = 0

        For Each row In GetRowsOfType(menmRowType.PayType)
            If mcdicPayTypes.Item(row.Item(menmCols.RecordID)).Vacationable Then
                decAmount += CDec(row.Item(menmCols.Amount))
            End If
        Next

        Return decAmount

    End Function

    ''' <summary>
    ''' Rebuilds every row. For a new cheque, rows come from the employee's pay type, benefit and
    ''' deduction setup. For an existing cheque, they come from stored details of types P, B and D,
    ''' so R, W and V details never appear in the grid. Each section is sorted by description and
    ''' gets a header row only when it is not empty.
    ''' </summary>
    Private Sub FillGrid()

        With cflxMain

            .agxRedrawOff()
            .agxClearRows()

            If mblnAddMode Then
                Dim lstEmployeePayTypes As IOrderedEnumerable(Of clsGXEmployeePayTypes)
                Dim lstEmployeeBenefits As IOrderedEnumerable(Of clsGXEmployeeBenefits)
                Dim lstDeductions As IOrderedEnumerable(Of clsGXEmployeeDeductions)

                lstEmployeePayTypes = mgrGXEmployees.GetPayTypesList(mobjEmployee.EmployeeID).OrderBy(Function(X) mcdicPayTypes.Item(X.PayTypeID).Description)
                If lstEmployeePayTypes.Count > 0 Then
                    AddSectionRow(menmRowType.PayType)
                    For Each emplPayType In lstEmployeePayTypes.Self
                        Dim lngRow As Integer = .agxAddRow()
                        SetGrid(lngRow, menmRowType.PayType, EmployeePayTypeToPayChequeDetail(emplPayType))
                    Next
                End If

                lstEmployeeBenefits = mgrGXEmployees.GetBenefitsList(mobjEmployee.EmployeeID).OrderBy(Function(X) mcdicBenefits.Item(X.BenefitID).Description)

                Dim lstEmployeeBenefits_Cash As New List(Of clsGXEmployeeBenefits)
                Dim lstEmployeeBenefits_NonCash As New List(Of clsGXEmployeeBenefits)

                For Each emplBenefit In lstEmployeeBenefits.Self
                    ' A benefit with no expense account counts as non-cash.
                    ' EmployeeBenefitToPayChequeDetail applies the same rule, so each row's
                    ' NonCashBenefit flag matches its section.
                    If mcdicBenefits.Item(emplBenefit.BenefitID).ExpenseAccountID.Length > 0 Then
                        lstEmployeeBenefits_Cash.Add(emplBenefit)
                    Else
                        lstEmployeeBenefits_NonCash.Add(emplBenefit)
                    End If
                Next

                If lstEmployeeBenefits_Cash.Count > 0 Then
                    AddSectionRow(menmRowType.Benefit)
                    For Each emplBenefit In lstEmployeeBenefits_Cash
                        Dim lngRow As Integer = .agxAddRow()
                        SetGrid(lngRow, menmRowType.Benefit, EmployeeBenefitToPayChequeDetail(emplBenefit))
                    Next
                End If

                If lstEmployeeBenefits_NonCash.Count > 0 Then
                    AddSectionRow(menmRowType.BenefitNC)
                    For Each emplBenefit In lstEmployeeBenefits_NonCash
                        Dim lngRow As Integer = .agxAddRow()
                        SetGrid(lngRow, menmRowType.BenefitNC, EmployeeBenefitToPayChequeDetail(emplBenefit))
                    Next
                End If

                lstDeductions = mgrGXEmployees.GetDeductionsList(mobjEmployee.EmployeeID).OrderBy(Function(X) mcdicDeductions.Item(X.DeductionID).Description)
                If lstDeductions.Count > 0 Then
                    AddSectionRow(menmRowType.Deduction)
                    For Each emplDeduction In lstDeductions.Self
                        Dim lngRow As Integer = .agxAddRow()
                        SetGrid(lngRow, menmRowType.Deduction, EmployeeDeductionToPayChequeDetail(emplDeduction))
                    Next
                End If
            Else
                Dim lstPayChequeDetails As List(Of clsGXPayChequeDetails)
                lstPayChequeDetails = mgrGXPayCheques.GetDetailsListByPayChequeID(mobjPayCheque.PayChequeID)

                Dim lstPayChequeDetailsSorted As IOrderedEnumerable(Of clsGXPayChequeDetails)

                ' For stored details, the split between cash and non-cash benefits comes from the
                ' saved NonCashBenefit flag, not from the benefit's current expense account.
                lstPayChequeDetailsSorted = lstPayChequeDetails.Where(Function(X) X.DetailType = "P").OrderBy(Function(X) mcdicPayTypes.Item(X.PayTypeID).Description)
                If lstPayChequeDetailsSorted.Count > 0 Then
                    AddSectionRow(menmRowType.PayType)
                    For Each objPayChequeDetail In lstPayChequeDetailsSorted.Self
                        Dim lngRow As Integer = .agxAddRow
                        SetGrid(lngRow, menmRowType.PayType, objPayChequeDetail)
                    Next
                End If

                lstPayChequeDetailsSorted = lstPayChequeDetails.Where(Function(X) X.DetailType = "B" And Not X.NonCashBenefit).OrderBy(Function(X) mcdicBenefits.Item(X.BenefitID).Description)
                If lstPayChequeDetailsSorted.Count > 0 Then
                    AddSectionRow(menmRowType.Benefit)
                    For Each objPayChequeDetail In lstPayChequeDetailsSorted.Self
                        Dim lngRow As Integer = .agxAddRow
                        SetGrid(lngRow, menmRowType.Benefit, objPayChequeDetail)
                    Next
                End If

                lstPayChequeDetailsSorted = lstPayChequeDetails.Where(Function(X) X.DetailType = "B" And X.NonCashBenefit).OrderBy(Function(X) mcdicBenefits.Item(X.BenefitID).Description)
                If lstPayChequeDetailsSorted.Count > 0 Then
                    AddSectionRow(menmRowType.BenefitNC)
                    For Each objPayChequeDetail In lstPayChequeDetailsSorted.Self
                        Dim lngRow As Integer = .agxAddRow
                        SetGrid(lngRow, menmRowType.BenefitNC, objPayChequeDetail)
                    Next
                End If

                lstPayChequeDetailsSorted = lstPayChequeDetails.Where(Function(X) X.DetailType = "D").OrderBy(Function(X) mcdicDeductions.Item(X.DeductionID).Description)
                If lstPayChequeDetailsSorted.Count > 0 Then
                    AddSectionRow(menmRowType.Deduction)
                    For Each objPayChequeDetail In lstPayChequeDetailsSorted.Self
                        Dim lngRow As Integer = .agxAddRow
                        SetGrid(lngRow, menmRowType.Deduction, objPayChequeDetail)
                    Next
                End If
            End If

            ' Calculate subtotals
            SubTotalGrid()

            ' Colour grid
            ColourGrid()

            .agxRedrawOn()

        End With

    End Sub

    ''' <summary>
    ''' A header row gets a RowType but no detail object, so GetRowsOfType, CanEditGrid and
    ''' ColourGrid all skip it. Its caption is the mastrSection entry at the row type's value; for
    ''' example, Deduction (3) uses the fourth piece.
    ''' </summary>
    Private Sub AddSectionRow(intRowType As menmRowType)

        With cflxMain
            Dim lngRow As Integer = .agxAddRow()
            .Item(lngRow, menmCols.RowType) = intRowType
            .Item(lngRow, menmCols.Description) = mastrSection(intRowType)
            ' The Fixed style is applied across the whole row so it reads as a heading.
            With .GetCellRange(lngRow, menmCols.RowType, lngRow, .Cols.Count - 1)
                .Style = cflxMain.Styles.Fixed
            End With
        End With

    End Sub

    ''' <summary>
    ''' The amount is the rounded product of quantity and rate. For example, 37.5 × 22.3333 is
    ''' 837.49875 before utlCmn.Round.
    ''' </summary>
    Private Function EmployeePayTypeToPayChequeDetail(objPay As clsGXEmployeePayTypes) As clsGXPayChequeDetails

        Return New clsGXPayChequeDetails With {.DetailType = "P", .PayTypeID = objPay.PayTypeID, .Quantity = objPay.Quantity, .Rate = objPay.Rate, .Amount = utlCmn.Round(objPay.Quantity * objPay.Rate)}

    End Function

    Private Function EmployeeBenefitToPayChequeDetail(objBen As clsGXEmployeeBenefits) As clsGXPayChequeDetails

        ' Benefit and deduction details carry only an amount; quantity and rate stay unset.
        Return New clsGXPayChequeDetails With {.DetailType = "B", .BenefitID = objBen.BenefitID, .Amount = objBen.Amount, .NonCashBenefit = (mcdicBenefits.Item(objBen.BenefitID).ExpenseAccountID.Length = 0)}

    End Function

    Private Function EmployeeDeductionToPayChequeDetail(objDed As clsGXEmployeeDeductions) As clsGXPayChequeDetails

        Return New clsGXPayChequeDetails With {.DetailType = "D", .DeductionID = objDed.DeductionID, .Amount = objDed.Amount}

    End Function

    ''' <summary>
    ''' Writes one detail row. Quantity and Rate are filled only for pay types and are blanked for
    ''' other rows. YTDPlusAmount is the amount plus the prior YTD, so 50 on top of 1200 gives 1250.
    ''' </summary>
    Private Sub SetGrid(intRow As Integer, intRowType As menmRowType, obj As clsGXPayChequeDetails)

        With cflxMain
            .Item(intRow, menmCols.RowType) = intRowType
            .Item(intRow, menmCols.PayChequeDetailID) = obj.PayChequeDetailID

            Select Case intRowType
                Case menmRowType.PayType
                    .Item(intRow, menmCols.Description) = mcdicPayTypes.Item(obj.PayTypeID).Description
                    .Item(intRow, menmCols.RecordID) = obj.PayTypeID
                Case menmRowType.Deduction
                    .Item(intRow, menmCols.Description) = mcdicDeductions.Item(obj.DeductionID).Description
                    .Item(intRow, menmCols.RecordID) = obj.DeductionID
                Case Else
                    .Item(intRow, menmCols.Description) = mcdicBenefits.Item(obj.BenefitID).Description
                    .Item(intRow, menmCols.RecordID) = obj.BenefitID
            End Select

            If intRowType = menmRowType.PayType Then
                .Item(intRow, menmCols.Quantity) = obj.Quantity
                .Item(intRow, menmCols.Rate) = obj.Rate
            Else
                .Item(intRow, menmCols.Quantity) = String.Empty
                .Item(intRow, menmCols.Rate) = String.Empty
            End If

            .Item(intRow, menmCols.Amount) = obj.Amount

            ' YTD and maximum values come from the manager for this cheque and detail.
            Dim decYtd As Decimal = mgrGXPayCheques.GetYTDAmount(mobjPayCheque, obj)
            .Item(intRow, menmCols.YTD) = decYtd
            .Item(intRow, menmCols.YTDPlusAmount) = obj.Amount + decYtd
            Dim decMax As Decimal = mgrGXPayCheques.GetMAXAmount(mobjPayCheque, obj, mobjEmployee)
            ' A zero maximum leaves the cell empty. CDec turns an empty cell into 0, which
            ' ColourMaxErrors treats as no limit.
            If decMax <> 0 Then
                .Item(intRow, menmCols.Max) = decMax
            End If
            ' Storing the object is what marks the row as a detail row. MapToObjects later writes
            ' grid values back into this same object.
            .Item(intRow, menmCols.objPayChequeDetail) = obj
        End With

    End Sub

    ''' <summary>
    ''' Removes the previous totals, then adds one grand-total row below the data for Amount and
    ''' YTDPlusAmount. The total row carries no detail object, so GetRowsOfType skips it. Error
    ''' colours are refreshed because amounts may have changed.
    ''' </summary>
    Private Sub SubTotalGrid()

        With cflxMain

            .agxRedrawOff()

            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Clear)
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, 0, menmCols.Amount)
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, 0, menmCols.YTDPlusAmount)

            .agxRedrawOn()

            ColourMaxErrors()

        End With

    End Sub

    ''' <summary>
    ''' Does nothing when the grid has no deduction rows.
    ''' </summary>
    Private Sub RecalcDeductions()

        ' Calculate deductions.
        Dim lstDeductions = GetDeductionDetails()

        If lstDeductions.Any Then
            ' The taxable base passed to the manager is pay types not excluded by hs_t or hs_rl,
            ' plus vacation paid, plus taxable cash and non-cash benefits. For example, pay of
            ' 1000 with 100 excluded, 40 vacation paid and 30 taxable benefits gives 970.
            mgrGXPayCheques.RecalcDeductions(mobjPayCheque, lstDeductions, mobjEmployee, mdecYtdPayAmount, GetTotalAmountFromRowsOfType(menmRowType.PayType, False, True) + mdecVacPaid + GetTotalAmountFromRowsOfType(menmRowType.BenefitNC, True, False) + GetTotalAmountFromRowsOfType(menmRowType.Benefit, True, False), "R")

            ' The manager's results are read from the detail objects and copied into the Amount
            ' and YTDPlusAmount cells.
            For Each row In GetRowsOfType(menmRowType.Deduction)
                With CType(row.Item(menmCols.objPayChequeDetail), clsGXPayChequeDetails)
                    row.Item(menmCols.Amount) = .Amount
                    row.Item(menmCols.YTDPlusAmount) = CDec(row.Item(menmCols.YTD)) + .Amount
                End With
            Next
            ' This clears only the tuple list. The grid rows still hold the detail objects.
            lstDeductions.Clear()

            SubTotalGrid()
            MapToFormLabels()
        End If

    End Sub

    ''' <summary>
    ''' Flags a deduction row when its amount is non-zero, its maximum is non-zero, and YTD plus the
    ''' amount is above the maximum. For example, a maximum of 500, YTD of 450 and an amount of 80
    ''' give 530, so both cells are marked. Returns True if any row is flagged.
    ''' </summary>
    Private Function ColourMaxErrors() As Boolean

        Dim blnError As Boolean = False

        For Each row In GetRowsOfType(menmRowType.Deduction).Self
            ' And evaluates every condition, so an empty Max cell still goes through CDec and
            ' counts as 0.
            If CDec(row.Item(menmCols.Amount)) <> 0 And CDec(row.Item(menmCols.Max)) <> 0 And CDec(row.Item(menmCols.YTDPlusAmount)) > CDec(row.Item(menmCols.Max)) Then
                cflxMain.agxSetInError(row.Index, menmCols.YTDPlusAmount, True)
                cflxMain.agxSetInError(row.Index, menmCols.Max, True)
                blnError = True
            Else
                cflxMain.agxSetInError(row.Index, menmCols.YTDPlusAmount, False)
                cflxMain.agxSetInError(row.Index, menmCols.Max, False)
            End If
        Next

        Return blnError

    End Function

    ''' <summary>
    ''' The repayment cannot exceed the accrued advances. An oversized value is clamped to the
    ''' balance and focused, and False stops the save or recap so the user sees the corrected figure
    ''' first.
    ''' </summary>
    Private Function ValidateCheque() As Boolean

        If ctxtAdvRep.agxEnabled AndAlso ctxtAdvRep.agxValue > mobjEmployee.AccruedAdvances Then
            Beep()
            ctxtAdvRep.agxValue = mobjEmployee.AccruedAdvances
            ctxtAdvRep.Focus()
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Copies grid and control values into the detail objects and rebuilds mlstPayChequeDetails in
    ''' this order: pay types, benefits, non-cash benefits, deductions, repayment, then vacation.
    ''' GrossAmount is rebuilt from pay types, cash benefits and vacation paid; deductions and the
    ''' repayment do not count. Returns False only when ValidateCheque fails.
    ''' </summary>
    Private Function MapToObjects() As Boolean

        If Not ValidateCheque() Then Return False

        ' Get pay types.
        mlstPayChequeDetails.Clear()
        mobjPayCheque.GrossAmount = 0
        For Each row In GetRowsOfType(menmRowType.PayType)
            With CType(row.Item(menmCols.objPayChequeDetail), clsGXPayChequeDetails)
                ' Pay-type amounts are recomputed from the Quantity and Rate cells instead of
                ' being read from the Amount cell.
                .Quantity = row.Item(menmCols.Quantity)
                .Rate = row.Item(menmCols.Rate)
                .Amount = utlCmn.Round(.Quantity * .Rate)
                mlstPayChequeDetails.Add(.Self)
                mobjPayCheque.GrossAmount += .Amount
            End With
        Next

        ' Get Benefits
        For Each row In GetRowsOfType(menmRowType.Benefit)
            With CType(row.Item(menmCols.objPayChequeDetail), clsGXPayChequeDetails)
                .Amount = row.Item(menmCols.Amount)
                mlstPayChequeDetails.Add(.Self)
                ' Only benefits not flagged NonCashBenefit are added to gross.
                If Not .NonCashBenefit Then
                    mobjPayCheque.GrossAmount += .Amount
                End If
            End With
        Next

        ' Get Non - cash Benefits
        For Each row In GetRowsOfType(menmRowType.BenefitNC)
            With CType(row.Item(menmCols.objPayChequeDetail), clsGXPayChequeDetails)
                .Amount = row.Item(menmCols.Amount)
                mlstPayChequeDetails.Add(.Self)
                If Not .NonCashBenefit Then
                    mobjPayCheque.GrossAmount += .Amount
                End If
            End With
        Next

        ' Get deductions.
        For Each row In GetRowsOfType(menmRowType.Deduction)
            With CType(row.Item(menmCols.objPayChequeDetail), clsGXPayChequeDetails)
                .Amount = row.Item(menmCols.Amount)
                mlstPayChequeDetails.Add(.Self)
            End With
        Next

        ' Get advance repayment.
        If Not mobjAdvanceRepayment Is Nothing Then
            mobjAdvanceRepayment.Amount = ctxtAdvRep.agxValue
            mlstPayChequeDetails.Add(mobjAdvanceRepayment)
        End If

        ' Get vacation pay.
        If Not mobjVacationRetained Is Nothing Then
            mobjVacationRetained.Amount = ctxtVacRetAmt.agxValue
            mlstPayChequeDetails.Add(mobjVacationRetained)
        ElseIf Not mobjVacationPaid Is Nothing Then
            mobjVacationPaid.Amount = mdecVacPaid
            mlstPayChequeDetails.Add(mobjVacationPaid)
        End If
        mobjPayCheque.GrossAmount += mdecVacPaid

        ' Header fields.
        mobjPayCheque.ChequeNumber = ctxtChequeNumber.agxText
        mobjPayCheque.Memo = txtMemo.agxText
        mobjPayCheque.NetAmount = CalcNetAmount()

        Return True

    End Function

    Private Sub SetErrorFocus()

    End Sub

    ''' <summary>
    ''' Maps the form into objects and passes them, with the bank account, to ProcessPayCheque. On
    ''' failure the error is shown. On success the resulting header and details are shown in the
    ''' recap form. The dirty flag is not changed.
    ''' </summary>
    Private Sub Recap()

        If MapToObjects() Then
            glbError.ClearError()

            Dim objTransactionsProcess As New mgrGXTransactionsProcess
            If Not objTransactionsProcess.ProcessPayCheque(mstrBankAccountId, mobjPayCheque, mlstPayChequeDetails) Then
                glbError.ShowError()
                Return
            End If

            Using objTransactionRecapForm As New frmTransactionRecap
                objTransactionRecapForm.ShowDialog(objTransactionsProcess.GetHeader, objTransactionsProcess.GetDetails)
            End Using
            objTransactionsProcess = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation when any deduction exceeds its maximum; answering No cancels the save.
    ''' Add mode inserts and edit mode updates. Clearing the dirty flag on success stops FormClosing
    ''' from prompting again.
    ''' </summary>
    Private Function SaveData() As Boolean

        If Not MapToObjects() Then Return False
        If ColourMaxErrors() Then
            If utlMsg.ShowConfirmation(-686902469, "", "", "") = Windows.Forms.DialogResult.No Then Return False
        End If

        If mblnAddMode Then
            If Not mgrGXPayCheques.InsertPayChequeAndDetails(mobjPayCheque, mlstPayChequeDetails) Then
                glbError.ShowError()
                SetErrorFocus()
                Return False
            End If
        Else
            If Not mgrGXPayCheques.UpdatePayChequeAndDetails(mobjPayCheque, mlstPayChequeDetails) Then
                glbError.ShowError()
                SetErrorFocus()
                Return False
            End If
        End If

        mblnDirty = False
        Return True

    End Function

#Region " Control Events "

    Private Sub btnRecap_Click(sender As Object, e As EventArgs) Handles btnRecap.Click
        Recap()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Because SaveData has cleared the dirty flag, Close does not prompt a second time.
        If SaveData() Then
            DialogResult = DialogResult.OK
            Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' When the form is dirty, FormClosing still asks whether to save.
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Only the header controls use this handler; grid edits set the flag in
    ''' cflxMain_agxCellChanged.
    ''' </summary>
    Private Sub Dirty() Handles ctxtVacRetAmt.agxMadeDirty, ctxtChequeNumber.agxMadeDirty, ctxtAdvRep.agxMadeDirty, txtMemo.agxMadeDirty
        mblnDirty = True
    End Sub

    ''' <summary>
    ''' Cancel keeps the form open. Yes saves, keeps the form open if saving fails, and closes with
    ''' OK on success. No closes without saving.
    ''' </summary>
    Private Sub frmChequeEditPayroll_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Not mblnDirty Then Exit Sub
        Me.BringToFront()
        Select Case utlMsg.ShowSaveConfirmation()
            Case DialogResult.Cancel
                e.Cancel = True
            Case DialogResult.Yes
                If Not SaveData() Then
                    e.Cancel = True
                    Exit Sub
                End If
                DialogResult = DialogResult.OK
            Case DialogResult.No
                ' Do nothing
        End Select
    End Sub

    ''' <summary>
    ''' The repayment feeds the net amount, so the labels are refreshed as the user types.
    ''' </summary>
    Private Sub ctxtAdvRep_agxTextChanged(sender As Object, e As EventArgs) Handles ctxtAdvRep.agxTextChanged
        MapToFormLabels()
    End Sub

    ''' <summary>
    ''' Reacts to a user edit once loading is done. The handler is detached while this method writes
    ''' cells of its own and is reattached at the end.
    ''' </summary>
    Private Sub cflxMain_agxCellChanged(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxMain.agxCellChanged
        If Not mblnLoaded Then Exit Sub

        Dim intRowType As menmRowType = DirectCast(cflxMain.Item(e.Row, menmCols.RowType), menmRowType)
        Dim objPayChequeDetail As clsGXPayChequeDetails = CType(cflxMain.Item(e.Row, menmCols.objPayChequeDetail), clsGXPayChequeDetails)

        RemoveHandler cflxMain.agxCellChanged, AddressOf cflxMain_agxCellChanged
        ' For a pay-type row the amount is re-derived, and vacation pay follows the new
        ' vacationable total. N updates the paid amount, Y updates the retained control, and any
        ' other value changes neither.
        If intRowType = menmRowType.PayType Then
            ' Pay types
            cflxMain.Item(e.Row, menmCols.Amount) = utlCmn.Round(CDec(cflxMain.Item(e.Row, menmCols.Quantity)) * CDec(cflxMain.Item(e.Row, menmCols.Rate)))

            ' Vacation pay depends on the vacationable amount.
            If mobjEmployee.RetainVacationPay = "N" Then
                mdecVacPaid = GetVacationPay()
            ElseIf mobjEmployee.RetainVacationPay = "Y" Then
                ctxtVacRetAmt.agxValue = GetVacationPay()
            End If
        End If

        ' For example, a YTD of 1200 and a new amount of 50 give 1250.
        cflxMain.Item(e.Row, menmCols.YTDPlusAmount) = CDec(cflxMain.Item(e.Row, menmCols.YTD)) + CDec(cflxMain.Item(e.Row, menmCols.Amount))

        ' Editing a pay type or benefit changes the taxable base, so deductions are recalculated.
        ' A deduction edit keeps the value the user typed.
        If intRowType <> menmRowType.Deduction Then
            ' Kludge
            RecalcDeductions()
        End If

        SubTotalGrid()

        MapToFormLabels()

        mblnDirty = True
        AddHandler cflxMain.agxCellChanged, AddressOf cflxMain_agxCellChanged
    End Sub

    ''' <summary>
    ''' Gives editable cells an input style and other cells a read-only style, matching CanEditGrid
    ''' row by row. Header and total rows are skipped.
    ''' </summary>
    Private Sub ColourGrid()

        For lngRow As Integer = cflxMain.agxFirstRow To cflxMain.agxLastRow
            If cflxMain.Item(lngRow, menmCols.objPayChequeDetail) Is Nothing Then Continue For

            If CanEditGrid(lngRow, menmCols.Quantity) Then
                cflxMain.agxSetCellStyle(lngRow, menmCols.Quantity, agxFlexGrid.meStyle.iQuantity)
            Else
                cflxMain.agxSetCellStyle(lngRow, menmCols.Quantity, agxFlexGrid.meStyle.iQuantityReadOnly)
            End If

            If CanEditGrid(lngRow, menmCols.Rate) Then
                cflxMain.agxSetCellStyle(lngRow, menmCols.Rate, agxFlexGrid.meStyle.iPayrollRate)
            Else
                cflxMain.agxSetCellStyle(lngRow, menmCols.Rate, agxFlexGrid.meStyle.iCurrencyReadOnly)
            End If

            If CanEditGrid(lngRow, menmCols.Amount) Then
                cflxMain.agxSetCellStyle(lngRow, menmCols.Amount, agxFlexGrid.meStyle.iCurrency)
            Else
                cflxMain.agxSetCellStyle(lngRow, menmCols.Amount, agxFlexGrid.meStyle.iCurrencyReadOnly)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Pay-type rows allow editing of Quantity and Rate only, while benefit and deduction rows
    ''' allow editing of Amount only. Rows without a detail object allow no editing.
    ''' </summary>
    Private Function CanEditGrid(intRow As Integer, intCol As Integer) As Boolean

        If cflxMain.Item(intRow, menmCols.objPayChequeDetail) Is Nothing Then Return False
        Select Case DirectCast(cflxMain.Item(intRow, menmCols.RowType), menmRowType)
            Case menmRowType.PayType
                Return (intCol = menmCols.Quantity Or intCol = menmCols.Rate)
            Case Else
                Return (intCol = menmCols.Amount)
        End Select

    End Function

    ''' <summary>
    ''' Finds the editable cell that navigation should land on. The returned Point holds the row in
    ''' X and the column in Y, and Nothing means no editable cell is left in that direction.
    ''' </summary>
    Private Function GetNextEditableCell(objOldRange As C1.Win.C1FlexGrid.CellRange, objNewRange As C1.Win.C1FlexGrid.CellRange, blnViaMouse As Boolean) As Point?

        With cflxMain

            ' Check new cell first.
            If CanEditGrid(objNewRange.r1, objNewRange.c1) Then Return New Point(objNewRange.r1, objNewRange.c1)

            ' If mouse click then move to the most likely desired column (ignoring any pre-existing context).
            If blnViaMouse Then
                If CanEditGrid(objNewRange.r1, menmCols.Quantity) Then
                    Return New Point(objNewRange.r1, menmCols.Quantity)
                ElseIf CanEditGrid(objNewRange.r1, menmCols.Amount) Then
                    Return New Point(objNewRange.r1, menmCols.Amount)
                End If
            End If

            ' Decide direction of tab.
            Dim blnGoingForwards As Boolean = (objNewRange.r1 >= objOldRange.r1) AndAlso (objNewRange.c1 >= objOldRange.c1)
            If (objNewRange.r1 = .agxFirstRow) AndAlso (objNewRange.c1 <= menmCols.Quantity) Then blnGoingForwards = True
            If (objNewRange.r1 = .agxLastRow) AndAlso (objNewRange.c1 >= menmCols.Amount) Then blnGoingForwards = False

            'Try next rows
            Dim lngStartRow As Integer = objNewRange.r1
            ' Example: on a pay-type row, tabbing from Rate to Amount finds nothing editable to
            ' the right, so the search moves on. If the next row is a deduction, it lands on that
            ' row's Amount cell.
            If blnGoingForwards Then
                ' Forwards.
                If objNewRange.r1 = objOldRange.r1 Then
                    ' Finish old row first.
                    For lngCol As Integer = objNewRange.c1 To .Cols.Count - 1
                        If CanEditGrid(objNewRange.r1, lngCol) Then Return New Point(objNewRange.r1, lngCol)
                    Next
                    ' Start with next row.
                    lngStartRow += 1
                End If
                ' Move into new row.
                For lngRow As Integer = lngStartRow To .agxLastRow
                    For lngCol As Integer = 0 To .Cols.Count - 1
                        If CanEditGrid(lngRow, lngCol) Then Return New Point(lngRow, lngCol)
                    Next
                Next
            Else
                ' Backwards.
                If objNewRange.r1 = objOldRange.r1 Then
                    ' Finish old row first.
                    For lngCol As Integer = objNewRange.c1 To 0 Step -1
                        If CanEditGrid(objNewRange.r1, lngCol) Then Return New Point(objNewRange.r1, lngCol)
                    Next
                    ' Go to previous row
                    lngStartRow -= 1
                End If
                ' Move into prev row.
                For lngRow As Integer = lngStartRow To .agxFirstRow Step -1
                    For lngCol As Integer = .Cols.Count - 1 To 0 Step -1
                        If CanEditGrid(lngRow, lngCol) Then Return New Point(lngRow, lngCol)
                    Next
                Next
            End If

        End With

        Return Nothing

    End Function

    ''' <summary>
    ''' Places the cursor on first entry only, because the handler removes itself at the end. Later
    ''' moves go through BeforeRowColChange. A click on a pay-type row at or left of Quantity
    ''' selects Quantity, a click further right selects Rate, and other rows select Amount. Keyboard
    ''' entry or a click outside the cells goes to Quantity on the first row.
    ''' </summary>
    Private Sub cflxMain_Enter(sender As Object, e As EventArgs) Handles cflxMain.Enter
        With cflxMain
            If .agxRowCount = 0 Then Exit Sub

            If Not Control.MouseButtons = 0 Then
                ' Moving to control using mouse, go to appropriate cell 
                Dim hitInfo As C1.Win.C1FlexGrid.HitTestInfo = .HitTest
                If hitInfo.Type = C1.Win.C1FlexGrid.HitTestTypeEnum.Cell Then
                    ' Clicked inside grid 
                    If DirectCast(.Item(hitInfo.Row, menmCols.RowType), menmRowType) = menmRowType.PayType Then
                        If hitInfo.Column <= menmCols.Quantity Then
                            ' Entering via quantity column so edit hours. 
                            .Select(hitInfo.Row, menmCols.Quantity)
                        Else
                            ' Entry via amount column so edit rate
                            .Select(hitInfo.Row, menmCols.Rate)
                        End If
                    Else
                        ' Not a pay type row so edit amounts
                        .Select(hitInfo.Row, menmCols.Amount)
                    End If
                Else
                    ' Clicked outside of grid
                    .Select(.agxFirstRow, menmCols.Quantity)
                End If
            Else
                ' Moving from control via keyboard, go to first col
                .Select(.agxFirstRow, menmCols.Quantity)
            End If

            RemoveHandler cflxMain.Enter, AddressOf cflxMain_Enter
        End With
    End Sub

    ''' <summary>
    ''' Always cancels the grid's own move and selects the computed cell instead. The handler is
    ''' detached during that selection so it is not raised again. When no editable cell is left,
    ''' focus moves to the next or previous control, using the same direction test.
    ''' </summary>
    Private Sub cflxMain_BeforeRowColChange(sender As Object, e As C1.Win.C1FlexGrid.RangeEventArgs) Handles cflxMain.BeforeRowColChange
        If Not mblnLoaded Then Exit Sub


        Dim ptNextCell As Point? = GetNextEditableCell(e.OldRange, e.NewRange, Not Control.MouseButtons = 0)
        e.Cancel = True
        If ptNextCell Is Nothing Then
            ' No more editable cells.
            Me.TopLevelControl.SelectNextControl(cflxMain, ((e.NewRange.r1 >= e.OldRange.r1) AndAlso (e.NewRange.c1 >= e.OldRange.c1)), True, True, True)

        Else
            ' Move to next cell. Don't re-invoke this event, so unhook it temporarily.
            RemoveHandler cflxMain.BeforeRowColChange, AddressOf cflxMain_BeforeRowColChange
            cflxMain.agxSelect(ptNextCell.Value.X, ptNextCell.Value.Y, False)
            AddHandler cflxMain.BeforeRowColChange, AddressOf cflxMain_BeforeRowColChange
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Lazily yields detail rows of one type, reading the grid only as the caller enumerates. The
    ''' last row is fixed when enumeration starts, and callers only change cell values while
    ''' iterating.
    ''' </summary>
    Private Iterator Function GetRowsOfType(intRowType As menmRowType) As IEnumerable(Of C1.Win.C1FlexGrid.Row)
        With cflxMain
            Dim lngLastRow As Integer = .agxLastRow
            For lngRow As Integer = .agxFirstRow To lngLastRow
                ' DirectCast turns an empty RowType cell into 0 (PayType), so the check for a
                ' detail object below is needed to skip such rows.
                If DirectCast(.Item(lngRow, menmCols.RowType), menmRowType) <> intRowType Then Continue For
                If .Item(lngRow, menmCols.objPayChequeDetail) Is Nothing Then Continue For
                Yield .Rows.Item(lngRow)
            Next
        End With
    End Function

End Class
