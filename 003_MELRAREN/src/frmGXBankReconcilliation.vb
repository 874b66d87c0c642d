Option Explicit On

Friend Class frmGXBankReconcilliation
    Inherits frmBase
    Implements IAEForm

    Private Enum menmCols As Integer
        RowId
        InternalTransNo
        ViewCleared
        TransactionNo
        TransactionDate
        Number
        Description
        Deposits
        Withdrawals
    End Enum

    Private mobjBankRecSettings As clsGXBankRecSettings
    Private mobjBankAcct As clsGXAccounts
    Private mlstBankTrans As List(Of clsGXBankRecDetails)
    Private mblnLoading As Boolean = True
    Private mblnReloadingBanks As Boolean = False
    Private mblnDirty As Boolean
    Private mblnReportPrinted As Boolean
    Private mblnClosing As Boolean
    Private mblnNextClickIsSelectAll As Boolean = True
    Private mdecBalance As Decimal = 0.0
    Private mblnEditModeNoRefresh As Boolean = False
    Private mintLastSort As Integer = 4
    Private mintLastSortDirection As C1.Win.C1FlexGrid.SortFlags = C1.Win.C1FlexGrid.SortFlags.Ascending

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            'disable any GUI for Lite licenses
            AESetupBase(Me)

            'Initalize form variables
            utlForm.SetTabOnEnter(Me)

            'Apply the required values for the Gui id's
            SetGuiStrings()

            'Populate Drop down lists on the form
            LoadDropDowns()

            'Format the grid
            FormatGrid()

            'Set the Masks for Numeric field
            MaskSet()

            'run code to ensure Refresh event handling registered
            Register()

            'Get day's data from Db
            GetDefaultData()

            'Set Resize Restrictions
            AESetupResize()

        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function


    Private Sub BankReconcilliation_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Static blnShown As Boolean

        'This block will ensure that this code block only executes once.
        'This may otherwise occur in the DOCKED state
        If blnShown = False Then
            blnShown = True
            MapToForm()
            MapToGrid()
            CalculateSpreadsheet()
            MakeClean()
        End If
    End Sub

