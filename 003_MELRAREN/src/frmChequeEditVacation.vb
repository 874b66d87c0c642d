' Runs a modal editor for one employee's vacation-pay cheque: the vacation amount paid, a grid of
' deductions with year-to-date totals and maximums, and the resulting net amount. Callers start it
' through one of two ShowDialog overloads (new cheque or existing cheque) or through
' CreateDefaultCheque, which builds and saves a cheque without showing the form; every path runs
' InitializeForm to fill the controls and grid. Changing the vacation amount recalculates the
' deductions through mgrGXPayCheques, and editing a deduction amount re-subtotals the grid and
' recomputes the net. Saving copies the controls into the cheque and a detail list, then inserts
' or updates depending on add mode, while the grid-activation handlers keep the cursor on the
' Amount column.
Imports C1.Win.C1FlexGrid
Imports System.Collections.Generic
Imports System.Windows.Forms.Control
Imports System.Drawing
Imports AEBO.clsGXPayCheques
Imports AEBO.clsGXPayChequeDetails
Imports AEBO.clsGXEmployees
Imports AEBO.clsGXPayChequeDetails.clsGXDeductions
Imports System.ComponentModel
Imports System.Windows.Forms
Imports MELRAREN.Extensions

Friend Class frmChequeEditVacation

  ''' <summary>
  ''' Grid column indexes; SetGrid and the other members address cells by these values, so the order
  ''' must match the order of agxAddCol calls in FormatGrid.
  ''' </summary>
  Private Enum menmCols
    DeductionName
    Amount
    YTDPlusAmount
    Max
    YTD
    Percent
    obj
  End Enum

  ''' <summary>
  ''' True when the cheque was built by CreateCheque; it picks the add title, seeds the grid from
  ''' the employee's standing deductions, triggers the initial recalculation and chooses insert over
  ''' update on save.
  ''' </summary>
  Private mblnAddMode As Boolean = False
  ''' <summary>
  ''' Set by control and grid edits and cleared at the end of InitializeForm and after a successful
  ''' save; it decides whether MapToObjects validates and whether closing asks to save.
  ''' </summary>
  Private mblnDirty As Boolean
  ''' <summary>
  ''' Stays False until the grid is filled, so value-change events raised while the form is being
  ''' populated don't recalculate or re-subtotal.
  ''' </summary>
  Private mblnLoaded As Boolean = False
  Private blnMsgDisplay As Boolean = True

  Private mobjPayCheque As clsGXPayCheques
  Private mobjVacationPay As clsGXPayChequeDetails
  ''' <summary>
  ''' Rebuilt by every MapToObjects call: the vacation detail first, then one detail per deduction
  ''' row, and passed as a whole to the save and recap calls.
  ''' </summary>
  Private mlstPayChequeDetails As New List(Of clsGXPayChequeDetails)
  Private mobjEmployee As clsGXEmployees
  ''' <summary>
  ''' Year-to-date pay for the employee, passed to the deduction recalculation along with the
  ''' vacation amount.
  ''' </summary>
  Private mdecYtdPayAmount As Decimal
  Private mstrBankAccountID As String = String.Empty
  ''' <summary>
  ''' Deduction descriptions keyed by deduction ID; SetGrid looks up every row's DeductionID here,
  ''' so each ID shown must exist in it.
  ''' </summary>
  Private ReadOnly mcdicDeductions As Dictionary(Of String, clsGXDeductions)


  Public Sub New()

    mcdicDeductions = mgrGXDeductions.GetDictionaryAll()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub

  ''' <summary>
  ''' New-cheque entry point: builds the cheque in memory, then shows the form in add mode; Abort is
  ''' returned if the cheque can't be built.
  ''' </summary>
  Public Overloads Function ShowDialog(ByVal strBankAccountID As String, ByVal dteChequeDate As Date, ByVal dtePayPeriodEndDate As Date, ByVal objEmployee As clsGXEmployees) As DialogResult
    mstrBankAccountID = strBankAccountID
    ' Create new cheque and pre-load form with defaults.
    If Not CreateCheque(dteChequeDate, dtePayPeriodEndDate, objEmployee) Then
      Return Windows.Forms.DialogResult.Abort
    End If
    Return ShowDialog()
  End Function

  ''' <summary>
  ''' Edit entry point: works on a clone of the caller's cheque and loads only the first saved
  ''' vacation ("V") detail; if there is none, mobjVacationPay stays Nothing and MapToObjects
  ''' creates one on save.
  ''' </summary>
  Public Overloads Function ShowDialog(ByVal strBankAccountID As String, ByVal objPayCheque As clsGXPayCheques) As DialogResult
    mstrBankAccountID = strBankAccountID
    mobjPayCheque = objPayCheque.Clone
    Dim lstPayChequeDetails = mgrGXPayCheques.GetDetailsListByPayChequeIDAndDetailType(mobjPayCheque.PayChequeID, "V")
    If lstPayChequeDetails.Count > 0 Then
      mobjVacationPay = lstPayChequeDetails(0)
    End If
    lstPayChequeDetails = Nothing
    mobjEmployee = mobjPayCheque.GetEmployee
    mdecYtdPayAmount = mgrGXPayCheques.GetYTDPayAmount(mobjPayCheque)
    Return ShowDialog()
  End Function

  ''' <summary>
  ''' Builds, populates and saves a vacation cheque without showing the form. Because InitializeForm
  ''' clears the dirty flag, MapToObjects skips ValidateCheque on this path, though the over-maximum
  ''' confirmation in SaveData can still appear.
  ''' </summary>
  Public Function CreateDefaultCheque(ByVal dteChequeDate As Date, ByVal dtePayPeriodEndDate As Date, ByVal objEmployee As clsGXEmployees) As Boolean
    If Not CreateCheque(dteChequeDate, dtePayPeriodEndDate, objEmployee) Then Return False
    If Not InitializeForm() Then Return False
    Return SaveData()
  End Function

  ''' <summary>
  ''' Puts the form in add mode and builds an unsaved cheque using the next cheque number, plus a
  ''' vacation detail whose amount defaults to the employee's whole accrued vacation pay.
  ''' </summary>
  Private Function CreateCheque(ByVal dteChequeDate As Date, ByVal dtePayPeriodEndDate As Date, ByVal objEmployee As clsGXEmployees) As Boolean
    mblnAddMode = True
    mobjPayCheque = New clsGXPayCheques() With {
      .ChequeType = "V",
        .ChequeNumber = CStr(mgrGXPayCheques.GetNextChequeNumber),
        .ChequeDate = dteChequeDate,
        .PayPeriodEndDate = dtePayPeriodEndDate,
        .EmployeeID = objEmployee.EmployeeID
        }
    mobjVacationPay = New clsGXPayChequeDetails() With {
      .DetailType = "V",
      .Amount = objEmployee.AccruedVacationPay
    }
    mobjEmployee = objEmployee
    mdecYtdPayAmount = mgrGXPayCheques.GetYTDPayAmount(mobjPayCheque)
    Return True
  End Function

  Private Overloads Function ShowDialog() As DialogResult
    If Not InitializeForm() Then Return DialogResult.Abort
    Return MyBase.ShowDialog()
  End Function

  ''' <summary>
  ''' Order matters: the grid needs its columns before FillGrid, mblnLoaded must be True before
  ''' RecalcDeductions or its guard returns at once, and the dirty flag is cleared last because
  ''' setting control values raises TextChanged. Any exception is recorded in glbError and reported
  ''' as False.
  ''' </summary>
  Private Function InitializeForm() As Boolean
    Try
      AESetupBase(Me)
      SetGUIStrings()
      SetMasks()
      SetDefualts()
      FormatGrid()
      MapToForm()
      FillGrid()
      mblnLoaded = True
      ' Only new cheques are recalculated on open, so an existing cheque keeps its saved deduction
      ' amounts until the vacation amount is changed.
      If mblnAddMode Then RecalcDeductions()
      AESetupResize()
      mblnDirty = False
    Catch ex As Exception
      glbError.SetError(ex)
      Return False
    End Try
    Return True
  End Function

  Private Sub SetGUIStrings()
    If mblnAddMode Then
      Me.Text = utlMsg.GetString(-1468211344) ' Add vacation cheque
    Else
      Me.Text = utlMsg.GetString(-951962855) ' Edit vacation cheque
    End If
    Me.lblChequeNumberLabel.Text = utlMsg.GetString(264400069, , , )
    'Cheque Number:
    Me.lblChequeDateLabel.Text = utlMsg.GetString(-1495397964, , , )
    'Cheque Date:
    Me.lblAccruedVacationLabel.Text = utlMsg.GetString(1324530947, , , )
    'Accrued Vacation:
    Me.lblVacationPaidLabel.Text = utlMsg.GetString(-260846182, , , )
    'Amount of vacation pay:
    Me.lblNetAmountLabel.Text = utlMsg.GetString(-1311363138, , , )
    'Net Amount:
    btnRecap.Text = utlMsg.GetString(104610256, , , ) 'Recap
    btnSave.Text = utlMsg.GetString(-952164610, , , ) 'Save
    btnCancel.Text = utlMsg.GetString(-227292745, , , ) 'Cancel
    lblMemo.agxText = utlMsg.GetString(258675685, , , )
    lblQuantity.agxText = utlMsg.GetString(2059458164, , , ) '!!Hours away from work:!!
  End Sub

  ''' <summary>
  ''' Quantity is limited to 0 through 99999999.999 and the memo to 50 characters.
  ''' </summary>
  Private Sub SetMasks()
    utlForm.FormatC1Currency(ctxtAccruedVacation)
    utlForm.FormatC1Currency(ctxtVacationPaid)
    utlForm.FormatC1Currency(ctxtNetAmt)
    utlForm.FormatC1TextPlain(ctxtChequeNumber, 9)
    txtQuantity.agxNumberFmt(8, 3, 0D, 99999999.999D, "0")
    txtMemo.agxMaxLength = 50
  End Sub

  Private Sub SetDefualts()
    ctxtVacationPaid.agxValue = 0
    ctxtAccruedVacation.agxValue = 0
  End Sub

  ''' <summary>
  ''' Column headers come from one comma-separated localized string, indexed 0 to 4; the Percent and
  ''' obj columns get no header.
  ''' </summary>
  Private Sub FormatGrid()
    Dim lstColNames = Split(utlMsg.GetString(-160200338, , , ), ",")
    With flxDeductions
      .agxRedrawOff()
      .agxInitializeGrid()
      .agxAllowSorting = AllowSortingEnum.None
      .agxExtendLastCol = True
      .SubtotalPosition = SubtotalPositionEnum.BelowData

      'Add grid columns
      .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, lstColNames(0), 245, True)
      ' Amount is the only editable column and accepts -99999999.99 to 99999999.99.
      .agxAddCol(agxFlexGrid.meStyle.iCurrencyNegative, lstColNames(1), 90, True, -99999999.99D, 99999999.99D)
      .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, lstColNames(2), 90, True)
      .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, lstColNames(3), 90, True)
      .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, lstColNames(4), 10, False)
      .agxAddCol(agxFlexGrid.meStyle.iPercentReadOnly, String.Empty, 10, False)
      .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False)

      .agxRedrawOn()

    End With
  End Sub

  ''' <summary>
  ''' An accrued balance of zero or less is shown as 0, so ValidateCheque then rejects any positive
  ''' vacation amount.
  ''' </summary>
  Private Sub MapToForm()
    lblEmployeeName.Text = mobjEmployee.GetFullName
    lblChequeDate.Text = mobjPayCheque.ChequeDate.ToShortDateString
    ctxtChequeNumber.agxText = mobjPayCheque.ChequeNumber
    txtMemo.agxText = mobjPayCheque.Memo
    ctxtNetAmt.agxValue = mobjPayCheque.NetAmount
    If mobjVacationPay IsNot Nothing Then txtQuantity.agxValue = mobjVacationPay.Quantity
    If mobjVacationPay IsNot Nothing Then
      ctxtVacationPaid.agxValue = mobjVacationPay.Amount
    Else
      ctxtVacationPaid.agxValue = 0
    End If
    If mobjEmployee.AccruedVacationPay > 0 Then
      ctxtAccruedVacation.agxValue = mobjEmployee.AccruedVacationPay
    Else
      ctxtAccruedVacation.agxValue = 0
    End If
  End Sub

  ''' <summary>
  ''' New cheques list the employee's standing deductions turned into unsaved "D" details; existing
  ''' cheques list their saved "D" details. Rows are sorted by description and the first row's
  ''' Amount cell is selected before subtotaling.
  ''' </summary>
  Private Sub FillGrid()
    With flxDeductions
      .agxRedrawOff()
      .agxClearRows()
      If mblnAddMode Then
        For Each objDed In mgrGXEmployees.GetDeductionsList(mobjPayCheque.EmployeeID)
          SetGrid(.agxAddRow, EmployeeDeductionToPayChequeDetail(objDed))
        Next
      Else
        For Each objPayChequeDetail In mgrGXPayCheques.GetDetailsListByPayChequeIDAndDetailType(mobjPayCheque.PayChequeID, "D")
          SetGrid(.agxAddRow, objPayChequeDetail)
        Next
      End If
      .agxSort(SortFlags.Ascending, CType(menmCols.DeductionName, Integer))
      If .agxRowCount > 0 Then .agxSelect(.agxFirstRow, CType(menmCols.Amount, Integer), False)
      .agxRedrawOn()
    End With
    SubTotalGrid()
  End Sub

  Private Function EmployeeDeductionToPayChequeDetail(ByVal objDed As clsGXEmployeeDeductions) As clsGXPayChequeDetails
    Return New clsGXPayChequeDetails() With {.DetailType = "D", .DeductionID = objDed.DeductionID, .Amount = objDed.Amount}
  End Function

  ''' <summary>
  ''' Stores the detail object in the hidden obj column so later steps can write amounts back to it.
  ''' YTDPlusAmount is the row amount plus prior year-to-date: amount 50 with YTD 400 gives 450.
  ''' </summary>
  Private Sub SetGrid(ByVal intRow As Integer, ByVal obj As clsGXPayChequeDetails)
    With flxDeductions
      .Item(intRow, CType(menmCols.DeductionName, Integer)) = mcdicDeductions(obj.DeductionID).Description
      .Item(intRow, CType(menmCols.Amount, Integer)) = obj.Amount
      Dim decYTD = mgrGXPayCheques.GetYTDAmount(mobjPayCheque, obj)
      .Item(intRow, CType(menmCols.YTD, Integer)) = decYTD
      .Item(intRow, CType(menmCols.YTDPlusAmount, Integer)) = obj.Amount + decYTD
      Dim decMaxAmount = mgrGXPayCheques.GetMAXAmount(mobjPayCheque, obj, mobjEmployee)
      ' A zero maximum leaves the Max cell empty, which converts to 0 in ColourMaxErrors and so
      ' skips the limit check for that row.
      If decMaxAmount <> 0 Then .Item(intRow, CType(menmCols.Max, Integer)) = decMaxAmount
      .Item(intRow, CType(menmCols.obj, Integer)) = obj
    End With

  End Sub

  ''' <summary>
  ''' The cell-changed handler is detached while subtotals are rebuilt because that handler calls
  ''' back into this method; adding it back afterwards keeps exactly one subscription.
  ''' </summary>
  Private Sub SubTotalGrid()
    With flxDeductions
      'Turn subtotalling off.
      RemoveHandler flxDeductions.agxCellChanged, AddressOf flxDeductions_agxCellChanged
      .agxRedrawOff()
      .Subtotal(AggregateEnum.Clear)
      ' Grand totals for Amount and YTDPlusAmount go into a row placed below the data, which is
      ' why the last row is read as the deduction total.
      .Subtotal(AggregateEnum.Sum, 0, -1, CType(menmCols.Amount, Integer))
      .Subtotal(AggregateEnum.Sum, 0, -1, CType(menmCols.YTDPlusAmount, Integer))
      .agxRedrawOn()
      AddHandler flxDeductions.agxCellChanged, AddressOf flxDeductions_agxCellChanged
      ' Net is vacation paid minus total deductions, e.g. 1000 paid with deductions totalling 150
      ' gives 850; with no rows the net equals the amount paid.
      ctxtNetAmt.agxValue = ctxtVacationPaid.agxValue
      If .agxRowCount > 0 Then
        ctxtNetAmt.agxValue -= CDec(.Item(.agxLastRow, CType(menmCols.Amount, Integer)))
      End If
    End With
    ColourMaxErrors()
  End Sub

  ''' <summary>
  ''' Collects each data row's detail and its prior year-to-date (skipping subtotal node rows),
  ''' passes them with the vacation amount to mgrGXPayCheques.RecalcDeductions, then refreshes
  ''' Amount and YTDPlusAmount from each row's detail object and re-subtotals.
  ''' </summary>
  Private Sub RecalcDeductions()
    If mblnLoaded = False Then Return
    Dim lstDeductions As New List(Of (objPayChequeDetail As clsGXPayChequeDetails, decPrevChequeYTDAmount As Decimal))
    With flxDeductions
      For intRow = .agxFirstRow To .agxLastRow
        If .Rows(intRow).IsNode = False Then
          lstDeductions.Add((CType(.Item(intRow, CType(menmCols.obj, Integer)), clsGXPayChequeDetails), CDec(.Item(intRow, CType(menmCols.YTD, Integer)))))
        End If
      Next
      If lstDeductions.Any Then
        mgrGXPayCheques.RecalcDeductions(mobjPayCheque, lstDeductions, mobjEmployee, mdecYtdPayAmount, Me.ctxtVacationPaid.agxValue, "V")
        For intRow = .agxFirstRow To .agxLastRow
          If .Rows(intRow).IsNode = False Then
            Dim objChequeDetail As clsGXPayChequeDetails = CType(.Item(intRow, CType(menmCols.obj, Integer)), clsGXPayChequeDetails)
            .Item(intRow, CType(menmCols.Amount, Integer)) = objChequeDetail.Amount
            .Item(intRow, CType(menmCols.YTDPlusAmount, Integer)) = CDec(.Item(intRow, CType(menmCols.YTD, Integer))) + objChequeDetail.Amount
          End If
        Next
        lstDeductions.Clear()
        SubTotalGrid()
      End If
    End With
  End Sub

  ''' <summary>
  ''' Flags a row when its amount is nonzero, it has a maximum, and amount plus YTD exceeds it: YTD
  ''' 400 plus 50 against a maximum of 420 is flagged. Returns True if any row was flagged.
  ''' </summary>
  Private Function ColourMaxErrors() As Boolean
    Dim blnRet As Boolean = False
    With flxDeductions
      For intRow = .agxFirstRow To .agxLastRow
        If Not .Rows(intRow).IsNode Then
          Dim objChequeDetail As clsGXPayChequeDetails = CType(.Item(intRow, CType(menmCols.obj, Integer)), clsGXPayChequeDetails)
          If CDec(.Item(intRow, CType(menmCols.Amount, Integer))) <> 0 And CDec(.Item(intRow, CType(menmCols.Max, Integer))) <> 0 And CDec(.Item(intRow, CType(menmCols.YTDPlusAmount, Integer))) > CDec(.Item(intRow, CType(menmCols.Max, Integer))) Then
            .agxSetInError(intRow, CType(menmCols.YTDPlusAmount, Integer), True)
            .agxSetInError(intRow, CType(menmCols.Max, Integer), True)
            blnRet = True
          Else
            .agxSetInError(intRow, CType(menmCols.YTDPlusAmount, Integer), False)
            .agxSetInError(intRow, CType(menmCols.Max, Integer), False)
          End If
        End If
      Next
    End With
    Return blnRet
  End Function

  ''' <summary>
  ''' Commits any pending grid edit first; an uncommitted cell or, for a dirty form, a failed
  ''' validation stops the mapping before anything is changed.
  ''' </summary>
  Private Function MapToObjects() As Boolean
    If Not flxDeductions.agxCommitChange Then Return False
    If mblnDirty Then
      If Not ValidateCheque() Then Return False
    End If
    mlstPayChequeDetails.Clear()
    mobjPayCheque.ChequeNumber = ctxtChequeNumber.agxText
    mobjPayCheque.Memo = txtMemo.agxText
    mobjPayCheque.GrossAmount = ctxtVacationPaid.agxValue
    mobjPayCheque.NetAmount = ctxtNetAmt.agxValue
    If mobjVacationPay Is Nothing Then
      mobjVacationPay = New clsGXPayChequeDetails() With {.DetailType = "V"}
    End If
    mobjVacationPay.Amount = ctxtVacationPaid.agxValue
    mobjVacationPay.Quantity = txtQuantity.agxValue
    ' The vacation detail is always first in the list, followed by the deductions in grid order.
    mlstPayChequeDetails.Add(mobjVacationPay)
    With flxDeductions
      For intRow = .agxFirstRow To .agxLastRow
        If Not .Rows(intRow).IsNode Then
          With CType(.Item(intRow, CType(menmCols.obj, Integer)), clsGXPayChequeDetails)
            ' Writes the grid amount back into the row's detail object, so an edited amount
            ' reaches the detail that is saved.
            .Amount = CDec(flxDeductions.Item(intRow, CType(menmCols.Amount, Integer)))
            mlstPayChequeDetails.Add(.Self)
          End With
        End If
      Next
    End With
    Return True
  End Function


  ''' <summary>
  ''' Checks run in order and stop at the first failure: the vacation amount must be positive and no
  ''' more than accrued (paying 1200 against 1000 accrued fails), and the net must not be negative.
  ''' No deductions, or a total of zero or less, only asks for confirmation.
  ''' </summary>
  Private Function ValidateCheque() As Boolean
    If ctxtVacationPaid.agxValue <= 0 Then
      utlMsg.ShowErrorMessage(-660659494, , )
      ctxtVacationPaid.Focus()
      Return False
    ElseIf ctxtVacationPaid.agxValue > ctxtAccruedVacation.agxValue Then
      utlMsg.ShowErrorMessage(775836896, , )
      ctxtVacationPaid.Focus()
      Return False
    ElseIf ctxtNetAmt.agxValue < 0 Then
      utlMsg.ShowErrorMessage(519695621, , )
      Me.flxDeductions.Focus()
      Return False
    Else
      With flxDeductions
        If .agxRowCount = 0 OrElse CDec(.Item(.agxLastRow, CType(menmCols.Amount, Integer))) <= 0 Then
          If utlMsg.ShowConfirmation(-1442873056, , , ) = Windows.Forms.DialogResult.No Then
            .Focus()
            Return False
          End If
        End If
      End With
    End If
    Return True
  End Function

  Private Sub SetErrorFocus()
  End Sub

  ''' <summary>
  ''' Maps the form and shows the transaction that mgrGXTransactionsProcess builds from the cheque
  ''' and its details; nothing here inserts or updates the cheque, and any processing error is shown
  ''' instead of the recap.
  ''' </summary>
  Private Sub Recap()
    If Not MapToObjects() Then Return
    glbError.ClearError()
    Dim objTrans = New mgrGXTransactionsProcess()
    If Not objTrans.ProcessPayCheque(mstrBankAccountID, mobjPayCheque, mlstPayChequeDetails) Then
      glbError.ShowError()
      Return
    End If
    Using frmRecap As New frmTransactionRecap()
      frmRecap.ShowDialog(objTrans.GetHeader, objTrans.GetDetails)
    End Using
    objTrans = Nothing
  End Sub

  ''' <summary>
  ''' Over-maximum rows need user confirmation to continue. Clearing the dirty flag on success keeps
  ''' Form_Closing from asking to save again when btnSave closes the form.
  ''' </summary>
  Private Function SaveData() As Boolean
    If Not MapToObjects() Then Return False
    If ColourMaxErrors() AndAlso utlMsg.ShowConfirmation(-686902469, , , ) = Windows.Forms.DialogResult.No Then Return False ' A deduction is over the max.  Do you wish to continue saving?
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

  Private Sub btnRecap_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRecap.Click
    Recap()
  End Sub

  Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
    If SaveData() Then
      Me.DialogResult = Windows.Forms.DialogResult.OK
      Me.Close()
    End If
  End Sub

  Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub Dirty(ByVal sender As Object, ByVal e As EventArgs) Handles ctxtVacationPaid.TextChanged, ctxtChequeNumber.TextChanged, ctxtAccruedVacation.TextChanged, txtMemo.TextChanged
    mblnDirty = True
  End Sub

  ''' <summary>
  ''' Cancel keeps the form open; Yes saves and keeps it open only if saving fails; No closes and
  ''' drops the edits.
  ''' </summary>
  Private Sub Form_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
    If mblnDirty Then
      Me.BringToFront()
      Select Case utlMsg.ShowSaveConfirmation()
        Case Windows.Forms.DialogResult.Cancel : e.Cancel = True
        Case Windows.Forms.DialogResult.Yes : If Not SaveData() Then e.Cancel = True Else Me.DialogResult = Windows.Forms.DialogResult.OK
      End Select
    End If
  End Sub

  ''' <summary>
  ''' Only Amount edits are handled: that row's YTDPlusAmount is recomputed, totals and net are
  ''' refreshed through SubTotalGrid, and the form becomes dirty.
  ''' </summary>
  Private Sub flxDeductions_agxCellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxDeductions.agxCellChanged
    If Not mblnLoaded Then Return
    If e.Col = CType(menmCols.Amount, Integer) Then
      With flxDeductions
        .Item(e.Row, CType(menmCols.YTDPlusAmount, Integer)) = CDec(.Item(e.Row, CType(menmCols.YTD, Integer))) + CDec(.Item(e.Row, CType(menmCols.Amount, Integer)))
        SubTotalGrid()
        mblnDirty = True
      End With
    End If
  End Sub


  ''' <summary>
  ''' Any change to the vacation amount recalculates all deductions, which in turn updates the net.
  ''' </summary>
  Private Sub ctxtVacationPaid_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ctxtVacationPaid.ValueChanged
    RecalcDeductions()
  End Sub

#Region "Grid cell activation"

  ''' <summary>
  ''' Rows with no detail object (the subtotal rows) are never editable; on data rows only the
  ''' Amount column is.
  ''' </summary>
  Private Function CanEditGrid(ByVal intRow As Integer, ByVal intCol As Integer) As Boolean
    If flxDeductions.Item(intRow, CType(menmCols.obj, Integer)) Is Nothing Then Return False
    Return intCol = CType(menmCols.Amount, Integer)
  End Function

  ''' <summary>
  ''' Get the Next editable cell that takes into account whether
  ''' the change happened via a MouseDown or not, and also tries to set it as
  ''' close to the old cell as possible.
  ''' </summary>
  ''' <param name="objOldRange">Previous cell that grid movement was initiated on.</param>
  ''' <param name="objNewRange">Proposed new cell to move to.</param>
  ''' <remarks>blnViaMouse is determined in the event handler and can technically be pure arbitrary.</remarks>
  Private Function GetNextEditableCell(ByVal objOldRange As CellRange, ByVal objNewRange As CellRange, ByVal blnViaMouse As Boolean) As Point?
    ' The returned Point carries the row in X and the column in Y. Tab from row 2's Amount
    ' proposes column 2, which isn't editable, so the scan moves right, then on to row 3, and
    ' stops at (3, 1).
    With flxDeductions
      'If the new cell is editable move onto it.
      If CanEditGrid(objNewRange.r1, objNewRange.c1) Then Return New Point(objNewRange.r1, objNewRange.c1)
      'If the new cell is not editable but the mouse was clicked on it,
      'move to the first column.  Sometimes, the user is trying to click
      'on a group heading to collapse, and we don't want to totally
      'activate the grid in that case.  The user can still press Enter
      'to access the grid anyways. 
      If blnViaMouse AndAlso CanEditGrid(objNewRange.r1, 1) Then Return New Point(objNewRange.r1, 1)
      Dim blnMoveRight As Boolean
      ' Movement counts as rightward or forward when neither the row nor the column decreases;
      ' Shift-Tab from (3, 1) to (3, 0) is leftward and lands back on (2, 1).
      If objNewRange.r1 >= objOldRange.r1 AndAlso objNewRange.c1 >= objOldRange.c1 Then
        blnMoveRight = True
      Else
        blnMoveRight = False
      End If
      ' A click on the first row's left edge is treated as forward and a click on the last row as
      ' backward, so the scan has somewhere to go.
      If blnViaMouse Then
        If objNewRange.r1 = .agxFirstRow AndAlso objNewRange.c1 <= 1 Then blnMoveRight = True
        If objNewRange.r1 = .agxLastRow AndAlso objNewRange.c1 >= 1 Then blnMoveRight = False
      End If
      Dim intStartRow As Integer = objNewRange.r1
      If blnMoveRight Then
        If objNewRange.r1 = objOldRange.r1 Then
          'Try to move horizontally to the right on the same row first.
          For intCol As Integer = objNewRange.c1 To .Cols.Count - 1
            If CanEditGrid(objNewRange.r1, intCol) Then Return New Point(objNewRange.r1, intCol)
          Next
          'Next row then
          intStartRow = objNewRange.r1 + 1
        End If
        'Now move down
        For intRow As Integer = intStartRow To .agxLastRow
          For intCol As Integer = 0 To .Cols.Count - 1
            If CanEditGrid(intRow, intCol) Then Return New Point(intRow, intCol)
          Next
        Next
      Else
        If objNewRange.r1 = objOldRange.r1 Then
          For intCol As Integer = objNewRange.c1 To 0 Step -1
            If CanEditGrid(objNewRange.r1, intCol) Then Return New Point(objNewRange.r1, intCol)
          Next
          intStartRow = objNewRange.r1 - 1
        End If
        For intRow As Integer = intStartRow To .agxFirstRow Step -1
          For intCol As Integer = .Cols.Count - 1 To 0 Step -1
            If CanEditGrid(intRow, intCol) Then Return New Point(intRow, intCol)
          Next
        Next
      End If
      ' No editable cell in the chosen direction; the caller then moves focus out of the grid.
      Return Nothing
    End With
  End Function

  ''' <summary>
  ''' Control the move within the grid.  
  ''' </summary>
  ''' <remarks>
  ''' This is more complicated than it looks.  We don't want the user to be able to move onto a cell that isn't usable on entry.
  ''' So, a long function that handles every condition: Moving right, left, up, down, tab, shift-tab, arrow down etc.
  ''' </remarks>
  Private Sub flxDeductions_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles flxDeductions.BeforeRowColChange
    If Not mblnLoaded Then Return
    ' A mouse button still being down is what marks the move as a click.
    Dim objCell = GetNextEditableCell(e.OldRange, e.NewRange, CInt(Control.MouseButtons) <> 0)
    ' The proposed move is always cancelled; the handler performs its own selection or moves focus
    ' instead.
    e.Cancel = True 'Cancel the move as the next cell needs to be calculated.
    If Not objCell Is Nothing Then
      'Since we found a row/col to move to, temporarily disable the event handler
      'on selecting a new cell so it doesn't get again.
      RemoveHandler flxDeductions.BeforeRowColChange, AddressOf flxDeductions_BeforeRowColChange
      Me.flxDeductions.agxSelect(objCell.Value.X, objCell.Value.Y, False)
      AddHandler flxDeductions.BeforeRowColChange, AddressOf flxDeductions_BeforeRowColChange
    Else
      Dim blnMoveRight = e.NewRange.r1 >= e.OldRange.r1 AndAlso e.NewRange.c1 >= e.OldRange.c1
      ' With nothing editable ahead, focus leaves the grid forward or backward, matching the
      ' direction of the attempted move.
      Me.TopLevelControl.SelectNextControl(Me.flxDeductions, blnMoveRight, True, True, True)
    End If
  End Sub

  ''' <summary>
  ''' If there are rows on Enter. try to select the first cell/row as the selected row
  ''' </summary>
  Private Sub flxDeductions_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles flxDeductions.Enter
    ' A clicked data cell keeps its row; other entries go to the first row, always landing on the
    ' Amount column.
    If flxDeductions.agxRowCount = 0 Then Return
    Dim objHitTest As New HitTestInfo
    If CInt(Control.MouseButtons) <> 0 Then
      objHitTest = Me.flxDeductions.HitTest()
    End If
    If objHitTest.Type = HitTestTypeEnum.Cell Then
      Me.flxDeductions.Select(objHitTest.Row, CType(menmCols.Amount, Integer))
    Else
      Me.flxDeductions.Select(flxDeductions.agxFirstRow, CType(menmCols.Amount, Integer))
    End If
    ' The handler removes itself, so this automatic selection happens only on the first entry into
    ' the grid.
    RemoveHandler flxDeductions.Enter, AddressOf flxDeductions_Enter
  End Sub

#End Region

End Class
