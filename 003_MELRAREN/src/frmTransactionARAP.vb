''' <summary>
''' Modal dialog for choosing which of a contact's open charges or payments receive part of a
''' payment amount, and how much each one gets. The caller passes a detail type, contact, list and
''' amount through ShowDialog. Load builds a grid with one row per list item. Recalc keeps
''' mdecPaymentsTotal and the total label current after every check, edit or amount change. Checking
''' a row fills its Amount from GetDefaultPayment, and unchecking it zeros the Amount. On any close
''' other than Cancel, the grid amounts are written back into the list items' NewPaymentAmount,
''' which the caller reads through Payments and PaymentsTotal.
''' </summary>
Friend Class frmTransactionARAP
    Inherits frmBase

    ''' <summary>
    ''' Grid column indexes. Cells are addressed by these values, so their order must match the
    ''' order of the agxAddCol calls in FormatGrid.
    ''' </summary>
    Enum menmCols
        iTransactionID
        iAuditNumber
        iDate
        iTranNo
        iDescription
        iBalance
        iAmount
        iCheck
    End Enum

    Private mstrTransactionDetailType As String
    Private mobjContact As clsGXContacts
    Private mlstPayments As List(Of clsGXChargesAndPayments)
    ''' <summary>
    ''' Sum of the Amount column as of the last Recalc. GetDefaultPayment reads it, so Recalc must
    ''' run before a row's default is computed.
    ''' </summary>
    Private mdecPaymentsTotal As Decimal
    ''' <summary>
    ''' Stays True until Load finishes, so BeforeEdit and StartEditing do nothing while the grid is
    ''' being built and its row and column change events fire.
    ''' </summary>
    Private mblnLoading As Boolean = True

    ''' <summary>
    ''' Returns the balance total for the selected transactions
    ''' </summary>
    Public ReadOnly Property PaymentsTotal() As Decimal
        Get
            PaymentsTotal = mdecPaymentsTotal
        End Get
    End Property

    Public ReadOnly Property Payments() As List(Of clsGXChargesAndPayments)
        Get
            ' This is the same list object given to ShowDialog, with NewPaymentAmount updated on
            ' an OK close.
            Payments = mlstPayments
        End Get
    End Property

    ''' <summary>
    ''' Override the form style so that the Close button is not displayed.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            CreateParams = MyBase.CreateParams
            CreateParams.ClassStyle = CreateParams.ClassStyle Or &H200
        End Get
    End Property

    ''' <summary>
    ''' Shows this form.
    ''' </summary>
    ''' <param name="strTransactionDetailType"></param>
    ''' <param name="objContact"></param>
    ''' <param name="lstPayments"></param>
    Public Shadows Function ShowDialog(ByVal strTransactionDetailType As String, ByVal objContact As clsGXContacts, ByVal lstPayments As List(Of clsGXChargesAndPayments), ByVal decAmount As Decimal) As System.Windows.Forms.DialogResult
        ' The fields must be set before the base ShowDialog because Load reads them. The list must
        ' not be Nothing, since FillGrid uses its Count.
        mstrTransactionDetailType = strTransactionDetailType
        mobjContact = objContact
        mlstPayments = lstPayments
        ctxtAmount.Value = decAmount

        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' FormatGrid must run before FillGrid because Enable looks up the ENABLED and DISABLED styles
    ''' it creates. Recalc then totals any amounts already preset on the list items.
    ''' </summary>
    Private Sub AccountsPayableSelection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AESetupBase(Me)
        FillFrenchCaptions()

        SetMasks()
        FormatGrid()
        FillGrid()
        Recalc()

        lblContactName.Text = mobjContact.GeneralDisplayNameARAP(mstrTransactionDetailType)

        AESetupResize()

        mblnLoading = False
    End Sub

    Private Sub SetMasks()
        ' Limits the payment amount to 8 integer digits and 2 decimals, within plus or minus
        ' 99,999,999.99.
        utlC1.NumberFmt(ctxtAmount, 8, 2, -99999999.99D, 99999999.99D)
    End Sub

    Private Sub FormatGrid()
        cflxMain.agxInitializeGrid()
        If glbCulture.IsFrench Then
            ' The header row is twice as tall when the culture is French.
            cflxMain.Rows(0).HeightDisplay *= 2
        End If
        ' Column 0 holds TransactionID with an empty caption. It is added with False, unlike the
        ' other columns, and Closing uses it to match rows back to list items.
        cflxMain.agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 90, False)
        cflxMain.agxAddCol(agxFlexGrid.meStyle.iHyperlinkCentre, utlMsg.GetString(-1777010565, "", "", ""), 80, True)
        cflxMain.agxAddCol(agxFlexGrid.meStyle.iDateReadOnlyCentre, utlMsg.GetString(-285335061, "", "", ""), 80, True)
        cflxMain.agxAddCol(agxFlexGrid.meStyle.iStringReadOnlyCentre, utlMsg.GetString(1228530890, "", "", ""), 90, True)
        cflxMain.agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(1442114360, "", "", ""), 150, True)
        cflxMain.agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnlyBold, utlMsg.GetString(-1475266159, "", "", ""), 80, True)
        cflxMain.agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(1552656719, "", "", ""), 80, True)
        cflxMain.agxAddCol(agxFlexGrid.meStyle.iCheckBoxReadOnly, "", 40, True)
        cflxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        cflxMain.agxExtendLastCol = True
        ' Enable looks these styles up by name; they only colour the Amount cell. Whether the cell
        ' can be edited is decided by the check column in StartEditing.
        cflxMain.Styles.Add("ENABLED").BackColor = Color.White
        cflxMain.Styles.Add("DISABLED").BackColor = Color.Beige
    End Sub

    Private Sub FillGrid()
        Dim intCtr As Integer = 1

        ' Row 0 is the header, and rows 1 through Count map the list items in list order.
        cflxMain.Rows.Count = mlstPayments.Count + 1

        For Each objPayment As clsGXChargesAndPayments In mlstPayments
            cflxMain(intCtr, menmCols.iTransactionID) = objPayment.TransactionID
            cflxMain(intCtr, menmCols.iAuditNumber) = objPayment.AuditNumber
            cflxMain(intCtr, menmCols.iDate) = objPayment.TransactionDate
            cflxMain(intCtr, menmCols.iTranNo) = objPayment.Reference
            cflxMain(intCtr, menmCols.iDescription) = objPayment.Description
            cflxMain(intCtr, menmCols.iBalance) = objPayment.Balance
            cflxMain(intCtr, menmCols.iAmount) = objPayment.NewPaymentAmount

            ' An item that already has a nonzero NewPaymentAmount starts checked, so reopening the
            ' dialog with the same list shows the earlier selection.
            If objPayment.NewPaymentAmount <> 0 Then
                cflxMain(intCtr, menmCols.iCheck) = True
                Enable(intCtr, True)
            Else
                cflxMain(intCtr, menmCols.iCheck) = False
                Enable(intCtr, False)
            End If

            intCtr = intCtr + 1
        Next

    End Sub

    ''' <summary>
    ''' Changes only the back colour of the row's Amount cell; it does not lock the cell.
    ''' </summary>
    Private Sub Enable(intRow As Integer, blnEnable As Boolean)
        Dim cr As C1.Win.C1FlexGrid.CellRange

        'Enable/disable Amount field
        cr = cflxMain.GetCellRange(intRow, menmCols.iAmount)
        If blnEnable Then
            cr.Style = cflxMain.Styles("ENABLED")
        Else
            cr.Style = cflxMain.Styles("DISABLED")
        End If
    End Sub

    Private Sub cflxMain_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxMain.AfterEdit
        Recalc()
    End Sub

    Private Sub cflxMain_CellChecked(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxMain.CellChecked
    End Sub

    Private Sub cflxMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cflxMain.MouseMove
        ' A hand cursor over audit-number data cells matches the click handler, which opens a
        ' transaction report for them.
        If cflxMain.MouseCol = menmCols.iAuditNumber And cflxMain.MouseRow > 0 Then
            System.Windows.Forms.Cursor.Current = Cursors.Hand
        Else
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub cflxMain_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxMain.BeforeEdit
        ' Once loaded, edits are cancelled when there are no payments, and check-column edits are
        ' cancelled on cells that have no check state. Toggling goes through SetRowSelection
        ' instead.
        If Not mblnLoading Then
            If mlstPayments.Count = 0 Then
                e.Cancel = True
            End If
            If e.Col = menmCols.iCheck Then
                If cflxMain.GetCellCheck(e.Row, menmCols.iCheck) = C1.Win.C1FlexGrid.CheckEnum.None Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub cflxMain_Click(sender As Object, e As EventArgs) Handles cflxMain.Click
        Dim e_MouseEventArgs As MouseEventArgs = CType(e, MouseEventArgs)
        Dim clickInfo As C1.Win.C1FlexGrid.HitTestInfo = cflxMain.HitTest(e_MouseEventArgs.X, e_MouseEventArgs.Y)
        Try
            ' Rows below agxFirstRow, the header, are ignored. Any exception raised by the report
            ' or by toggling is shown in a message box.
            If clickInfo.Type = C1.Win.C1FlexGrid.HitTestTypeEnum.Cell Or clickInfo.Type = C1.Win.C1FlexGrid.HitTestTypeEnum.RowHeader Then
                If clickInfo.Row >= cflxMain.agxFirstRow Then
                    Select Case clickInfo.Column
                        Case menmCols.iAuditNumber
                            Dim frmRpt As New frmTransactionRptDlg
                            ' Builds the report for the row's audit number without displaying it,
                            ' then shows the viewer only if the report has content.
                            frmRpt.ShowReportQuiet(CInt(cflxMain(clickInfo.Row, menmCols.iAuditNumber)), False)
                            If frmRpt.ReportViewer.HasContent Then
                                frmRpt.ReportViewer.Show()
                            End If
                        Case menmCols.iAmount
                            StartEditing()
                        Case menmCols.iCheck
                            SetRowSelection(clickInfo.Row)
                            Recalc()
                    End Select
                End If
            End If
        Catch exc As Exception
            MessageBox.Show(exc.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub cflxMain_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cflxMain.KeyPress
        ' Keyboard counterpart of clicking the check column. Enter or Space toggles the row, and
        ' Handled keeps the grid from processing the key itself.
        If cflxMain.Row >= cflxMain.agxFirstRow And cflxMain.Col = menmCols.iCheck Then
            If e.KeyChar = ChrW(Keys.Enter) OrElse e.KeyChar = ChrW(Keys.Space) Then
                SetRowSelection(cflxMain.Row)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles a row. Case Else covers both Unchecked and None, so a row with no check state
    ''' becomes checked and gets a default amount.
    ''' </summary>
    Private Sub SetRowSelection(ByVal intRow As Integer)
        Select Case cflxMain.GetCellCheck(intRow, menmCols.iCheck)
            Case C1.Win.C1FlexGrid.CheckEnum.Checked
                cflxMain.SetCellCheck(intRow, menmCols.iCheck, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
                cflxMain(intRow, menmCols.iAmount) = 0
                Enable(intRow, False)
            Case Else
                cflxMain.SetCellCheck(intRow, menmCols.iCheck, C1.Win.C1FlexGrid.CheckEnum.Checked)
                cflxMain(intRow, menmCols.iAmount) = GetDefaultPayment(intRow)
                Enable(intRow, True)
        End Select
        Recalc()
    End Sub

    ''' <summary>
    ''' With payment amount 100, total 30 and balance 50, the amount available is 70 and the result
    ''' is min(70, 50) = 50; with balance 120 it is 70. An amount of 0 or an opposite sign, such as
    ''' amount -50 against balance 80, returns the full balance, 80.
    ''' </summary>
    Private Function GetDefaultPayment(intRow As Integer) As Decimal
        Dim decBalance As Decimal
        Dim decAmount As Decimal
        Dim decAmountAvailableToPay As Decimal

        decBalance = CDec(cflxMain(intRow, menmCols.iBalance))
        decAmount = CDec(ctxtAmount.Value)
        decAmountAvailableToPay = decAmount - mdecPaymentsTotal

        'Default the payment to the Amount field
        If decAmount = 0 Or System.Math.Sign(decAmount) <> System.Math.Sign(decBalance) Then
            GetDefaultPayment = decBalance

        ElseIf System.Math.Sign(decBalance) = System.Math.Sign(decAmountAvailableToPay) Then
            GetDefaultPayment = System.Math.Min(System.Math.Abs(decAmountAvailableToPay), System.Math.Abs(decBalance)) * System.Math.Sign(decBalance)
        Else
            ' Reached when nothing is left to apply, for example an available 0 against balance
            ' 50. Nothing for a Decimal is 0, so the row is checked with a zero amount.
            GetDefaultPayment = Nothing
        End If
    End Function

    Private Sub cflxMain_ValidateEdit(sender As Object, e As C1.Win.C1FlexGrid.ValidateEditEventArgs) Handles cflxMain.ValidateEdit
        Dim blnOK As Boolean = True
        Dim decAmount As Decimal
        Dim decMin As Decimal
        Dim decMax As Decimal

        Select Case cflxMain.Col
            Case menmCols.iAmount
                ' The typed amount must lie between zero and the row balance on the balance's
                ' side: balance -40 allows -40 to 0, and balance 40 allows 0 to 40. Other columns
                ' pass unchecked.
                decAmount = CDec(cflxMain(cflxMain.Row, menmCols.iBalance))
                If decAmount < 0 Then
                    decMin = decAmount
                    decMax = 0
                Else
                    decMin = 0
                    decMax = decAmount
                End If

                blnOK = utlForm.ValidateDecimalText(cflxMain.Editor.Text, decMin, decMax)
        End Select
        e.Cancel = Not blnOK
    End Sub

    Private Sub cflxMain_AfterRowColChange(sender As Object, e As C1.Win.C1FlexGrid.RangeEventArgs) Handles cflxMain.AfterRowColChange
        If Not mblnLoading Then
            ' Moving onto an Amount cell opens its editor at once, subject to the conditions in
            ' StartEditing.
            StartEditing()
        End If
    End Sub

    Private Sub StartEditing()
        ' Editing starts only after loading, on a data row of the Amount column, when no editor is
        ' already open and the row is checked.
        If Not mblnLoading Then
            If cflxMain.Col = menmCols.iAmount Then
                If cflxMain.Row >= cflxMain.agxFirstRow Then
                    If cflxMain.Editor Is Nothing Then
                        If CBool(cflxMain(cflxMain.Row, menmCols.iCheck)) Then
                            cflxMain.StartEditing()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub AccountsPayableSelection_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'Update only if OK was selected
        If Me.DialogResult <> System.Windows.Forms.DialogResult.Cancel Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            ' Rows are matched to items by TransactionID text rather than by position because
            ' single-column sorting can reorder the rows. Every item whose ID matches gets the
            ' row's amount.
            For intRow As Integer = 1 To cflxMain.Rows.Count - 1
                For Each objPayment As clsGXChargesAndPayments In mlstPayments
                    If objPayment.TransactionID = CStr(cflxMain(intRow, menmCols.iTransactionID)) Then
                        objPayment.NewPaymentAmount = CDec(cflxMain(intRow, menmCols.iAmount))
                    End If
                Next
            Next
        End If
    End Sub

    Private Sub ctxtAmount_Leave(sender As Object, e As EventArgs) Handles ctxtAmount.Leave
        ' Pushes the typed text into Value so that later defaults from GetDefaultPayment use the
        ' figure just entered.
        CType(sender, C1.Win.C1Input.C1NumericEdit).UpdateValueWithCurrentText()
        Recalc()
    End Sub

    Private Sub Recalc()
        Dim intCtr As Integer

        ' Commits any pending grid change first so that the summed Amount cells include it.
        cflxMain.agxCommitChange()
        mdecPaymentsTotal = 0

        'Update Payment Amount (Total)
        For intCtr = 1 To cflxMain.Rows.Count - 1
            mdecPaymentsTotal += CDec(cflxMain(intCtr, menmCols.iAmount))
        Next

        ' Negative totals appear in parentheses, for example -1234.5 shows as "(1,234.50)". A zero
        ' total shows as ".00".
        lblTotalPaid.Text = mdecPaymentsTotal.ToString("##,###,###.00;(##,###,###.00)")
    End Sub


    Private Sub FillFrenchCaptions()
        Me.Text = utlMsg.GetString(-125566543, "", "", "")

        lblPaymentAmountLabel.Text = utlMsg.GetString(-650760877, "", "", "")
        lblTotalPaidLabel.Text = utlMsg.GetString(-450306873, "", "", "")

        btnDone.Text = utlMsg.GetString(1882883125, "", "", "")
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")

        ' For any language other than English, four captions are replaced with fixed French text
        ' after the message-table lookups. The contact label is set again in Load.
        If Not prxLanguage.IsEnglish() Then
            Me.Text = "Sélectionner un compte créditeur"
            lblContactName.Text = "Ouvrir les factures pour - "
            lblTotalPaidLabel.Text = "Total appliqué :"
            lblPaymentAmountLabel.Text = "Montant du paiement :"
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Only closes the form; the DialogResult checked in Closing decides whether the list is
        ' updated.
        Me.Close()
    End Sub
End Class