#Region " GUI and Combo Processing "

    Private Sub LoadDropDowns()

        Call bizBankAccount.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableBankAndCreditCard, False)

    End Sub

    Private Sub ReloadBankCombo()
        mblnReloadingBanks = True
        bizBankAccount.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableBankAndCreditCard, False)
        bizBankAccount.AEValue = mobjBankRecSettings.BankAccountID
        mblnReloadingBanks = False
    End Sub

    Private Sub MaskSet()

        utlForm.FormatC1Currency(ctxtBankBalance)
        utlForm.FormatC1Currency(ctxtAcctBal)
        utlForm.FormatC1Currency(ctxtDeposits)
        utlForm.FormatC1Currency(ctxtWithdrawals)
        utlForm.FormatC1Currency(ctxtRecBal)
        utlForm.FormatC1Currency(ctxtRecBal2)
        utlForm.FormatC1Currency(ctxtDifference)

        txtBankDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscal(), False)

    End Sub

    Private Sub FormatGrid()
        With flxMain
            Call .agxInitializeGrid()
            .agxSetFixedRows(1)
            .agxSetRowCount(0)
            .agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
            .ShowSortPosition = CType(3, C1.Win.C1FlexGrid.ShowSortPositionEnum)
            .ExtendLastCol = True
            .agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 0, False)
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 0, False)
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnlyCentre, String.Empty, 17, True)
            Call .agxAddCol(agxFlexGrid.meStyle.iHyperlinkCentre, utlMsg.GetString(-2073620081, "", "", ""), 40, True) '"Tr. No."
            Call .agxAddCol(agxFlexGrid.meStyle.iDateReadOnly, utlMsg.GetString(1337993576, "", "", ""), 93, True) 'Date
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(795353155, "", "", ""), 78, True) 'Number/type
            Call .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-624558366, "", "", ""), 200, True) 'Description
            Call .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(-1194236778, "", "", ""), 100, True) 'Deposits
            Call .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(-1829515961, "", "", ""), 100, True) 'Withdrawals
            .Styles.Add("SELECTED").BackColor = Color.LightBlue
            .Styles.Add("UNSELECTED").BackColor = Color.White
        End With
    End Sub

    Private Sub Register()
        AddHandler mgrGXObserver.GetObserver().Refresh, New clsObserver.RefreshEventHandler(AddressOf RefreshData)
    End Sub

    Private Sub GetDefaultData()
        mobjBankRecSettings = mgrGXBankRec.GetDefaultBankRec
        GetTransactions()
    End Sub

    Private Sub GetData()

        Dim sBankAccountId As String

        sBankAccountId = bizBankAccount.AEValue

        mobjBankRecSettings = mgrGXBankRec.GetBankRecSettings(sBankAccountId)

        If mobjBankRecSettings Is Nothing Then
            mobjBankRecSettings = New clsGXBankRecSettings
            mobjBankRecSettings.BankAccountID = sBankAccountId
            mobjBankRecSettings.BankDate = glbConstants.cndtEmptyDate
        End If

    End Sub

    Private Sub GetTransactions()

        mobjBankAcct = mgrGXAccounts.GetAccount(mobjBankRecSettings.BankAccountID)

        If mobjBankRecSettings.BankDate = glbConstants.cndtEmptyDate Then
            mlstBankTrans = New List(Of clsGXBankRecDetails)
            mdecBalance = 0.0
            Exit Sub
        End If

        Dim sDate As Date
        sDate = utlCmn.ClosestDateInRange(mobjBankRecSettings.BankDate, mgrGXFiscalYears.GetFirstValidFiscalYear.FiscalYearBegin, mgrGXFiscalYears.GetMostRecentFiscalYear.FiscalYearEnd)
        mlstBankTrans = mgrGXBankRec.GetUnReconciledTransactions(mobjBankRecSettings.BankAccountID, mobjBankRecSettings.BankDate)
        Dim balances As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetAccountBalances(sDate)
        mdecBalance = balances(mobjBankRecSettings.BankAccountID).Balance

    End Sub

#End Region

