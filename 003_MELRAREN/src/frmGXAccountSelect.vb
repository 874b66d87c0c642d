''' <summary>
''' A modal picker that lists active ledger accounts in a filterable grid and hands the chosen one
''' back through the Account property. Each ShowDialog variant sets the posting option, any type and
''' category restriction, the account list and the caption text, and then calls the base ShowDialog.
''' Load then builds the columns and fills one row per account, taking balances from a dictionary
''' read when the form is created. Selecting a row fetches the account and closes with OK, and
''' Closing can block that close for a non-postable account. Load reads the list these variants set,
''' so one of them must run first.
''' </summary>
Friend Class frmGXAccountSelect

    ''' <summary>
    ''' Member order must match the order of the agxAddCol calls in FormatGrid, because each value
    ''' is used as a grid column index. The first six columns are hidden and hold the ID, search and
    ''' filter values.
    ''' </summary>
    Private Enum menmCols
        AccountID
        AccountNumber
        AccountNumberSearch
        ClassCode
        FilterSearch
        FilterSearchAccount
        AccountNumberBase
        Description
        Category
        Balance
    End Enum

    ''' <summary>
    ''' Read once when the form is constructed and keyed by AccountID. An account with no entry
    ''' shows a zero balance.
    ''' </summary>
    Private mdicBalances As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetAccountBalances()

    Private mlstAccounts As List(Of clsGXAccounts)
    Private mobjAccount As clsGXAccounts
    ''' <summary>
    ''' Decides whether Closing checks that the picked account is postable.
    ''' </summary>
    Private mintOption As mgrGXStatic.genmPostable
    Private mblnCategoryRestrict As Boolean
    ''' <summary>
    ''' Stays 0 unless a type-restricted variant sets it, and 0 makes Add ask for a category first.
    ''' </summary>
    Private mintCategory As Integer
    Private mblnTypeCodeRestrict As Boolean
    Private mstrTypeCode As String
    Private mstrCaption As String
    Private mstrMessage As String
    ''' <summary>
    ''' Only ShowDialogCommodity sets this, switching FillGrid to show the full account number
    ''' string.
    ''' </summary>
    Private mblnShowFullAcctNo As Boolean

    ''' <summary>
    ''' The caption names the number range. The option is All, so Closing does no postability check,
    ''' and the Add button is hidden.
    ''' </summary>
    Public Overloads Function ShowDialog(intAccountNumberMin As Integer, intAccountNumberMax As Integer) As DialogResult

        mintOption = mgrGXStatic.genmPostable.All
        mlstAccounts = mgrGXAccounts.GetActiveAccounts(intAccountNumberMin, intAccountNumberMax)
        mstrCaption = utlMsg.GetString(-581205356, "", "", "") + " - " + mgrGXAccounts.GetFormattedAccountNumber(intAccountNumberMin) + " " + utlMsg.GetString(984878585, "", "", "") + " " + mgrGXAccounts.GetFormattedAccountNumber(intAccountNumberMax)
        mstrMessage = utlMsg.GetString(1322289058, "", "", "")
        btnAdd.Visible = False

        ShowDialog = MyBase.ShowDialog()

    End Function
    ''' <summary>
    ''' Same range restriction, but the option also filters the list and picks the captions.
    ''' </summary>
    Public Overloads Function ShowDialog(intAccountNumberMin As Integer, intAccountNumberMax As Integer, intOption As mgrGXStatic.genmPostable) As DialogResult

        mintOption = intOption
        mlstAccounts = mgrGXAccounts.GetActiveAccounts(intAccountNumberMin, intAccountNumberMax, intOption)
        SetCaptions(intOption)
        btnAdd.Visible = False

        ShowDialog = MyBase.ShowDialog()

    End Function

    ''' <summary>
    ''' Add stays visible here, and because mintCategory is 0 it prompts for a category.
    ''' </summary>
    Public Overloads Function ShowDialog(intOption As mgrGXStatic.genmPostable) As DialogResult

        mintOption = intOption
        mlstAccounts = mgrGXAccounts.GetActiveAccounts(intOption)
        SetCaptions(intOption)

        ShowDialog = MyBase.ShowDialog()

    End Function

    ''' <summary>
    ''' The category is derived from the type, so Add gives the edit form both values without
    ''' prompting unless that lookup returns 0.
    ''' </summary>
    Public Overloads Function ShowDialog(strTypeCode As String, intOption As mgrGXStatic.genmPostable) As DialogResult

        mintOption = intOption
        mblnTypeCodeRestrict = True
        mstrTypeCode = strTypeCode
        mblnCategoryRestrict = True
        mintCategory = mgrGXAccounts.GetCategoryForType(strTypeCode)
        mlstAccounts = mgrGXAccounts.GetActiveAccounts(strTypeCode, intOption)
        SetCaptions(intOption)
        ' Must follow SetCaptions, which assigns the caption outright rather than appending to it.
        mstrCaption += " - " + mgrGXStatic.StText(mgrGXStatic.genmSStatic.AccountType, strTypeCode)

        ShowDialog = MyBase.ShowDialog()

    End Function
    ''' <summary>
    ''' The list comes from GetActiveAccountsBookValue with no option argument. UserPostable still
    ''' makes Closing reject a non-postable pick.
    ''' </summary>
    Public Overloads Function ShowDialogCapitalAssetSale() As DialogResult

        mintOption = mgrGXStatic.genmPostable.UserPostable
        mblnTypeCodeRestrict = True
        mstrTypeCode = "C"
        mblnCategoryRestrict = True
        mintCategory = mgrGXAccounts.GetCategoryForType("C")
        mlstAccounts = mgrGXAccounts.GetActiveAccountsBookValue()
        SetCaptions(mgrGXStatic.genmPostable.UserPostable)
        mstrCaption += " - " + mgrGXStatic.StText(mgrGXStatic.genmSStatic.AccountType, "C")
        ShowDialogCapitalAssetSale = MyBase.ShowDialog()

    End Function

    ''' <summary>
    ''' Type "B" accounts are loaded first and "R" accounts are appended after them without
    ''' re-sorting, so the grid shows all B rows before the R rows. Category and Add type code come
    ''' from "B" only.
    ''' </summary>
    Public Overloads Function ShowDialogBankAndCC(intOption As mgrGXStatic.genmPostable) As DialogResult

        mintOption = intOption
        mblnTypeCodeRestrict = True
        mstrTypeCode = "B"
        mblnCategoryRestrict = True
        mintCategory = mgrGXAccounts.GetCategoryForType("B")
        mlstAccounts = mgrGXAccounts.GetActiveAccounts("B", intOption)
        For Each objA As clsGXAccounts In mgrGXAccounts.GetActiveAccounts("R", intOption)
            mlstAccounts.Add(objA)
        Next
        SetCaptions(intOption)
        mstrCaption += " - " + mgrGXStatic.StText(mgrGXStatic.genmSStatic.AccountType, "B")

        ShowDialogBankAndCC = MyBase.ShowDialog()

    End Function

    ''' <summary>
    ''' Like the type overload, but the account whose ID is passed is left out of the list.
    ''' </summary>
    Public Overloads Function ShowDialog(strTypeCode As String, intOption As mgrGXStatic.genmPostable, strAccountIDToExclude As String) As DialogResult

        mintOption = intOption
        mblnTypeCodeRestrict = True
        mstrTypeCode = strTypeCode
        mblnCategoryRestrict = True
        mintCategory = mgrGXAccounts.GetCategoryForType(strTypeCode)
        mlstAccounts = mgrGXAccounts.GetActiveAccountsExclude(strTypeCode, intOption, strAccountIDToExclude)
        SetCaptions(intOption)
        mstrCaption += " - " + mgrGXStatic.StText(mgrGXStatic.genmSStatic.AccountType, strTypeCode)

        ShowDialog = MyBase.ShowDialog()

    End Function

    Public Overloads Function ShowDialogCommodity(intCommodityType As mgrGXStatic.genmAgriStabilityCommodityType) As DialogResult

        mintOption = mgrGXStatic.genmPostable.UserPostable
        mblnTypeCodeRestrict = True
        mstrTypeCode = "V"
        mblnCategoryRestrict = True
        mintCategory = mgrGXAccounts.GetCategoryForType(mstrTypeCode)
        mlstAccounts = mgrGXAccounts.GetActiveAccountsCommodity(intCommodityType)
        SetCaptions(mintOption)
        mstrCaption += " - " + mgrGXStatic.StText(mgrGXStatic.genmSStatic.AccountType, mstrTypeCode)
        mblnShowFullAcctNo = True
        ShowDialogCommodity = MyBase.ShowDialog()

    End Function

    ''' <summary>
    ''' Option All gets one caption and message pair, and every other option gets the second pair.
    ''' </summary>
    Private Sub SetCaptions(intOption As mgrGXStatic.genmPostable)

        If intOption = mgrGXStatic.genmPostable.All Then
            mstrCaption = utlMsg.GetString(-581205356, "", "", "")
            mstrMessage = utlMsg.GetString(1322289058, "", "", "")
        Else
            mstrCaption = utlMsg.GetString(215781324, "", "", "")
            mstrMessage = utlMsg.GetString(1322289061, "", "", "")
        End If

    End Sub

    ''' <summary>
    ''' Nothing until SelectCurrent runs, so read it only after ShowDialog returns OK.
    ''' </summary>
    ReadOnly Property Account As clsGXAccounts
        Get
            Account = mobjAccount
        End Get
    End Property

    ''' <summary>
    ''' The filter is attached before the grid is built. FillGrid then applies it and updates the
    ''' Select button.
    ''' </summary>
    Private Sub AccountSelect_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        AESetupBase(Me)
        With flxMain
            ' Filter text is matched against the two hidden filter columns.
            .agxSetFilter(lblFilter, txtFilter, menmCols.FilterSearch, menmCols.FilterSearchAccount)
        End With
        FormatGrid()
        FillGrid()

        Me.Text = mstrCaption
        lblDescription.Text = mstrMessage

        AESetupResize()

    End Sub
    ''' <summary>
    ''' Focusing the filter box lets the user type to narrow the list at once.
    ''' </summary>
    Private Sub AccountSelect_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown

        txtFilter.Focus()

    End Sub
    Private Sub btnSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnSelect.Click

        SelectCurrent()

    End Sub

    ''' <summary>
    ''' After a filter, rows hidden by the filter are shown again when they belong to a visible
    ''' heading, or when they are the heading of a visible row. A heading is a row whose account
    ''' number string has "00" in characters 5 and 6. Account numbers must be at least six
    ''' characters, or Substring throws.
    ''' </summary>
    Private Sub flxMain_agxAfterFilter() Handles flxMain.agxAfterFilter

        Dim strTitle As String = String.Empty

        'find title rows
        With flxMain
            ' Top-down pass: after visible "512300" sets strTitle to "5123", a hidden "512310"
            ' below it is shown.
            For intRow As Integer = .agxFirstRow To .agxLastRow
                With flxMain
                    If .Rows(intRow).Height = -1 Then
                        'row is showing /remember it when it is a title row
                        If CType(flxMain.Item(intRow, menmCols.AccountNumber), String).Substring(4, 2) = "00" Then strTitle = CType(flxMain.Item(intRow, menmCols.AccountNumber), String).Substring(0, 4)
                    Else
                        'row is hidden /show it when its title row is showing
                        If (CType(flxMain.Item(intRow, menmCols.AccountNumber), String).Substring(0, 4) = strTitle) Then .Rows(intRow).Height = -1
                    End If
                End With
            Next
        End With

        'find title rows
        With flxMain
            ' Bottom-up pass, because a heading sits above its members. A visible "512310" sets
            ' strTitle to "512300", so a hidden "512300" above it is shown.
            For intRow As Integer = .agxLastRow To .agxFirstRow Step -1
                With flxMain
                    If .Rows(intRow).Height = -1 Then
                        'row is showing /remember its title row
                        strTitle = CType(flxMain.Item(intRow, menmCols.AccountNumber), String).Substring(0, 4) + "00"
                    Else
                        'row is hidden /show it when it is the title of a showing row
                        If CType(flxMain.Item(intRow, menmCols.AccountNumber), String) = strTitle Then .Rows(intRow).Height = -1
                    End If
                End With
            Next
        End With

        ' Row visibility changed, so the Select button state is recomputed.
        Enable()

    End Sub
    Private Sub flxMain_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles flxMain.KeyDown

        ' Marking Enter as handled selects the current row instead of letting the grid act on the
        ' key.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectCurrent()
        End If

    End Sub

    Private Sub cflxMain_DoubleClick(sender As Object, e As System.EventArgs) Handles flxMain.DoubleClick

        SelectCurrent()

    End Sub

    ''' <summary>
    ''' Does nothing when the filter leaves no rows. Otherwise the account is looked up again by the
    ''' ID in the hidden column of the current row.
    ''' </summary>
    Private Sub SelectCurrent()

        If Not flxMain.agxGetFilterRows() = 0 Then
            mobjAccount = mgrGXAccounts.GetAccount(CStr(flxMain.Item(flxMain.Row, menmCols.AccountID)))
            Me.DialogResult = DialogResult.OK
            ' Close raises Closing, which can still cancel it for a non-postable account.
            Me.Close()
        End If

    End Sub
    Public Sub Enable()

        If flxMain.agxGetFilterRows > 0 Then
            btnSelect.Enabled = True
        Else
            btnSelect.Enabled = False
        End If
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click

        Add()

    End Sub

    ''' <summary>
    ''' With no category restriction, the user first picks a category, and cancelling there aborts
    ''' the add. The current row's account number is passed on as a starting value.
    ''' </summary>
    Private Sub Add()
        Dim intRow As Integer
        Dim intCategory As Integer = mintCategory
        If mintCategory = 0 Then
            Dim frmAccountCategory As New frmAccountCategorySelect
            If frmAccountCategory.ShowDialog() = DialogResult.Cancel Then Exit Sub
            intCategory = frmAccountCategory.Category
        End If
        Dim frm As New frmGXAccountEdit
        If Not flxMain.agxGetFilterRows() = 0 Then frm.AccountNumber = CInt(flxMain.Item(flxMain.Row, menmCols.AccountNumber))
        frm.AccountCategory = intCategory
        frm.TypeCode = mstrTypeCode
        If frm.ShowDialog() = DialogResult.OK Then
            ' An empty grid gets a single new row.
            If flxMain.agxRowCount = 0 Then
                flxMain.agxAddRow()
                intRow = flxMain.agxFirstRow
            Else
                With flxMain
                    ' The new row is inserted before the first row with a larger account number.
                    ' If none is larger, a row is added on the last pass. The To bound is fixed at
                    ' loop start, so Next leaves intRow on that new row; for example, with last
                    ' row 7, a row 8 is added and intRow ends at 8.
                    For intRow = .agxFirstRow To .agxLastRow
                        If frm.Account.AccountNumber < CInt(flxMain.Item(intRow, menmCols.AccountNumber)) Then
                            flxMain.Rows.Insert(intRow)
                            Exit For
                        Else
                            If intRow = flxMain.agxLastRow Then flxMain.agxAddRow()
                        End If
                    Next
                End With
            End If
            FillGrid(intRow, frm.Account)
            ' Reapplied because the new row may not match the current filter text.
            flxMain.agxApplyFilter()
            flxMain.Select(intRow, 0, True)

            Enable()
        End If

    End Sub

    ''' <summary>
    ''' Columns are added in the same order as menmCols.
    ''' </summary>
    Private Sub FormatGrid()

        With flxMain

            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetRowCount(0)
            .agxExtendLastCol() = True
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row

            ' Hidden helper columns: not visible and without header text.
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False) 'menmCols.AccountID
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False) 'menmCols.AccountNumber
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False) 'menmCols.AccountNumberSearch
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False) 'menmCols.ClassCode
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False) 'menmCols.FilterSearch
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False) 'menmCols.FilterSearchAccount

            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-1291217428, "", "", ""), 65, True) 'menmCols.AccountNumberBase
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-309989542, "", "", ""), 205, True) 'menmCols.Description
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(927206312, "", "", ""), 75, True) 'menmCols.Category
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(-699269104, "", "", ""), 75, True) 'menmCols.Balance

        End With

    End Sub
    ''' <summary>
    ''' Redraw is off while rows are added in bulk. The first row is then selected and the filter
    ''' reapplied.
    ''' </summary>
    Private Sub FillGrid()

        flxMain.agxRedrawOff()
        flxMain.agxClearRows()

        For Each objA As clsGXAccounts In mlstAccounts
            flxMain.agxAddRow()
            FillGrid(flxMain.agxLastRow, objA)
        Next

        flxMain.agxRedrawOn()

        flxMain.agxSelect(0, 0, False)

        flxMain.agxApplyFilter()

        Enable()

    End Sub

    ''' <summary>
    ''' Fills one row. When mblnShowFullAcctNo is off, a sub-account has its number column left
    ''' blank and its description prefixed with the sub number. For example, base 5123 sub 0 shows
    ''' "5123", while sub 10 shows "" and "10. " plus the description.
    ''' </summary>
    Private Sub FillGrid(intRow As Integer, obj As clsGXAccounts)
        Dim decBalance As Decimal = 0

        ' The same balance is also built into the filter string, so balances can be matched by
        ' filtering.
        If mdicBalances.ContainsKey(obj.AccountID) Then decBalance = mdicBalances(obj.AccountID).Balance

        flxMain.Item(intRow, menmCols.AccountID) = obj.AccountID
        flxMain.Item(intRow, menmCols.AccountNumber) = obj.AccountNumber.ToString
        flxMain.Item(intRow, menmCols.AccountNumberSearch) = obj.AccountNumberBase.ToString
        flxMain.Item(intRow, menmCols.ClassCode) = obj.ClassCode
        flxMain.Item(intRow, menmCols.FilterSearch) = obj.GetFilterString(decBalance)
        flxMain.Item(intRow, menmCols.FilterSearchAccount) = obj.GetFilterStringAccountNumber

        If mblnShowFullAcctNo Then
            flxMain.Item(intRow, menmCols.AccountNumberBase) = obj.AccountNumberString
            flxMain.Item(intRow, menmCols.Description) = obj.Description
        Else
            flxMain.Item(intRow, menmCols.AccountNumberBase) = CStr(IIf(obj.AccountNumberSub = 0, obj.AccountNumberBase.ToString(), ""))
            flxMain.Item(intRow, menmCols.Description) = CStr(IIf(obj.AccountNumberSub = 0, "", obj.AccountNumberSub.ToString + ". ")) + obj.Description
        End If

        flxMain.Item(intRow, menmCols.Category) = mgrGXStatic.StText(mgrGXStatic.genmIStatic.AccountCategory, CInt(obj.AccountCategory))
        ' Class "H" rows show no balance.
        flxMain.Item(intRow, menmCols.Balance) = CStr(IIf(obj.ClassCode = "H", "", CStr(decBalance)))

    End Sub

    ''' <summary>
    ''' Any result other than Cancel, under Postable or UserPostable, needs a postable account.
    ''' Otherwise an error is shown and the dialog stays open so another row can be chosen.
    ''' </summary>
    Private Sub AccountSelect_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        If Not Me.DialogResult = Windows.Forms.DialogResult.Cancel Then
            If mintOption = mgrGXStatic.genmPostable.Postable Then
                If Not mobjAccount.IsPostable Then
                    utlMsg.ShowErrorMessage(-1228869963, "", "")
                    e.Cancel = True
                End If
            ElseIf mintOption = mgrGXStatic.genmPostable.UserPostable Then
                If Not mobjAccount.IsPostable Then
                    utlMsg.ShowErrorMessage(-1228869963, "", "")
                    e.Cancel = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' A second Load handler that sets the button texts from the message table.
    ''' </summary>
    Private Sub FillFrenchCaptions(sender As Object, e As EventArgs) Handles MyBase.Load
        btnSelect.Text = utlMsg.GetString(3759436, "", "", "")
        btnAdd.Text = utlMsg.GetString(-1412124395, "", "", "")
        btnCancel.Text = utlMsg.GetString(1305895798, "", "", "")
    End Sub
End Class
