''' <summary>
''' Runs a two-step wizard that imports a bank statement file into the selected bank or credit card
''' account. In step 1 the user picks a file, which utlOFX parses into statement totals and
''' transactions, and picks an account. Moving to step 2 matches those transactions against the
''' account and fills a grid, where each row's action column decides whether a click opens an import
''' form or a transaction report. While the form is open it listens to the shared observer: when a
''' transaction is recorded it rematches and updates the rows in place, then broadcasts a bank
''' statement refresh.
''' </summary>
Friend Class frmTransactionImport
    Inherits frmBase
    Implements IAEForm

    ''' <summary>
    ''' Values index the grid columns, so their order must match the order in which FormatGrid adds
    ''' the columns.
    ''' </summary>
    Private Enum menmCols
        iActualTransID
        iPossibleTransID
        iCheckNo
        iDate
        iDescription
        iAmount
        iActualLink
        iPossibleLink
        iAction
        iFitid
    End Enum

    ''' <summary>
    ''' Stored as an integer in the hidden ActionType column and read back with DirectCast; matched
    ''' rows store 1 (iView) and unmatched rows store 0 (iImport).
    ''' </summary>
    Private Enum menmActions
        iImport
        iView
        iNoImport
        iNoView
    End Enum

    Private Enum menmSteps
        iStep1
        iStep2
    End Enum

    Private mobjOFX As utlOFX
    Private mstrOFXFile As String
    Private mblnFileLoaded As Boolean = False
    Private mblnGridLoaded As Boolean
    Private mintStep As menmSteps = menmSteps.iStep1
    Private mcolNormal As Drawing.Color
    Private mcolError As Drawing.Color
    ''' <summary>
    ''' The default of 3 is menmCols.iDate, so the first load sorts ascending by date.
    ''' </summary>
    Private mintSortColumn As Integer = 3
    Private mintSortOrder As C1.Win.C1FlexGrid.SortFlags = C1.Win.C1FlexGrid.SortFlags.Ascending
    ''' <summary>
    ''' Set through BankAccountId before InitializeForm runs; an empty value makes InitializeForm
    ''' fall back to the preferred chequing account.
    ''' </summary>
    Private mstrDefaultBankAccountId As String

    Public Property OFX() As utlOFX
        Get
            OFX = mobjOFX
        End Get
        Set(value As utlOFX)
            mobjOFX = value
        End Set
    End Property

    ''' <summary>
    ''' Get reads the live account picker, while Set only stores a default that InitializeForm
    ''' applies, so setting it after initialization has no visible effect; Nothing is stored as an
    ''' empty string.
    ''' </summary>
    Public Property BankAccountId() As String
        Get
            Return bizBankAccount.AEValue
        End Get
        Set(value As String)
            If value Is Nothing Then
                mstrDefaultBankAccountId = String.Empty
            Else
                mstrDefaultBankAccountId = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' False while MaptoGrid rebuilds the grid, so callers and the click and key handlers can tell
    ''' when rows are complete.
    ''' </summary>
    Public ReadOnly Property DoneLoading() As Boolean
        Get
            DoneLoading = mblnGridLoaded
        End Get
    End Property

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        AESetupBase(Me)
        SetControls()
        SetGuiStrings()
        FormatGrid()
        Register()
        ' SetControls has already configured the account picker, so the value assigned here is
        ' accepted against the account search type.
        If mstrDefaultBankAccountId <> String.Empty Then
            bizBankAccount.AEValue = mstrDefaultBankAccountId
        Else
            bizBankAccount.AEValue = mgrGXPreferences.Settings.ChequingAccountID
        End If
        AESetupResize()
        Return True
    End Function

    Private Sub Register()
        ' The observer's delegate holds a reference to this form, so Unregister is called from
        ' FormClosing to stop refreshes reaching a closed form.
        AddHandler mgrGXObserver.GetObserver.Refresh, AddressOf Me.RefreshData
    End Sub

    Private Sub Unregister()
        RemoveHandler mgrGXObserver.GetObserver.Refresh, AddressOf Me.RefreshData
    End Sub

    Private Sub RefreshData(ByVal Sender As Object, ByVal Args As ObserverEventArgs)
        Try
            ' The observer passes its message code as Sender, so it is converted to the enum
            ' before the Select.
            Dim enmMessage As mgrGXObserver.enmObserverMessages = CInt(Sender)
            Select Case enmMessage
                Case mgrGXObserver.enmObserverMessages.iTransactionRecorded
                    UpdateGrid()
                    ' This handler acts only on iTransactionRecorded, so broadcasting
                    ' iBankStatementRefresh does not re-enter it.
                    mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iBankStatementRefresh)
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetControls()
        mcolNormal = SystemColors.Control
        mcolError = Drawing.Color.LightCoral
        btnBack.Enabled = False
        grpStatementInfo.Visible = False
        bizBankAccount.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableBankAndCreditCard, False)
        filImport.AESetup(utlMsg.GetString(-3445349, "", "", ""), utlMsg.GetString(1491089267, "", "", ""), prxFinance.LastBankStatementImportDirectory, False)
    End Sub

    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(-287004454, "", "", "")
        lblStep1Header.Text = utlMsg.GetString(-63896794, "", "", "")
        lblBankFile.Text = utlMsg.GetString(-1579668746, "", "", "")
        lblBankAccount.Text = utlMsg.GetString(2009111627, "", "", "")
        grpStatementInfo.Text = utlMsg.GetString(-1304041212, "", "", "")
        lblDateStartLabel.Text = utlMsg.GetString(-1602584488, "", "", "") ' shared message
        lblDateEndLabel.Text = utlMsg.GetString(-1213569403, "", "", "") ' shared message
        lblTransactionsLabel.Text = utlMsg.GetString(1628167413, "", "", "")
        lblBalanceLabel.Text = utlMsg.GetString(-48323868, "", "", "")
        btnBack.Text = utlMsg.GetString(-1375393776, "", "", "")
        btnNext.Text = utlMsg.GetString(-1341635938, "", "", "")
        btnClose.Text = utlMsg.GetString(-78056245, "", "", "")
    End Sub

    Private Sub FormatGrid()
        ' These named styles must exist before SetRowMatch looks them up by name.
        flxTransactions.Styles.Add("MATCH").BackColor = Drawing.Color.FromArgb(220, 220, 255)
        flxTransactions.Styles.Add("NOMATCH").BackColor = Drawing.Color.White
        With flxTransactions
            .agxInitializeGrid()
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ExtendLastCol = True
            ' Columns with width 0 and False hold row data used by the handlers but are not shown;
            ' the add order here defines the column indexes used through menmCols.
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "ActualTransactionId", 0, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "PossibleTransactionId", 0, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "CheckNo", 0, False)
            .agxAddCol(agxFlexGrid.meStyle.iDateReadOnly, utlMsg.GetString(2132856094, "", "", ""), 100, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(763860040, "", "", ""), 250, True)
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(-419255578, "", "", ""), 75, True)
            .agxAddCol(agxFlexGrid.meStyle.iHyperlink, utlMsg.GetString(-1915383728, "", "", ""), 75, True)
            .agxAddCol(agxFlexGrid.meStyle.iHyperlink, utlMsg.GetString(-424721342, "", "", ""), 75, True)
            .agxAddCol(agxFlexGrid.meStyle.iInteger, "ActionType", 0, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "Fitid", 0, False)
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            With .Rows(0)
                ' Doubles the header row height so the column captions have room for two lines.
                .HeightDisplay = .HeightDisplay * 2
            End With
        End With

    End Sub

    Private Sub SetRowMatch(ByVal intRow As Integer, ByVal strStyle As String)
        Dim objCellRange As C1.Win.C1FlexGrid.CellRange

        ' Covers every column of the row, from index 0 to Cols.Count - 1, so hidden columns take
        ' the style as well.
        objCellRange = flxTransactions.GetCellRange(intRow, 0, intRow, flxTransactions.Cols.Count - 1)
        objCellRange.Style = flxTransactions.Styles(strStyle)

    End Sub

    Private Sub MaptoGrid()
        Dim objTrans As clsOFXTransaction
        Dim intRow As Integer


        ' Clearing the flag first makes the click and key handlers ignore input until the rows
        ' below are complete.
        mblnGridLoaded = False
        flxTransactions.agxRedrawOff()
        flxTransactions.agxClearRows()
        ' Runs the match against the chosen account before the loop, because the loop reads
        ' ActualTransaction and PossibleTransaction set by it.
        mobjOFX.MatchTransactions(bizBankAccount.AEValue)

        For Each objTrans In mobjOFX.Transactions
            intRow = flxTransactions.agxAddRow()
            flxTransactions.Item(intRow, menmCols.iCheckNo) = objTrans.CheckNumber
            flxTransactions.Item(intRow, menmCols.iDate) = objTrans.TransDate
            flxTransactions.Item(intRow, menmCols.iDescription) = objTrans.VendorName
            flxTransactions.Item(intRow, menmCols.iAmount) = objTrans.Amount
            flxTransactions.Item(intRow, menmCols.iFitid) = objTrans.Fitid

            If Not objTrans.ActualTransaction Is Nothing Then
                flxTransactions.Item(intRow, menmCols.iActualTransID) = objTrans.ActualTransaction.TransactionID
                ' The link text is the audit number with a leading "#", for example "#1042" for
                ' audit number 1042.
                flxTransactions.Item(intRow, menmCols.iActualLink) = "#" & objTrans.ActualTransaction.AuditNumber.ToString
                ' A matched row stores 1 (iView), so clicking its link shows the recorded
                ' transaction rather than importing again.
                flxTransactions.Item(intRow, menmCols.iAction) = 1
                SetRowMatch(intRow, "MATCH")
            Else
                flxTransactions.Item(intRow, menmCols.iActualTransID) = String.Empty
                flxTransactions.Item(intRow, menmCols.iActualLink) = utlMsg.GetString(1660699418, "", "", "")
                ' An unmatched row stores 0 (iImport), so clicking its link opens the import form
                ' for this row.
                flxTransactions.Item(intRow, menmCols.iAction) = 0
            End If

            If Not objTrans.PossibleTransaction Is Nothing Then
                flxTransactions.Item(intRow, menmCols.iPossibleTransID) = objTrans.PossibleTransaction.TransactionID
                flxTransactions.Item(intRow, menmCols.iPossibleLink) = "#" & objTrans.PossibleTransaction.AuditNumber.ToString
            Else
                flxTransactions.Item(intRow, menmCols.iPossibleTransID) = String.Empty
                flxTransactions.Item(intRow, menmCols.iPossibleLink) = String.Empty
            End If

            intRow += 1
        Next objTrans
        ' Reapplies the last sort remembered by agxAfterSort, since clearing and refilling the
        ' rows loses the order.
        flxTransactions.Sort(mintSortOrder, mintSortColumn)
        flxTransactions.agxRedrawOn()
        flxTransactions.agxSelect(flxTransactions.agxFirstRow, menmCols.iDate, True)
        mblnGridLoaded = True
    End Sub

    Private Sub UpdateGrid()
        Dim intRow As Integer
        Dim intFirstRow As Integer
        Dim intLastRow As Integer

        If mobjOFX Is Nothing Then Exit Sub
        ' Rematches in place instead of rebuilding the grid, so the rows keep their order and the
        ' selection.
        mobjOFX.MatchTransactions(bizBankAccount.AEValue)
        flxTransactions.agxRedrawOff()
        intFirstRow = flxTransactions.agxFirstRow
        intLastRow = flxTransactions.agxLastRow
        For intRow = intFirstRow To intLastRow
            ' Rows are tied back to statement transactions by Fitid, not by position; a row whose
            ' Fitid is no longer found is left unchanged.
            Dim strFitid As String = flxTransactions.Item(intRow, menmCols.iFitid)
            Dim objTrans As clsOFXTransaction = mobjOFX.Transactions.Find(Function(x) x.Fitid = strFitid)
            If objTrans Is Nothing Then Continue For

            If Not objTrans.ActualTransaction Is Nothing Then
                If CStr(flxTransactions.Item(intRow, menmCols.iActualTransID)) <> objTrans.ActualTransaction.TransactionID Then
                    ' When the selected row has just gained a different match, the selection moves
                    ' down one row, unless it is the last row, so the user lands on the next
                    ' statement line.
                    If flxTransactions.Row = intRow And flxTransactions.Row < flxTransactions.agxLastRow Then
                        flxTransactions.Row += 1
                    End If
                End If
                flxTransactions.Item(intRow, menmCols.iActualTransID) = objTrans.ActualTransaction.TransactionID
                flxTransactions.Item(intRow, menmCols.iActualLink) = "#" & objTrans.ActualTransaction.AuditNumber.ToString
                flxTransactions.Item(intRow, menmCols.iAction) = 1
                ' Unlike MaptoGrid, this sets both MATCH and NOMATCH, because a row's match can
                ' change in either direction after the grid is loaded.
                SetRowMatch(intRow, "MATCH")
            Else
                flxTransactions.Item(intRow, menmCols.iActualTransID) = String.Empty
                flxTransactions.Item(intRow, menmCols.iActualLink) = utlMsg.GetString(1660699418, "", "", "")
                flxTransactions.Item(intRow, menmCols.iAction) = 0
                SetRowMatch(intRow, "NOMATCH")
            End If

            If Not objTrans.PossibleTransaction Is Nothing Then
                flxTransactions.Item(intRow, menmCols.iPossibleTransID) = objTrans.PossibleTransaction.TransactionID
                flxTransactions.Item(intRow, menmCols.iPossibleLink) = "#" & objTrans.PossibleTransaction.AuditNumber.ToString
            Else
                flxTransactions.Item(intRow, menmCols.iPossibleTransID) = String.Empty
                flxTransactions.Item(intRow, menmCols.iPossibleLink) = String.Empty
            End If
        Next intRow
        flxTransactions.agxRedrawOn()
    End Sub

    Private Function LoadObject() As Boolean
        ' Each file change replaces the previous parsed statement, and mblnFileLoaded is what
        ' ValidateStep checks before step 2.
        mobjOFX = New utlOFX
        mblnFileLoaded = mobjOFX.ReadFile(mstrOFXFile)

        If mblnFileLoaded Then
            filImport.BackColor = mcolNormal
            SetStatementInfo()
        Else
            ' A failed read colors the file picker with mcolError and hides the totals, so nothing
            ' from an earlier file stays on screen.
            filImport.BackColor = mcolError
            grpStatementInfo.Visible = False
        End If
    End Function

    Private Sub SetStatementInfo()
        grpStatementInfo.Visible = True
        lblDateStart.Text = mobjOFX.StatementStartDate.ToShortDateString
        lblDateEnd.Text = mobjOFX.StatementEndDate.ToShortDateString()
        lblTransactions.Text = mobjOFX.Transactions.Count.ToString
        ' Positive values use the first section and negatives appear in parentheses: -1234.5 shows
        ' as "(1,234.50)" and 0.5 as ".50", since "#" adds no leading zero.
        lblBalance.Text = mobjOFX.StatementBalance.ToString("##,###,###.00;(##,###,###.00)")
    End Sub

    Private Sub NextActionControl()
        Select Case mintStep
            Case menmSteps.iStep1
                btnBack.Enabled = True
                btnNext.Enabled = False
                mintStep = menmSteps.iStep2
                Me.tabMain.SelectedTab = Me.tbpStep2
                ' The grid is built only on entering step 2, so it uses the account that was
                ' selected when Next was pressed.
                RefreshGrid()
                If mobjOFX.DuplicateExactMatches Then
                    utlMsg.ShowMessage(1138744638, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
                End If
                ' Broadcast after the grid is built and any duplicate-match warning has been
                ' shown.
                mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iBankStatementLoaded)
        End Select
    End Sub

    Private Sub BackActionControl()
        Select Case mintStep
            Case menmSteps.iStep2
                btnBack.Enabled = False
                btnNext.Enabled = True
                mintStep = menmSteps.iStep1
                Me.tabMain.SelectedTab = Me.tbpStep1
        End Select
    End Sub

    Private Function ValidateStep() As Boolean
        Select Case mintStep
            Case menmSteps.iStep1
                ' Step 1 needs a file that parsed, a selected account, and both statement dates
                ' inside a fiscal year, with historical years counted; the first failure shows its
                ' message and stops.
                If Not mblnFileLoaded Then
                    utlMsg.ShowMessage(271724864, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
                    Return False
                End If
                If bizBankAccount.AEValue = String.Empty Then
                    utlMsg.ShowMessage(-2128869855, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
                    Return False
                End If
                If Not (mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(Me.OFX.StatementEndDate, True) And mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(Me.OFX.StatementStartDate, True)) Then
                    utlMsg.ShowMessage(1127473690, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
                    Return False
                End If
                'Confirm Bank Rec is not open
                If Not BankRecConfirmation() = Windows.Forms.DialogResult.No Then
                    Return True
                Else
                    Return False
                End If
        End Select

        ' Step 2 has no checks, so it always passes.
        Return True
    End Function

    Private Function BankRecConfirmation() As Windows.Forms.DialogResult
        Dim objForm As System.Windows.Forms.Form
        ' Reads Me.MdiParent, so the form must be shown as an MDI child; open reconciliation
        ' windows are found by form name.
        For Each objForm In Me.MdiParent.MdiChildren
            If objForm.Name = "frmBankReconcilliation" Then
                Return utlMsg.ShowConfirmation(206082707, "", "", "")
            End If
        Next
        Return Windows.Forms.DialogResult.Yes
    End Function

    Private Sub ViewTransaction(ByVal strTransactionId As String)
        Dim objRptTrans As New frmTransactionRptDlg
        Dim objTrans As clsGXTransactions

        Me.Cursor = Cursors.WaitCursor
        objTrans = mgrGXTransactions.GetByKey(strTransactionId)
        ' Builds the report without showing it, and the viewer opens only when the report produced
        ' content.
        objRptTrans.ShowReportQuiet(objTrans.AuditNumber, True)

        If objRptTrans.ReportViewer.HasContent Then
            objRptTrans.ReportViewer.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LaunchTransaction(ByVal intRow As Integer)
        Dim objMemTrans As clsGXMemorizedTransactions
        Dim strTransactionId As String
        Dim strCheckNum As String
        Dim datTransactionDate As Date
        Dim strMemo As String
        Dim decAmount As Decimal
        Dim strFitid As String

        strTransactionId = flxTransactions.Item(intRow, menmCols.iActualTransID)
        strCheckNum = flxTransactions.Item(intRow, menmCols.iCheckNo)
        ' The row values are converted back from the grid cells, so the date and amount columns
        ' must hold values that CDate and CDec accept.
        datTransactionDate = CDate(flxTransactions.Item(intRow, menmCols.iDate))
        strMemo = CStr(flxTransactions.Item(intRow, menmCols.iDescription))
        decAmount = CDec(flxTransactions.Item(intRow, menmCols.iAmount))
        strFitid = flxTransactions.Item(intRow, menmCols.iFitid)

        Me.Cursor = Cursors.WaitCursor
        objMemTrans = New clsGXMemorizedTransactions
        objMemTrans.BankAccountID = bizBankAccount.AEValue
        objMemTrans.TransactionDate = datTransactionDate
        objMemTrans.Description = strMemo
        ' The sign becomes the transaction type and the amount is stored positive: -45.20 gives
        ' Amount 45.20 with type "W", 45.20 gives type "D", and zero is treated as "W".
        objMemTrans.Amount = Math.Abs(decAmount)
        objMemTrans.MemorizedTransactionID = Guid.NewGuid.ToString
        ' Carrying the Fitid forward is what lets UpdateGrid find this row again once the
        ' transaction is recorded.
        objMemTrans.Fitid = strFitid
        If decAmount > 0D Then
            objMemTrans.TransactionType = "D"
        Else
            objMemTrans.TransactionType = "W"
        End If

        Dim objTransactionEdit As New frmTransactionEdit
        objTransactionEdit.MdiParent = Me.MdiParent
        objTransactionEdit.InitializeFormBankImport(objMemTrans)
        ' The edit form is opened without waiting, so this row is not changed here; it changes
        ' when an iTransactionRecorded message reaches RefreshData.
        objTransactionEdit.Show()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub RefreshGrid()
        ' Guards step 2 being reached without a parsed statement.
        If mobjOFX Is Nothing Then Exit Sub
        Call MaptoGrid()
    End Sub

    Private Sub ActionHandler(ByVal strID As String, ByVal intRow As Integer, ByVal intAction As menmActions)
        Select Case intAction
            Case menmActions.iImport
                LaunchTransaction(intRow)
            Case menmActions.iView
                ViewTransaction(strID)
            Case menmActions.iNoImport
                utlMsg.ShowMessage(-55900964, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Case menmActions.iNoView
                utlMsg.ShowMessage(-1897079668, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
        End Select

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        BackActionControl()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If ValidateStep() Then
            NextActionControl()
        End If
    End Sub

    Private Sub flxTransactions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxTransactions.Click
        Dim intAction As menmActions
        Dim strID As String

        If Not mblnGridLoaded Then Exit Sub
        With flxTransactions
            ' Row 0 is the header, so only data rows from 1 to Rows.Count - 1 react to clicks.
            If .MouseRow < 1 Or .MouseRow > .Rows.Count - 1 Then Exit Sub
            If .MouseCol = menmCols.iActualLink And .MouseRow > 0 Then
                strID = flxTransactions.Item(.MouseRow, menmCols.iActualTransID)
                ' The stored action chooses the behavior, for example 1 views the matched
                ' transaction and 0 opens the import form.
                intAction = DirectCast(flxTransactions.Item(.MouseRow, menmCols.iAction), menmActions)
                ActionHandler(strID, .MouseRow, intAction)
            End If

            If .MouseCol = menmCols.iPossibleLink And .MouseRow > 0 Then
                strID = flxTransactions.Item(.MouseRow, menmCols.iPossibleTransID)
                ' The possible-match link only ever views, and only when a candidate transaction
                ' ID is present.
                If strID <> String.Empty Then
                    ActionHandler(strID, .MouseRow, menmActions.iView)
                End If
            End If
        End With
    End Sub

    Private Sub flxTransactions_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles flxTransactions.KeyDown
        Dim intAction As menmActions
        Dim strID As String

        flxTransactions.Focus()
        If Not mblnGridLoaded Then Exit Sub
        ' Key value 13 is Enter, which acts on the selected row in the same way as clicking its
        ' actual-match link.
        If e.KeyValue = 13 Then
            With flxTransactions
                If .RowSel > 0 Then
                    strID = flxTransactions.Item(.RowSel, menmCols.iActualTransID)
                    intAction = DirectCast(flxTransactions.Item(.RowSel, menmCols.iAction), menmActions)
                    ActionHandler(strID, .RowSel, intAction)
                End If
            End With
        End If
    End Sub

    Private Sub flxTransactions_agxMouseMove(ByVal sender As Object, ByVal e As MouseHitEventArgs) Handles flxTransactions.agxMouseMove
        Dim objHitTest As C1.Win.C1FlexGrid.HitTestInfo = e.HitTest

        With objHitTest
            If .Type = C1.Win.C1FlexGrid.HitTestTypeEnum.Cell And .Row > 0 Then
                ' Shows a hand only over link cells holding text, so empty possible-match cells
                ' keep the default cursor.
                If .Column = menmCols.iActualLink AndAlso CStr(flxTransactions.Item(.Row, menmCols.iActualLink)) <> String.Empty Then
                    Windows.Forms.Cursor.Current = Cursors.Hand
                    Exit Sub
                End If
                If .Column = menmCols.iPossibleLink AndAlso CStr(flxTransactions.Item(.Row, menmCols.iPossibleLink)) <> String.Empty Then
                    Windows.Forms.Cursor.Current = Cursors.Hand
                    Exit Sub
                End If
            End If
        End With
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmTransactionImport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Unregister()
    End Sub

    Private Sub flxTransactions_agxAfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles flxTransactions.agxAfterSort
        ' Remembered so that MaptoGrid can restore the same order after the next rebuild.
        mintSortColumn = e.Col
        mintSortOrder = e.Order
    End Sub

    Private Sub filImport_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles filImport.AEModified
        mstrOFXFile = filImport.AEValue
        ' Saves the chosen folder so the next import's file picker starts there, before the file
        ' is parsed.
        prxFinance.LastBankStatementImportDirectory = filImport.AEGetDirectoryName

        LoadObject()
    End Sub

End Class