#Region " Data Mapping "

    Private Sub MapToForm()
        mblnLoading = True
        bizBankAccount.AEValue = mobjBankRecSettings.BankAccountID
        txtBankDate.AEValue = mobjBankRecSettings.BankDate
        ctxtBankBalance.Value = mobjBankRecSettings.BankBalance
        mblnLoading = False
    End Sub

    Private Function GetOFXFromImport() As utlOFX
        For Each openForm As Form In MdiParent.MdiChildren()
            If openForm.Name = "frmTransactionImport" Then
                Dim ofx As frmTransactionImport = CType(openForm, frmTransactionImport)

                If ofx.OFX IsNot Nothing Then
                    Return ofx.OFX
                End If
            End If
        Next
        Return Nothing
    End Function

    Private Function GetBankAccountFromImport() As String
        For Each openForm As Form In MdiParent.MdiChildren()
            If openForm.Name = "frmTransactionImport" Then
                Dim ofx As frmTransactionImport = CType(openForm, frmTransactionImport)

                If ofx.BankAccountId <> String.Empty Then
                    Return ofx.BankAccountId
                End If
            End If
        Next

        Return String.Empty
    End Function

    Private Sub DoMatching()

        Dim sTrID As String = String.Empty
        Dim sDetID As String = String.Empty
        Dim objOFX As utlOFX
        Dim transactions As List(Of clsOFXTransaction)

        objOFX = GetOFXFromImport()

        If objOFX IsNot Nothing Then

            transactions = objOFX.Transactions

            flxMain.BeginUpdate()

            For i As Integer = flxMain.agxFirstRow To flxMain.Rows.Count - 1
                sDetID = CType(flxMain(i, menmCols.InternalTransNo), String)
                sTrID = String.Empty
                Dim objData As clsGXTransactionDetails = mgrGXTransactions.GetDetailByKey(sDetID)
                If objData Is Nothing Then
                    Dim objOldData As clsGXOldBankRecTransactionDetails = mgrGXTransactions.GetOldDetailByKey(sDetID)
                    If Not objOldData Is Nothing Then
                        sTrID = objOldData.OldTransactionID
                    End If
                Else
                    sTrID = objData.TransactionID
                End If

                For Each tr As clsOFXTransaction In transactions
                    If Not tr.ActualTransaction Is Nothing Then
                        If tr.ActualTransaction.TransactionID = sTrID Then
                            HighlightRow(i, True)
                            Exit For
                        End If
                    End If
                Next

            Next

            flxMain.EndUpdate()

            CalculateSpreadsheet()

        End If

    End Sub


    Private Sub MapToGrid()

        Dim objData As clsGXBankRecDetails
        Dim iRow As Integer

        With flxMain

            .BeginUpdate()
            .agxSetRowCount(0)

            For Each objData In mlstBankTrans

                iRow = .agxAddRow
                .Item(iRow, menmCols.RowId) = objData.RowID
                .Item(iRow, menmCols.InternalTransNo) = objData.TransactionDetailID

                If objData.AuditNumber <> 0 Then
                    .Item(iRow, menmCols.TransactionNo) = objData.AuditNumber
                End If

                .Item(iRow, menmCols.TransactionDate) = objData.TransactionDate
                .Item(iRow, menmCols.Number) = objData.Reference
                .Item(iRow, menmCols.Description) = objData.Description

                If objData.Column = "D" Then
                    .Item(iRow, menmCols.Deposits) = objData.Amount
                Else
                    .Item(iRow, menmCols.Withdrawals) = objData.Amount
                End If

                If objData.ItemCleared Then
                    HighlightRow(iRow, True)
                Else
                    HighlightRow(iRow, False)
                End If
            Next
            .Sort(mintLastSortDirection, mintLastSort)
            .EndUpdate()

        End With

        DoMatching()

    End Sub


    Private Sub HighlightRow(iRow As Integer, bSelected As Boolean)
        Dim dr As C1.Win.C1FlexGrid.CellRange = flxMain.GetCellRange(iRow, 0, iRow, flxMain.Cols.Count - 1)
        If bSelected Then
            flxMain.SetCellCheck(iRow, menmCols.ViewCleared, C1.Win.C1FlexGrid.CheckEnum.Checked)
            dr.Style = flxMain.Styles("SELECTED")
        Else
            flxMain.SetCellCheck(iRow, menmCols.ViewCleared, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
            dr.Style = flxMain.Styles("UNSELECTED")
        End If
    End Sub


    Private Sub MapFromGrid()

        Dim iIndex As Integer
        Dim iUnint As Integer
        Dim bCleared As Boolean

        For iUnint = flxMain.agxFirstRow To flxMain.Rows.Count - 1

            bCleared = (flxMain.GetCellCheck(iUnint, menmCols.ViewCleared) = C1.Win.C1FlexGrid.CheckEnum.Checked)

            iIndex = mlstBankTrans.FindIndex(Function(x) x.TransactionDetailID = CStr(flxMain.GetData(iUnint, 1)))
            mlstBankTrans(iIndex).ItemCleared = bCleared

        Next

    End Sub


    Private Sub CalculateSpreadsheet()

        Dim decBCAmt As Decimal = 0.0
        Dim decRCAmt As Decimal = 0.0
        Dim iRow As Integer

        With flxMain

            If .agxRowCount > 0 Then
                For iRow = .agxFirstRow To .Rows.Count - 1
                    If .GetCellCheck(iRow, menmCols.ViewCleared) = C1.Win.C1FlexGrid.CheckEnum.Unchecked Then
                        decBCAmt = decBCAmt + CDec(.Item(iRow, menmCols.Withdrawals))
                        decRCAmt = decRCAmt + CDec(.Item(iRow, menmCols.Deposits))
                    End If
                Next
            End If

        End With

        ctxtBankBalance.Value = mobjBankRecSettings.BankBalance
        ctxtAcctBal.Value = mdecBalance
        ctxtDeposits.Value = decRCAmt
        ctxtWithdrawals.Value = decBCAmt

        If mobjBankAcct.TypeCode = "B" Then
            ctxtRecBal.Value = mobjBankRecSettings.BankBalance + decRCAmt - decBCAmt
            ctxtRecBal2.Value = mobjBankRecSettings.BankBalance + decRCAmt - decBCAmt
            ctxtDifference.Value = mdecBalance - (mobjBankRecSettings.BankBalance + decRCAmt - decBCAmt)
        Else
            ctxtRecBal.Value = mobjBankRecSettings.BankBalance - decRCAmt + decBCAmt
            ctxtRecBal2.Value = mobjBankRecSettings.BankBalance - decRCAmt + decBCAmt
            ctxtDifference.Value = mdecBalance - (mobjBankRecSettings.BankBalance - decRCAmt + decBCAmt)
        End If

    End Sub

    Private Sub SetStatementInfoFromOFX()
        Dim objOFX As utlOFX = GetOFXFromImport()
        Dim bankAcct As String = GetBankAccountFromImport()

        MapFromGrid()

        If Not mgrGXBankRec.UpdateTemporary(mobjBankRecSettings, mlstBankTrans) Then
            glbError.ShowError()
        End If

        bizBankAccount.AEValue = bankAcct

        If mgrGXAccounts.GetAccount(bankAcct).TypeCode = "R" Then
            ctxtBankBalance.Value = -objOFX.StatementBalance
        Else
            ctxtBankBalance.Value = objOFX.StatementBalance
        End If

        ctxtBankBalance.UpdateValueWithCurrentText()
        txtBankDate.AEValue = objOFX.StatementEndDate
        mobjBankRecSettings.BankDate = objOFX.StatementEndDate
        mobjBankRecSettings.BankAccountID = bankAcct
        mobjBankRecSettings.BankBalance = CDec(ctxtBankBalance.Value)

        MakeDirty()
    End Sub


    Private Sub RefreshGrid()
        Dim statuses As Dictionary(Of String, Boolean) = New Dictionary(Of String, Boolean)
        Dim sID As String
        Dim selectedID As String = Nothing

        If flxMain.Row >= 0 Then
            selectedID = flxMain.Item(flxMain.Row, menmCols.InternalTransNo).ToString()
        End If

        'Save away the current state of the grid and then reload it.
        For i As Integer = flxMain.agxFirstRow To flxMain.Rows.Count - 1
            sID = flxMain.Item(i, menmCols.InternalTransNo).ToString()
            statuses.Add(sID, flxMain.GetCellCheck(i, menmCols.ViewCleared) = C1.Win.C1FlexGrid.CheckEnum.Checked)
        Next i

        flxMain.BeginUpdate()
        GetTransactions()
        MapToGrid()

        For i As Integer = flxMain.agxFirstRow To flxMain.Rows.Count - 1
            sID = flxMain.Item(i, menmCols.InternalTransNo).ToString()

            If (statuses.ContainsKey(sID) AndAlso statuses(sID)) Then
                SetRowSelection(i, "SELECT")
            Else
                SetRowSelection(i, "DESELECT")
            End If

            If sID = selectedID Then
                flxMain.Row = i
            End If
        Next i

        flxMain.EndUpdate()

        CalculateSpreadsheet()
        ReloadBankCombo()
    End Sub


    Public Sub RefreshData(Sender As Object,
                           Args As ObserverEventArgs)

        'this prevents the refesh executing and ensures no info corruption
        'This is a prefected bandaid as we do not edit from this form

        If mblnEditModeNoRefresh = True Then Exit Sub

        Try
            Dim msg As mgrGXObserver.enmObserverMessages = CType(Sender, mgrGXObserver.enmObserverMessages)

            Select Case msg

                Case mgrGXObserver.enmObserverMessages.iBankStatementLoaded
                    SetStatementInfoFromOFX()
                    If ValidateBankRec() Then
                        RefreshGrid()
                    End If

                    Call DoMatching()

                Case mgrGXObserver.enmObserverMessages.iTransactionRecorded
                    RefreshGrid()

                Case mgrGXObserver.enmObserverMessages.iBankStatementRefresh
                    Call DoMatching()

                Case Else

            End Select

        Catch ex As Exception
            'A form disposed without closing still hears the observer; it has nothing left to show.
            If IsDisposed Then Exit Sub
            glbError.SetError(ex, -1, "", "", "")
            glbError.ShowError()
        End Try

    End Sub

#End Region

#Region " Form Level Processing "


    Private Sub BankReconcilliation_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If mblnDirty Then
            Me.BringToFront()
            Select Case utlMsg.ShowSaveConfirmation()
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                    Exit Sub

                Case Windows.Forms.DialogResult.Yes
                    If Not Save() Then
                        e.Cancel = True
                        Exit Sub
                    End If

                Case Else
            End Select
        End If

        RemoveHandler mgrGXObserver.GetObserver().Refresh, New clsObserver.RefreshEventHandler(AddressOf RefreshData)

    End Sub


    Private Sub MakeDirty()

        mblnDirty = True
        mblnReportPrinted = False

    End Sub


    Private Sub MakeClean()

        mblnDirty = False
        mblnReportPrinted = False

    End Sub


    Private Sub Edit(ByVal sTransactionDetailId As String)
        Dim objDet As clsGXTransactionDetails

        mblnEditModeNoRefresh = True

        Cursor.Current = Cursors.WaitCursor

        'Save the current grid state.
        MapFromGrid()

        If Not mgrGXBankRec.UpdateTemporary(mobjBankRecSettings, mlstBankTrans) Then
            glbError.ShowError()
        End If

        objDet = mgrGXTransactions.GetDetailByKey(sTransactionDetailId)
        If objDet IsNot Nothing Then
            'Launch the transaction for edit.
            If mgrGXTransactions.EditTransaction(objDet.TransactionID) Then
                'Refresh the screen.
                mblnEditModeNoRefresh = False
                GetTransactions()
                MapToGrid()
                CalculateSpreadsheet()
                ReloadBankCombo()
            Else
                mblnEditModeNoRefresh = False
                glbError.ShowError()
            End If
        End If

        mblnEditModeNoRefresh = False

    End Sub


#End Region

#Region " Object Event Handlers "

    Private Sub bizBankAccount_AEModified(sender As Object,
                                          e As EventArgs) Handles bizBankAccount.AEModified
        Dim sID As String
        Dim blnData As Boolean

        If Not (mblnLoading Or mblnReloadingBanks) Then

            sID = bizBankAccount.AEValue

            'Save the current grid state.
            MapFromGrid()

            If Not mgrGXBankRec.UpdateTemporary(mobjBankRecSettings, mlstBankTrans) Then
                glbError.ShowError()
            End If

            blnData = (mobjBankRecSettings.BankAccountID <> sID)

            If blnData Then
                GetData()
                GetTransactions()
                MapToForm()
                MapToGrid()
                CalculateSpreadsheet()
            End If

            MakeDirty()

        End If

    End Sub

    Private Sub ctxtStmt_Leave(sender As Object,
                               e As EventArgs) Handles txtBankDate.Leave

        If Not mblnClosing Then
            mobjBankRecSettings.BankDate = txtBankDate.AEValue

            If ValidateBankRec() Then
                GetTransactions()
                MapToGrid()
                CalculateSpreadsheet()
            End If

            MakeDirty()
        End If

    End Sub

    Private Sub ctxtBankBalance_ValueChanged(sender As Object,
                                             e As EventArgs) Handles ctxtBankBalance.ValueChanged

        If ctxtBankBalance.EditMode Or mblnLoading Then Exit Sub

        If ctxtBankBalance.ValueIsDbNull Then ctxtBankBalance.Value = 0 'Changed 0.0 to 0 so that the value isn't set to isDbNull

        mobjBankRecSettings.BankBalance = CDec(ctxtBankBalance.Value)
        CalculateSpreadsheet()
        MakeDirty()

    End Sub

    Private Function ValidateBankRec() As Boolean

        'Validate bank date
        If txtBankDate.AEValue = glbConstants.cndtEmptyDate Then
            utlMsg.ShowMessage(-364591712, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            txtBankDate.Focus()
            Return False
        ElseIf txtBankDate.AEValue < mgrGXFiscalYears.GetFirstValidFiscalYear.FiscalYearBegin Then
            utlMsg.ShowMessage(-364591712, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            txtBankDate.Focus()
            Return False
        End If

        Return True
    End Function

#End Region

#Region " Toolbar Processing "

    Private Sub btnTransaction_Click(sender As Object,
                                     e As EventArgs) Handles btnTransaction.Click
        Dim frmTrans As frmTransactionEdit

        Cursor.Current = Cursors.WaitCursor
        ctxtBankBalance.UpdateValueWithCurrentText()

        frmTrans = New frmTransactionEdit
        frmTrans.InitializeFormBankRec(mobjBankRecSettings.BankAccountID)

        utlForm.SetFormProperties(frmTrans, Me.MdiParent)
        frmTrans.Show()

    End Sub

    Private Sub btnGeneralJournal_Click(sender As Object,
                                        e As EventArgs) Handles btnGeneralJournal.Click
        Dim frm As frmGXGeneralJournal
        Cursor.Current = Cursors.WaitCursor
        ctxtBankBalance.UpdateValueWithCurrentText()

        frm = New frmGXGeneralJournal
        frm.InitializeForm()

        utlForm.SetFormProperties(frm, Me.MdiParent)
        frm.Show()

    End Sub

    Private Sub btnCloseForNow_Click(sender As Object,
                                     e As EventArgs) Handles btnCloseForNow.Click
        'Save the current grid state.
        If txtBankDate.AEValue <> glbConstants.cndtEmptyDate AndAlso mblnDirty Then
            If Not ValidateBankRec() Then Exit Sub

            MapFromGrid()

            If Not mgrGXBankRec.UpdateTemporary(mobjBankRecSettings, mlstBankTrans) Then
                glbError.ShowError()
                Exit Sub
            End If

            MakeClean()
        End If

        Me.Close()

    End Sub

    Private Function Save() As Boolean

        MapFromGrid()

        If mlstBankTrans.Find(Function(x) x.ItemCleared = True) Is Nothing Then
            utlMsg.ShowErrorMessage(-940473849, "", "")
            Return False
        End If

        If Not ValidateBankRec() Then Return False

        If CDec(ctxtDifference.Value) <> 0 Then
            utlMsg.ShowErrorMessage(2053650156, "", "")
            Return False
        End If

        If utlMsg.ShowConfirmation(-1232337181, "", "", "") <> Windows.Forms.DialogResult.Yes Then
            Return False
        End If

        If Not mgrGXBankRec.UpdateTemporary(mobjBankRecSettings, mlstBankTrans) Then
            glbError.ShowError()
            Return False
        End If

        If Not mblnReportPrinted Then
            Me.PrintReport()
        End If

        If mgrGXBankRec.UpdatePermanent(mobjBankRecSettings, mlstBankTrans, mdecBalance, CDec(ctxtDeposits.Value), CDec(ctxtWithdrawals.Value)) Then
            MakeClean()
            Return True
        Else
            glbError.ShowError()
            Return False
        End If

    End Function

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click
        If Save() Then
            Me.Close()
        End If
    End Sub

#End Region

#Region " Grid Processing "

    Private Sub BaseForm_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        mblnClosing = True
    End Sub

    Private Sub agxFlxMain_BeforeMouseDown(sender As Object, e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles flxMain.BeforeMouseDown
        ctxtBankBalance.UpdateValueWithCurrentText()

        If flxMain.MouseRow < flxMain.agxFirstRow Then Exit Sub

        If flxMain.MouseCol = 3 Then
            If CStr(flxMain.Item(flxMain.MouseRow, menmCols.TransactionNo)) <> String.Empty Then
                Edit(CStr(flxMain.Item(flxMain.MouseRow, menmCols.InternalTransNo)))
            End If
            Exit Sub
        Else
            SetRowSelection(flxMain.MouseRow)
            MakeDirty()
            Exit Sub
        End If

    End Sub

    Private Sub agxFlxMain_KeyPress(sender As Object,
                                    e As KeyPressEventArgs) Handles flxMain.KeyPress
        If flxMain.Row < flxMain.agxFirstRow Then Exit Sub

        Select Case e.KeyChar
            Case Chr(Keys.Enter), Chr(Keys.Space)
                SetRowSelection(flxMain.Row)
                MakeDirty()
                e.Handled = True

            Case Else
                Return
        End Select

    End Sub


    Private Sub agxFlxMain_MouseMove(sender As Object, e As MouseEventArgs) Handles flxMain.MouseMove
        Try
            Dim objHitInfo As C1.Win.C1FlexGrid.HitTestInfo = flxMain.HitTest(e.X, e.Y)
            If objHitInfo.Type = C1.Win.C1FlexGrid.HitTestTypeEnum.Cell Then
                Select Case objHitInfo.Column
                    Case 3
                        If CStr(flxMain.Item(objHitInfo.Row, 3)) <> String.Empty Then
                            Cursor.Current = Cursors.Hand
                        End If
                    Case Else
                        Cursor.Current = Cursors.Default
                End Select
            End If
            Exit Sub
        Catch
        End Try
    End Sub

    Private Sub agxFlxMain_AfterSort(sender As Object, e As C1.Win.C1FlexGrid.SortColEventArgs) Handles flxMain.AfterSort
        mintLastSort = e.Col
        mintLastSortDirection = e.Order
    End Sub

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click

        For i As Integer = 1 To flxMain.Rows.Count - 1
            If mblnNextClickIsSelectAll Then
                SetRowSelection(i, "SELECT")
            Else
                SetRowSelection(i, "DESELECT")
            End If
        Next

        MakeDirty()

        mblnNextClickIsSelectAll = Not mblnNextClickIsSelectAll
        Call CalculateSpreadsheet()

    End Sub

    Private Sub SetRowSelection(iRow As Integer, Optional sValue As String = "")
        If sValue = "SELECT" Or (sValue = String.Empty And flxMain.GetCellCheck(iRow, menmCols.ViewCleared) = C1.Win.C1FlexGrid.CheckEnum.Unchecked) Then
            HighlightRow(iRow, True)
        Else
            HighlightRow(iRow, False)
        End If

        If sValue = String.Empty Then
            CalculateSpreadsheet()
        End If
    End Sub

#End Region

    Private Sub btnPrintReport_Click(sender As Object, e As EventArgs) Handles btnPrintReport.Click
        If Not ValidateBankRec() Then Exit Sub

        MapFromGrid()

        If Not mgrGXBankRec.UpdateTemporary(mobjBankRecSettings, mlstBankTrans) Then
            glbError.ShowError()
        End If

        PrintReport()
    End Sub

    Private Sub PrintReport()

        mblnReportPrinted = True

        Cursor.Current = Cursors.WaitCursor


        Dim rpt As New rptBankRec
        Dim dsData As List(Of clsLinqBankRecHistory) = utlRptLinq.GetReportData_TempBankRecHistory(mlstBankTrans)

        If dsData Is Nothing OrElse dsData.Count = 0 Then
            glbError.SetError(-9501905, "", "", "")
        End If

        rpt.DataSource = dsData

        rpt.BankBalance = mdecBalance
        rpt.StatementDate = mobjBankRecSettings.BankDate
        rpt.StatementBalance = mobjBankRecSettings.BankBalance
        rpt.OutstandingDeposits = CDec(ctxtDeposits.Value)
        rpt.OutstandingWithdrawals = CDec(ctxtWithdrawals.Value)
        If mobjBankAcct.TypeCode = "B" Then
            rpt.ReconciledBalance = mobjBankRecSettings.BankBalance + CDec(ctxtDeposits.Value) - CDec(ctxtWithdrawals.Value)
            rpt.Difference = mdecBalance - (mobjBankRecSettings.BankBalance + CDec(ctxtDeposits.Value) - CDec(ctxtWithdrawals.Value))
        Else
            rpt.ReconciledBalance = mobjBankRecSettings.BankBalance - CDec(ctxtDeposits.Value) + CDec(ctxtWithdrawals.Value)
            rpt.Difference = mdecBalance - (mobjBankRecSettings.BankBalance - CDec(ctxtDeposits.Value) + CDec(ctxtWithdrawals.Value))
        End If

        rpt.BankAcctName = mobjBankAcct.AccountString

        rpt.Run()

        Dim frmView As New frmReportViewer
        frmView.Text = utlMsg.GetString(1582325089, "", "", "") 'Bank Reconciliation Report
        frmView.Viewer1.Document = rpt.Document

        frmView.ShowDialog()

    End Sub

    Private Sub btnImportStatement_Click(sender As Object, e As EventArgs) Handles btnImportStatement.Click
        Dim dlg As frmTransactionImport
        dlg = New frmTransactionImport

        For Each openForm As Form In MdiParent.MdiChildren()
            If openForm.Name = "frmTransactionImport" Then
                openForm.Focus()
                Exit Sub
            End If
        Next

        dlg.InitializeForm()
        dlg.BankAccountId = mobjBankAcct.AccountID
        dlg.MdiParent = MdiParent
        dlg.Icon = MdiParent.Icon
        dlg.Show()

    End Sub


    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(-221687018, "", "", "") 'Bank Reconciliation
        btnImportStatement.Text = utlMsg.GetString(-2086872378, "", "", "") 'Import Bank &Statement...
        lblReconciledBalance2.Text = utlMsg.GetString(-1651318960, "", "", "") '- Reconciled Balance
        btnSelectAll.Text = utlMsg.GetString(-349173301, "", "", "") 'Select A&ll
        lblTransactionsHdr.Text = utlMsg.GetString(748300321, "", "", "") 'Transactions
        btnDone.Text = utlMsg.GetString(-1551048132, "", "", "") 'D&one
        btnCloseForNow.Text = utlMsg.GetString(-372450963, "", "", "") 'Save and Resume Later
        btnPrintReport.Text = utlMsg.GetString(-749628943, "", "", "") 'Print Preview
        lblReconciledBalance.Text = utlMsg.GetString(420970422, "", "", "") '= Reconciled Balance
        lblOutstandingWithdrawals.Text = utlMsg.GetString(817298306, "", "", "") '- Outstanding Withdrawals
        lblOutstandingDeposits.Text = utlMsg.GetString(723036209, "", "", "") '+ Outstanding Deposits
        lblAnalystAccountBalance.Text = utlMsg.GetString(-1443115985, "", "", "") 'TorvaVex Analyst Account Balance
        btnGeneralJournal.Text = utlMsg.GetString(-437190903, "", "", "") 'General &Journal
        btnTransaction.Text = utlMsg.GetString(-3169888, "", "", "") '&Transaction
        lblBankStatementBalance.Text = utlMsg.GetString(48930329, "", "", "") 'Bank Statement Balance
        lblBankStatementDate.Text = utlMsg.GetString(-806121381, "", "", "") 'Bank Statement Date:
        lblAccount.Text = utlMsg.GetString(-1753605055, "", "", "") 'Account
        lblDifference.Text = utlMsg.GetString(486543551, "", "", "") '= Difference
    End Sub

End Class
