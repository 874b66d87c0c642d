' Lets the user map each account to cash flow sections and choose two cash flow view preferences.
' Accounts load into a read-only grid. Selecting a row copies that account's section letters onto
' sixteen radio buttons, and each later change to those buttons writes the letters back to the
' selected account in memory. Sales and purchase buttons are linked by tag, and checking a
' single-section button clears the pairs (and the reverse). Two flags coordinate the events, and
' nothing is stored until Save hands the edited list and preferences to their managers.
Imports GARDENIA.Collections

Friend Class frmCashFlowSetup
    Inherits frmBase

    ''' <summary>
    ''' Grid rows are in the same order as this list, so grid row r (after the one fixed row) is
    ''' item r - 1.
    ''' </summary>
    Private mlstAccounts As List(Of clsGXAccounts)
    ''' <summary>
    ''' Account whose sections the radio buttons currently show and edit; set on each grid selection
    ''' change.
    ''' </summary>
    Private CurAcct As clsGXAccounts

    ''' <summary>
    ''' Maps each single-letter section code to its radio button; being sorted by key, enumeration
    ''' always runs in alphabetical code order.
    ''' </summary>
    Private mslsCheck As SortedList
    ''' <summary>
    ''' While False, button events do not write back to CurAcct and grid selection changes are
    ''' ignored.
    ''' </summary>
    Private bLoadingComplete As Boolean
    ''' <summary>
    ''' Guard set while a handler changes other buttons, so the CheckedChanged events those changes
    ''' raise do nothing.
    ''' </summary>
    Private bSuspendCheck As Boolean

    ''' <summary>
    ''' Column indices in the order FormatGrid adds the columns.
    ''' </summary>
    Private Enum Fields
        AcctNum
        Description
        Type
    End Enum

#Region "Form Events"

    Private Sub CashFlowSetup_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Kept False until setup ends, so events raised while filling controls do not edit
        ' accounts.
        bLoadingComplete = False
        AESetupBase(Me)
        SetGUIStrings()
        InitialSetup()
        mlstAccounts = mgrGXAccounts.GetAllAccounts
        FormatGrid()
        FillGrid(mlstAccounts)
        FillViewTab()

        AESetupResize()
        bLoadingComplete = True
    End Sub

    Private Sub InitialSetup()
        mslsCheck = New SortedList(16)
        mslsCheck.Add("B", rdbCashOnHand)
        mslsCheck.Add("C", rdbIncome)
        mslsCheck.Add("D", rdbGeneralAssetSales)
        mslsCheck.Add("E", rdbCapitalAssetSales)
        mslsCheck.Add("F", rdbLoanAdditions)
        mslsCheck.Add("G", rdbDebtLiabilityIncreases)
        mslsCheck.Add("H", rdbEquityInflows)
        mslsCheck.Add("I", rdbPersonalAdvances)
        mslsCheck.Add("M", rdbExpenses)
        mslsCheck.Add("N", rdbGeneralAssetPurchases)
        mslsCheck.Add("O", rdbCapitalAssetPurchases)
        mslsCheck.Add("P", rdbLoanPayments)
        mslsCheck.Add("Q", rdbDebtLiabilityDecreases)
        mslsCheck.Add("R", rdbEquityOutflows)
        mslsCheck.Add("S", rdbPersonalDrawings)
        mslsCheck.Add("X", rdbInventory)

        ' Stays disabled until a non-header account is selected in the grid.
        grpSections.Enabled = False
    End Sub

    Private Sub FormatGrid()
        With agxAccounts
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetFixedRows(1)
            ' One fixed header row and no data rows; FillGrid adds one row per account.
            .agxSetRowCount(0)
            .agxExtendLastCol = True

            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-1291217428, "", "", ""), 75, True)       '"Account Num"
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-1367387509, "", "", ""), 150, True)     '"Description"
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(542288171, "", "", ""), 110, True)        'Type
        End With

    End Sub

    Private Sub FillGrid(lstAccounts As List(Of clsGXAccounts))
        Dim iRow As Integer

        ' Keeps the list used for row lookups in step with what the grid shows.
        mlstAccounts = lstAccounts

        With agxAccounts
            ' The flag is False only around the clear, so selection changes caused by removing
            ' rows are ignored.
            bLoadingComplete = False
            .BeginUpdate()
            .agxClearRows()
            bLoadingComplete = True

            For Each Acct As clsGXAccounts In lstAccounts
                iRow = .agxAddRow
                ' Rows with class code "S" show no account number and a description built as
                ' sub-number, ". ", description, e.g. sub 2 and "Fuel" give "2. Fuel".
                If Not Acct.ClassCode = "S" Then
                    .Item(iRow, Fields.AcctNum) = Acct.AccountNumberString
                    .Item(iRow, Fields.Description) = Acct.AccountString
                Else
                    .Item(iRow, Fields.AcctNum) = String.Empty
                    .Item(iRow, Fields.Description) = Acct.AccountNumberSub & ". " & Acct.Description
                End If

                .Item(iRow, Fields.Type) = mgrGXStatic.StText(mgrGXStatic.genmSStatic.AccountType, Acct.TypeCode)
            Next

            .EndUpdate()
        End With
    End Sub

    Private Sub FillViewTab()
        ' Each preference sets both buttons of its show/hide pair, so exactly one of them is
        ' checked.
        Dim Pref As clsGXPreferences = mgrGXPreferences.Settings

        With Pref
            rdbShowLastYear.Checked = .ShowCashFlowLastYearColumn
            rdbHideLastYear.Checked = Not .ShowCashFlowLastYearColumn
            rdbShowInventory.Checked = .ShowCashFlowInventoryRows
            rdbHideInventory.Checked = Not .ShowCashFlowInventoryRows
        End With
    End Sub

    Private Sub cflxAccounts_AfterSelChange(sender As Object, e As C1.Win.C1FlexGrid.RangeEventArgs) Handles agxAccounts.AfterSelChange
        If bLoadingComplete = True Then
            ' clear all radio buttons
            Dim I As Integer
            ' Turned off while the buttons are reset, so clearing and rechecking them does not
            ' rewrite the account's stored sections.
            bLoadingComplete = False
            For I = 0 To mslsCheck.Count - 1 Step 1
                CType(mslsCheck.GetByIndex(I), RadioButton).Checked = False
            Next

            ' set selected acct footer settings
            CurAcct = mlstAccounts(agxAccounts.Row - 1)

            ' Header accounts keep their sections but cannot be edited, so the buttons stay
            ' cleared and disabled.
            If CurAcct.ClassCode = "H" Then   'header row, disable radio buttons
                grpSections.Enabled = False
            Else    'selected acct type
                grpSections.Enabled = True
                Dim strData As String = CurAcct.CashFlowSections.Trim()
                For I = 0 To strData.Length - 1 Step 1
                    ' Checks one button per stored letter; e.g. "DN" checks General Asset Sales
                    ' and General Asset Purchases.
                    CType(mslsCheck(strData(I).ToString()), RadioButton).Checked = True
                Next
            End If
            bLoadingComplete = True
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the section string from the checked buttons and stores it on the selected account,
    ''' skipping header ("H") and "T" accounts.
    ''' </summary>
    Private Sub UpdateCashflowSections()
        Dim strData As New Text.StringBuilder
        Dim dictEnum As IDictionaryEnumerator = mslsCheck.GetEnumerator
        While dictEnum.MoveNext
            ' Keys come out in sorted order, so the result is alphabetical, e.g. "DN" rather than
            ' "ND".
            If CType(dictEnum.Value, RadioButton).Checked Then strData.Append(dictEnum.Key)
        End While

        If Not CurAcct.ClassCode = "H" Then
            If Not CurAcct.ClassCode = "T" Then
                CurAcct.CashFlowSections = strData.ToString
            End If
        End If
    End Sub

#End Region

#Region "Save/Cancel/Update"

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' The list holds every edit made since the form opened, so all changed accounts are passed
        ' in one call.
        mgrGXCashFlow.UpdateCashflowAccounts(mlstAccounts)

        ' Now handle preferences
        Dim Pref As clsGXPreferences = mgrGXPreferences.Settings
        Pref.ShowCashFlowLastYearColumn = rdbShowLastYear.Checked
        Pref.ShowCashFlowInventoryRows = rdbShowInventory.Checked

        ' Only the two view settings change here; the rest of the preferences object goes back as
        ' it was read.
        mgrGXPreferences.UpdatePreferences(Pref, False)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnResetDefaults_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnResetDefaults.Click
        Dim lstAccounts As New List(Of clsGXAccounts)
        Dim row As Integer = agxAccounts.Row

        ' Points at the form's own list, so defaults are applied to the accounts being edited, not
        ' to an empty list.
        lstAccounts = mlstAccounts
        mgrGXCashFlow.SetSetupDefaults(lstAccounts)

        FillGrid(lstAccounts)
        ' Restores the highlighted row after the grid is refilled.
        agxAccounts.Row = row
    End Sub

#End Region

#Region "Cash Flow Mapping"

    Private Sub SetGUIStrings()
        ' Every caption comes from the message table by id; the trailing comments show the English
        ' text.
        Text = utlMsg.GetString(-1720425825, "", "", "")                        '"Cash Flow Setup"

        btnCancel.Text = utlMsg.GetString(-201403151, "", "", "")               '"&Cancel"
        btnResetDefaults.Text = utlMsg.GetString(-1136352902, "", "", "")       '"&Reset Defaults"
        btnSave.Text = utlMsg.GetString(820219516, "", "", "")                  '"&Save"

        rdbCapitalAssetPurchases.Text = utlMsg.GetString(835495973, "", "", "")     '"Capital Asset Purchases"
        rdbCapitalAssetSales.Text = utlMsg.GetString(-1827263183, "", "", "")       '"Capital Asset Sales"
        rdbCashOnHand.Text = utlMsg.GetString(1939519686, "", "", "")               '"Cash on Hand"
        rdbDebtLiabilityDecreases.Text = utlMsg.GetString(-1987538348, "", "", "")  '"Debt Liability Decreases"
        rdbDebtLiabilityIncreases.Text = utlMsg.GetString(109191872, "", "", "")    '"Debt Liability Increases"
        rdbEquityInflows.Text = utlMsg.GetString(1301158018, "", "", "")            '"Equity Inflows"
        rdbEquityOutflows.Text = utlMsg.GetString(-1133337131, "", "", "")          '"Equity Outflows"
        rdbExpenses.Text = utlMsg.GetString(-1917161316, "", "", "")                '"Expenses"
        rdbGeneralAssetPurchases.Text = utlMsg.GetString(-2088383543, "", "", "")   '"General Asset Purchases"
        rdbGeneralAssetSales.Text = utlMsg.GetString(-1222572595, "", "", "")       '"General Asset Sales"
        rdbIncome.Text = utlMsg.GetString(-2054254238, "", "", "")                  '"Income"
        rdbInventory.Text = utlMsg.GetString(-1168631163, "", "", "")               '"Inventory"
        rdbLoanAdditions.Text = utlMsg.GetString(-1361573312, "", "", "")           '"Loan Additions"
        rdbLoanPayments.Text = utlMsg.GetString(898370960, "", "", "")              '"Loan Payments"
        rdbPersonalAdvances.Text = utlMsg.GetString(1740768990, "", "", "")         '"Personal Advances"
        rdbPersonalDrawings.Text = utlMsg.GetString(1922548970, "", "", "")         '"Personal Drawings"

        grpLastYearColumn.Text = utlMsg.GetString(-781288711, "", "", "")           '"Last Year Column"
        grpInventoryRows.Text = utlMsg.GetString(793010589, "", "", "")             '"Inventory Rows"

        lblAcctMappingDescription.Text = utlMsg.GetString(1111407712, "", "", "")   '"Please check the cash flow sections that the highlighted account should be placed."
        lblLastYearColumn.Text = utlMsg.GetString(-1585377220, "", "", "")
        lblInventoryRows.Text = utlMsg.GetString(-794456700, "", "", "")

        rdbHideInventory.Text = utlMsg.GetString(1082569921, "", "", "")            '"Hide the Inventory rows in projected mode"
        rdbHideLastYear.Text = utlMsg.GetString(-323510948, "", "", "")             '"Hide the LastYear column"
        rdbShowInventory.Text = utlMsg.GetString(1044669616, "", "", "")            '"Show the Inventory rows in projected mode"
        rdbShowLastYear.Text = utlMsg.GetString(-625947027, "", "", "")             '"Show the LastYear column"

        tbpAcctMappings.Text = utlMsg.GetString(-785143005, "", "", "")             '"Account Mappings"
        tbpView.Text = utlMsg.GetString(991857110, "", "", "")                      '"View"

        grpSections.agxText = utlMsg.GetString(1885906394, "", "", "")              '"Cash Flow Sections"
        btnClearSections.Text = utlMsg.GetString(-567869914, "", "", "")            '"Clear Cash Flow Sections"
    End Sub

    ''' <summary>
    ''' Handles the six buttons that stand alone: checking one clears all ten paired buttons, and
    ''' any change is saved to the account once loading is complete.
    ''' </summary>
    Private Sub Singleton_CheckedChanged(sender As Object, e As EventArgs) Handles rdbCashOnHand.CheckedChanged, rdbIncome.CheckedChanged, rdbExpenses.CheckedChanged, rdbPersonalAdvances.CheckedChanged, rdbPersonalDrawings.CheckedChanged, rdbInventory.CheckedChanged
        If Not bSuspendCheck Then
            If CType(sender, RadioButton).Checked Then
                ' Set before clearing the pairs so their own CheckedChanged handlers return at
                ' once instead of re-entering.
                bSuspendCheck = True
                UnselectPairings()
            End If

            ' Runs on uncheck as well as check, so clearing a button also removes its letter from
            ' the account.
            If bLoadingComplete Then
                UpdateCashflowSections()
            End If

            bSuspendCheck = False
        End If   'outer if
    End Sub

    ''' <summary>
    ''' Checking a sales-side button clears the single-section buttons and checks the purchase
    ''' button with the same Tag, so the two are always selected together.
    ''' </summary>
    Private Sub SalesPair_CheckedChanged(sender As Object, e As EventArgs) Handles rdbEquityInflows.CheckedChanged, rdbGeneralAssetSales.CheckedChanged, rdbLoanAdditions.CheckedChanged, rdbDebtLiabilityIncreases.CheckedChanged, rdbCapitalAssetSales.CheckedChanged
        If Not bSuspendCheck Then
            Dim rdbSource As RadioButton = CType(sender, RadioButton)
            If rdbSource.Checked Then
                bSuspendCheck = True
                UnselectSingletons()
                ' Every control in grpPurchases is cast to RadioButton, and Tags are compared as
                ' strings.
                For Each rdbTarget As RadioButton In grpPurchases.Controls
                    If CStr(rdbTarget.Tag) = CStr(rdbSource.Tag) Then
                        rdbTarget.Checked = True
                    End If
                Next
            End If

            If bLoadingComplete Then
                UpdateCashflowSections()
            End If

            ' Reset in all paths inside the outer If, so later clicks are handled normally.
            bSuspendCheck = False
        End If   'outer if
    End Sub

    ''' <summary>
    ''' Mirror of SalesPair_CheckedChanged: a purchase-side button checks its sales partner in
    ''' grpSales by matching Tag.
    ''' </summary>
    Private Sub PurchasePair_CheckedChanged(sender As Object, e As EventArgs) Handles rdbEquityOutflows.CheckedChanged, rdbGeneralAssetPurchases.CheckedChanged, rdbLoanPayments.CheckedChanged, rdbDebtLiabilityDecreases.CheckedChanged, rdbCapitalAssetPurchases.CheckedChanged
        If Not bSuspendCheck Then
            Dim rdbSource As RadioButton = CType(sender, RadioButton)
            If rdbSource.Checked Then
                bSuspendCheck = True
                UnselectSingletons()
                For Each rdbTarget As RadioButton In grpSales.Controls
                    If CStr(rdbTarget.Tag) = CStr(rdbSource.Tag) Then
                        rdbTarget.Checked = True
                    End If
                Next
            End If

            If bLoadingComplete Then
                UpdateCashflowSections()
            End If

            bSuspendCheck = False
        End If
    End Sub

    ''' <summary>
    ''' Called with bSuspendCheck set by the pair handlers, so these unchecks do not trigger further
    ''' pairing.
    ''' </summary>
    Private Sub UnselectSingletons()
        rdbCashOnHand.Checked = False
        rdbIncome.Checked = False
        rdbPersonalAdvances.Checked = False
        rdbExpenses.Checked = False
        rdbPersonalDrawings.Checked = False
        rdbInventory.Checked = False
    End Sub

    Private Sub UnselectPairings()
        rdbGeneralAssetPurchases.Checked = False
        rdbGeneralAssetSales.Checked = False
        rdbCapitalAssetPurchases.Checked = False
        rdbCapitalAssetSales.Checked = False
        rdbDebtLiabilityIncreases.Checked = False
        rdbDebtLiabilityDecreases.Checked = False
        rdbLoanAdditions.Checked = False
        rdbLoanPayments.Checked = False
        rdbEquityInflows.Checked = False
        rdbEquityOutflows.Checked = False
    End Sub

    ''' <summary>
    ''' With loading complete, each uncheck fires a handler that rewrites the account, so the
    ''' selected account ends with an empty section string.
    ''' </summary>
    Private Sub btnClearSections_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearSections.Click
        UnselectPairings()
        UnselectSingletons()
    End Sub

#End Region

End Class
