''' <summary>
''' The chart of accounts: lists every account with its category and balance, and adds, edits,
''' deletes and renumbers accounts through frmGXAccountEdit, frmAccountRenumber and mgrGXAccounts.
''' </summary>
Friend Class frmGXAccountList
    Implements IAEForm

    ''' <summary>
    ''' The values are grid column indexes. FormatGrid must add columns in exactly this order.
    ''' </summary>
    Private Enum menmCols
        AccountID
        AccountNumber
        ClassCode
        FilterSearch
        FilterSearchAccount
        AccountNumberBase
        Description
        Category
        Balance
    End Enum

    Private mdicBalances As Dictionary(Of String, clsGXAccountBalance)
    Private mlstAccounts As List(Of clsGXAccounts)
    Private mblnYERestrict As Boolean = False
    Private mblnInitialized As Boolean = False

#Region "Form Setup"

    ''' <summary>
    ''' Also run on Load, since the Setup menu opens the form with ShowDialog alone.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        If mblnInitialized Then Return True

        Try
            AESetupBase(Me)
            ' The hidden FilterSearch and FilterSearchAccount columns hold the text the search box
            ' matches against.
            flxMain.agxSetFilter(lblFilter, txtFilter, menmCols.FilterSearch, menmCols.FilterSearchAccount)
            SetGuiStrings()
            FormatGrid()
            EnableYearEnd()
            RefreshData()
            AESetupResize()
            mblnInitialized = True

        Catch ex As Exception
            glbError.SetError(ex, -1, Me.Name, "", "")
            Return False
        End Try

        Return True

    End Function

    Private Sub frmGXAccountList_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If Not InitializeForm() Then
            glbError.ShowError()
            Me.Close()
        End If
    End Sub

    Private Sub frmGXAccountList_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' The search box gets focus so typing filters the list right away.
        txtFilter.Focus()
    End Sub

    Private Sub SetGuiStrings()
        ' The Setup menu's caption, without its accelerator and ellipsis.
        Me.Text = Replace(Replace(utlMsg.GetString(626041192, "", "", ""), "&", ""), "...", "")
        btnAdd.Text = utlMsg.GetString(utlMsgBase.Common.ButtonAdd, "", "", "")
        btnEdit.Text = utlMsg.GetString(utlMsgBase.Common.ButtonEdit, "", "", "")
        btnDelete.Text = utlMsg.GetString(utlMsgBase.Common.ButtonDelete, "", "", "") & "..."
        ' The renumber dialog's caption.
        btnRenumber.Text = utlMsg.GetString(1075781244, "", "", "") & "..."
        btnClose.Text = utlMsg.GetString(utlMsgBase.Common.ButtonClose, "", "", "")
    End Sub

    ''' <summary>
    ''' The accountant's copy, and a client file past its dividing date, keep every account: delete
    ''' and renumber stay off there (the edit form makes itself read-only for the accountant).
    ''' </summary>
    Private Sub EnableYearEnd()
        Select Case mgrGXSystemSettings.Settings.ApplicationMode
            Case mgrGXStatic.genmApplicationMode.Accountant, mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
                mblnYERestrict = True
        End Select
    End Sub

    Private Sub FormatGrid()

        With flxMain
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetRowCount(0)
            .agxExtendLastCol() = True
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row

            ' The first five columns are hidden and hold the ID, sort and search data.
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False) 'menmCols.AccountID
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False) 'menmCols.AccountNumber
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False) 'menmCols.ClassCode
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False) 'menmCols.FilterSearch
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False) 'menmCols.FilterSearchAccount

            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(utlMsgBase.Accounts.AccountListColumnHeaderAcctNo, "", "", ""), 65, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(utlMsgBase.Accounts.AccountListColumnHeaderDescription, "", "", ""), 250, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(utlMsgBase.Accounts.AccountListColumnHeaderCategory, "", "", ""), 100, True)
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(utlMsgBase.Accounts.AccountListColumnHeaderBalance, "", "", ""), 100, True)
        End With

    End Sub

#End Region

#Region "Grid"

    ''' <summary>
    ''' Reloads the accounts and their balances, then selects strAccountID (or, when it is empty,
    ''' the account that was selected before).
    ''' </summary>
    Public Sub RefreshData(Optional ByVal strAccountID As String = "")

        If strAccountID = String.Empty AndAlso flxMain.agxGetFilterRows > 0 AndAlso flxMain.Row >= flxMain.agxFirstRow Then
            strAccountID = CStr(flxMain.Item(flxMain.Row, menmCols.AccountID))
        End If

        mdicBalances = mgrGXBalances.GetAccountBalances()
        mlstAccounts = mgrGXAccounts.GetAllAccounts().OrderBy(Function(x) x.AccountNumber).ToList()

        flxMain.agxRedrawOff()
        flxMain.agxClearRows()
        For Each objA As clsGXAccounts In mlstAccounts
            flxMain.agxAddRow()
            FillGrid(flxMain.agxLastRow, objA)
        Next
        flxMain.agxRedrawOn()

        flxMain.agxSelect(0, 0, False)
        flxMain.agxApplyFilter()

        If strAccountID <> String.Empty Then
            For intRow As Integer = flxMain.agxFirstRow To flxMain.agxLastRow
                If CStr(flxMain.Item(intRow, menmCols.AccountID)) = strAccountID Then
                    flxMain.agxSelect(intRow, menmCols.Description, True)
                    Exit For
                End If
            Next
        End If

        Enable()

    End Sub

    Private Sub FillGrid(intRow As Integer, obj As clsGXAccounts)
        Dim decBalance As Decimal = 0

        ' An account with no balance entry shows 0.
        If mdicBalances.ContainsKey(obj.AccountID) Then decBalance = mdicBalances(obj.AccountID).Balance

        flxMain.Item(intRow, menmCols.AccountID) = obj.AccountID
        flxMain.Item(intRow, menmCols.AccountNumber) = obj.AccountNumber.ToString
        flxMain.Item(intRow, menmCols.ClassCode) = obj.ClassCode
        flxMain.Item(intRow, menmCols.FilterSearch) = obj.GetFilterString(decBalance)
        flxMain.Item(intRow, menmCols.FilterSearchAccount) = obj.GetFilterStringAccountNumber

        ' A sub-account leaves the number blank and puts "n. " in front of its description, as in
        ' the account picker.
        flxMain.Item(intRow, menmCols.AccountNumberBase) = CStr(IIf(obj.AccountNumberSub = 0, obj.AccountNumberBase.ToString(), ""))
        flxMain.Item(intRow, menmCols.Description) = CStr(IIf(obj.AccountNumberSub = 0, "", obj.AccountNumberSub.ToString + ". ")) + obj.DescriptionWithMandatory

        flxMain.Item(intRow, menmCols.Category) = mgrGXStatic.StText(mgrGXStatic.genmIStatic.AccountCategory, CInt(obj.AccountCategory))
        ' Header rows show no balance.
        flxMain.Item(intRow, menmCols.Balance) = CStr(IIf(obj.ClassCode = "H", "", CStr(decBalance)))

    End Sub

    Private Sub Enable()
        Dim blnRows As Boolean = flxMain.agxGetFilterRows > 0
        btnEdit.Enabled = blnRows
        btnDelete.Enabled = blnRows And Not mblnYERestrict
        btnRenumber.Enabled = blnRows And Not mblnYERestrict
    End Sub

    ''' <summary>
    ''' The account of the current row, read again from the data file; Nothing when no row shows.
    ''' </summary>
    Private Function CurrentAccount() As clsGXAccounts
        If flxMain.agxGetFilterRows = 0 OrElse flxMain.Row < flxMain.agxFirstRow Then Return Nothing
        Return mgrGXAccounts.GetAccount(CStr(flxMain.Item(flxMain.Row, menmCols.AccountID)))
    End Function

#End Region

#Region "Actions"

    Private Sub Add()

        ' The user picks the category first; cancelling that abandons the add.
        Dim frmAccountCategory As New frmAccountCategorySelect
        If frmAccountCategory.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim frm As New frmGXAccountEdit
        frm.AccountCategory = frmAccountCategory.Category
        ' The current row's number is offered as the starting account number when it is of the
        ' chosen category.
        Dim objCurrent As clsGXAccounts = CurrentAccount()
        If objCurrent IsNot Nothing AndAlso objCurrent.AccountCategory = frmAccountCategory.Category Then
            frm.AccountNumber = objCurrent.AccountNumber
        End If

        If frm.ShowDialog() = DialogResult.OK Then
            RefreshData(frm.Account.AccountID)
        End If

    End Sub

    Private Sub Edit()

        Dim objAccount As clsGXAccounts = CurrentAccount()
        If objAccount Is Nothing Then Exit Sub

        Dim frm As New frmGXAccountEdit
        frm.Account = objAccount
        If frm.ShowDialog() = DialogResult.OK Then
            RefreshData(objAccount.AccountID)
        End If

    End Sub

    Private Sub Delete()

        Dim objAccount As clsGXAccounts = CurrentAccount()
        If objAccount Is Nothing Then Exit Sub

        ' A primary account goes together with its sub-accounts, after its own warning.
        Dim lstSubs As List(Of clsGXAccounts) = mgrGXAccounts.GetSubAccounts(objAccount)
        Dim intMessage As Integer = utlMsgBase.Accounts.ConfirmDelete
        If lstSubs IsNot Nothing AndAlso lstSubs.Count > 0 Then
            intMessage = utlMsgBase.Accounts.ConfirmDeleteAllSubs
        Else
            lstSubs = Nothing
        End If

        If utlMsg.ShowConfirmation(intMessage, objAccount.AccountString, "", "") = DialogResult.Yes Then
            If Not mgrGXAccounts.DeleteAccount(objAccount, lstSubs) Then
                glbError.ShowError()
                Exit Sub
            End If
            RefreshData()
        End If

    End Sub

    Private Sub Renumber()

        Dim objAccount As clsGXAccounts = CurrentAccount()
        If objAccount Is Nothing Then Exit Sub

        Dim frm As New frmAccountRenumber
        If Not frm.InitializeForm(objAccount) Then
            glbError.ShowError()
            Exit Sub
        End If

        ' The renumber itself is saved by the dialog when it closes with OK.
        If frm.ShowDialog() = DialogResult.OK Then
            RefreshData(objAccount.AccountID)
        End If

    End Sub

#End Region

#Region "Control Events"

    Private Sub flxMain_agxAfterFilter() Handles flxMain.agxAfterFilter
        Enable()
    End Sub

    Private Sub flxMain_DoubleClick(sender As Object, e As System.EventArgs) Handles flxMain.DoubleClick
        Edit()
    End Sub

    Private Sub flxMain_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles flxMain.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled stops the grid from acting on Enter itself.
            e.Handled = True
            Edit()
        End If
    End Sub

    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        Add()
        flxMain.Focus()
    End Sub

    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        Edit()
        flxMain.Focus()
    End Sub

    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        Delete()
        flxMain.Focus()
    End Sub

    Private Sub btnRenumber_Click(sender As System.Object, e As System.EventArgs) Handles btnRenumber.Click
        Renumber()
        flxMain.Focus()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

End Class
