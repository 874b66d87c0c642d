' Lets the user enter opening quantities and balances for the startup fiscal year's accounts in a
' grid, keeps a running out-of-balance figure while they type, and posts the result as a single
' transaction. On load, GetData reads the accounts and stored balances, FormatGrid builds the
' columns and styles, FillGrid adds one row per account and seeds the category totals, and
' ShowBalance shows the difference. StartEditing decides which cell may be edited and records its
' value before the edit, so that SaveCell can apply only the change to the totals. Save copies the
' grid back into the balance dictionary, runs the balance and business checks, and inserts the
' transaction; closing with unsaved changes asks the user first.
Option Strict On
Option Explicit On


Imports C1.Win.C1FlexGrid

Friend Class frmOpeningBalances

    ''' <summary>
    ''' Accounts in the order FillGrid shows them; FindAccount searches this list to get an edited
    ''' row's category.
    ''' </summary>
    Private mlstAccounts As List(Of clsGXAccounts)
    ''' <summary>
    ''' Stored balances keyed by account ID string; filled by GetData for display, then rebuilt from
    ''' the grid by MapToObject before it is validated and posted.
    ''' </summary>
    Private mdicBalances As Dictionary(Of String, clsGXAccountBalance)
    Private mblnDirty As Boolean            'flag if anything has been changed
    ''' <summary>
    ''' The category totals below are signed so that assets minus (liabilities + equity +
    ''' income/expense) is zero when the books balance.
    ''' </summary>
    Private mdecAssetsSum As Decimal
    Private mdecLiabilitiesSum As Decimal
    Private mdecEquitySum As Decimal
    Private mdecIncExpSum As Decimal
    Private mdecOutOfBalance As Decimal
    ''' <summary>
    ''' Cell value captured before an edit or inventory click; SaveCell subtracts it from the new
    ''' value so only the difference reaches the totals.
    ''' </summary>
    Private mdecOldBal As Decimal
    Private mdecOldQty As Decimal

    ''' <summary>
    ''' Grid column indexes; AddRow must build each row's tab-separated text in exactly this order,
    ''' and the hidden flag columns hold "T" or "F".
    ''' </summary>
    Public Enum menmCols As Integer
        AccountID = 0
        AccountNumber = 1
        ClassCode = 2
        AccountNumberBase = 3
        AccountNumberSub = 4
        Description = 5
        Quantity = 6
        Balance = 7
        TypeCode = 8
        CanEditQty = 9
        CanEditBal = 10
        MustUseSpecial = 11
        IsReadOnly = 12
    End Enum

    ''' <summary>
    ''' The order matters: FormatGrid creates the HYPERLINK and READONLY styles FillGrid applies,
    ''' and FillGrid must seed the totals before ShowBalance reads them.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Setup Form, inifile will set the colors
        AESetupBase(Me)
        lblInstructions.Text = utlMsg.GetString(2033601891, "", "", "")

        'gets accounts & balances
        GetData()
        'sets up column formats of grid
        FormatGrid()
        'get data from business layer and populate grid
        FillGrid()
        'show out of balance
        ShowBalance()
        AESetupResize()
    End Sub

    ''' <summary>
    ''' Only prompts when SaveCell has seen a non-zero change; No closes and discards, Yes closes
    ''' only if Save succeeds, Cancel keeps the form open.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If mblnDirty = True Then
            Me.BringToFront()
            Dim result As DialogResult = utlMsg.ShowSaveConfirmation()
            Select Case result
                Case Windows.Forms.DialogResult.Yes
                    If Save() = False Then
                        e.Cancel = True
                    End If
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                Case Else
                    'do nothing
            End Select
        End If
    End Sub

    Private Sub GetData()
        ' Balances are for the startup fiscal year, keyed by account ID so FillGrid can look up
        ' each account's row values.
        mlstAccounts = mgrGXAccounts.GetOpeningBalanceAccounts
        mdicBalances = mgrGXBalances.GetOpeningBalances(mgrGXFiscalYears.GetStartupFiscalYear)
    End Sub

    Private Sub cflxOpen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cflxOpen.KeyDown
        e.Handled = HandleKeyDown(e.KeyCode, e.Shift)
    End Sub

    Private Sub cflxOpen_KeyDownEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles cflxOpen.KeyDownEdit
        e.Handled = HandleKeyDown(e.KeyCode, e.Shift)
    End Sub

    ''' <summary>
    ''' Returns True when the key was consumed here so the grid skips its default handling; the
    ''' navigation only moves between the Quantity and Balance columns.
    ''' </summary>
    Private Function HandleKeyDown(ByVal key As Windows.Forms.Keys, ByVal bShift As Boolean) As Boolean
        Const COL_TAB_LEFT As Integer = menmCols.Quantity
        Const COL_TAB_RIGHT As Integer = menmCols.Balance

        Dim bReturn As Boolean
        Select Case key
            Case Windows.Forms.Keys.Tab
                If bShift = False Then
                    ' Tab on the last column jumps to the next row's Quantity column, except on
                    ' the last row, where the grid's own Tab handling runs.
                    If cflxOpen.Col = COL_TAB_RIGHT And cflxOpen.Row <> cflxOpen.Rows.Count - 1 Then
                        cflxOpen.Select(cflxOpen.Row + 1, COL_TAB_LEFT)
                        bReturn = True
                    End If
                Else
                    ' Row 1 is the first data row (row 0 is the header), so Shift+Tab wraps back
                    ' only from the second row down.
                    If cflxOpen.Col = COL_TAB_LEFT And cflxOpen.Row <> 1 Then
                        cflxOpen.Select(cflxOpen.Row - 1, COL_TAB_RIGHT)
                        bReturn = True
                    End If
                End If
            Case Windows.Forms.Keys.Down
                ' Down on the last row or Up on the first row cannot move, so editing is started
                ' in place and the key is swallowed.
                If cflxOpen.Row = cflxOpen.Rows.Count - 1 Then
                    StartEditing()
                    bReturn = True
                End If
            Case Windows.Forms.Keys.Up
                If cflxOpen.Row = 1 Then
                    StartEditing()
                    bReturn = True
                End If
            Case Windows.Forms.Keys.Space
                ' Space on an inventory-driven row acts like a click, but bReturn stays False so
                ' the key is not marked handled.
                If CStr(cflxOpen(cflxOpen.Row, menmCols.MustUseSpecial)) = "T" Then
                    HandleClick()
                End If
        End Select
        Return bReturn
    End Function

    ''' <summary>
    ''' Not wired with Handles; FillGrid attaches it after the rows are loaded so filling the grid
    ''' does not fire it. The static iCell remembers the last editable column, so entering, say,
    ''' Description from Balance sends the cursor back to Balance on the same row.
    ''' </summary>
    Private Sub cflxOpen_EnterCell(ByVal sender As Object, ByVal e As System.EventArgs)
        Static iCell As Integer = menmCols.Quantity

        If Not (cflxOpen.Col = menmCols.Quantity Or cflxOpen.Col = menmCols.Balance) Then
            cflxOpen.Select(cflxOpen.Row, iCell)
            Exit Sub
        End If
        iCell = cflxOpen.Col
        StartEditing()
    End Sub

    Private Sub cflxOpen_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxOpen.BeforeEdit
        StartEditing()
    End Sub

    ''' <summary>
    ''' Decides whether the current cell may be edited. AllowEditing is cleared first and set back
    ''' only for a Quantity cell with CanEditQty or a Balance cell with CanEditBal on a class D or S
    ''' row that is not read-only. When editing is allowed, the cell's current value is stored in
    ''' mdecOldQty or mdecOldBal for SaveCell.
    ''' </summary>
    Private Sub StartEditing()

        Dim strType As String
        Dim blnCanEditQty As Boolean = False
        Dim blnCanEditBal As Boolean = False
        Dim blnIsReadOnly As Boolean = False
        Dim blnMustUseInv As Boolean = False

        'clears the message label
        lblMessage.Text = ""

        'we want to set allow editing to false - this will ensure that when you click a cell
        ' that you cannot edit it. we will set this to true in code to allow for editing.
        cflxOpen.Cols(cflxOpen.Col).AllowEditing = False
        'If we are on a parent row (not gray), then allow editing.
        If CStr(cflxOpen(cflxOpen.Row, menmCols.MustUseSpecial)) <> "T" Then
            'grab the class code that is hidden feild-for reference
            strType = CStr(cflxOpen(cflxOpen.Row, menmCols.ClassCode))
            'grab the Can Edit Qty flag that is hidden feild-for reference
            If CStr(cflxOpen(cflxOpen.Row, menmCols.CanEditQty)) = "T" Then
                blnCanEditQty = True
            Else
                blnCanEditQty = False
            End If
            'grab the Can Edit Bal flag that is hidden feild-for reference
            If CStr(cflxOpen(cflxOpen.Row, menmCols.CanEditBal)) = "T" Then
                blnCanEditBal = True
            Else
                blnCanEditBal = False
            End If
            'grab the Must Use Special flag that is hidden feild-for reference
            If CStr(cflxOpen(cflxOpen.Row, menmCols.MustUseSpecial)) = "T" Then
                blnMustUseInv = True
            Else
                blnMustUseInv = False
            End If
            'grab the Is Read Only flag that is hidden feild-for reference
            If CStr(cflxOpen(cflxOpen.Row, menmCols.IsReadOnly)) = "T" Then
                blnIsReadOnly = True
            Else
                blnIsReadOnly = False
            End If
            'if it is readonly then exit routine immediately
            If blnIsReadOnly Then
                'set allow editing to false if  is read only
                cflxOpen.Cols(cflxOpen.Col).AllowEditing = False
                ' Clearing the old values means a later SaveCell on a read-only row measures from
                ' zero.
                mdecOldQty = 0D
                mdecOldBal = 0D
                lblMessage.Text = ""
                Exit Sub
            End If
            'only allow editing if the amounts are editable and not title accounts - method will do validation for us
            If Not (strType <> "D" And strType <> "S") Then
                'if this is the "Quantity" Column, then allow editing if Can Edit Qty flag is True
                If (cflxOpen.Col = menmCols.Quantity) And blnCanEditQty Then
                    'set allow editing to true if we are on proper cell
                    cflxOpen.Cols(cflxOpen.Col).AllowEditing = True
                    'store the old value of the quantity
                    mdecOldQty = CDec(cflxOpen(cflxOpen.Row, cflxOpen.Col))
                    lblMessage.Text = ""
                    Exit Sub
                ElseIf (cflxOpen.Col = menmCols.Balance) And blnCanEditBal Then
                    'set allow editing to true if we are on proper cell
                    cflxOpen.Cols(cflxOpen.Col).AllowEditing = True
                    'store the old value of the Balance
                    mdecOldBal = CDec(cflxOpen(cflxOpen.Row, cflxOpen.Col))
                    lblMessage.Text = ""
                    Exit Sub
                ElseIf blnMustUseInv Then
                    'set allow editing to false if this column doesn't allow editing
                    cflxOpen.Cols(cflxOpen.Col).AllowEditing = False
                    'show a helpful message
                    If CStr(cflxOpen(cflxOpen.Row, menmCols.TypeCode)) = "V" Then 'variable must use inventory
                        ' Shown for variable-type rows that must be changed through the inventory
                        ' form instead of typed in.
                        lblMessage.Text = utlMsg.GetString(444789955, "", "", "")
                    End If
                End If
            End If
        Else
            'show a helpful message on inventory rows
            If CStr(cflxOpen(cflxOpen.Row, menmCols.TypeCode)) = "V" Then 'variable must use inventory
                ' Inventory-driven rows never get AllowEditing, so only this hint is shown; the
                ' change itself goes through HandleClick.
                lblMessage.Text = utlMsg.GetString(444789955, "", "", "")
            End If
        End If
    End Sub

    Private Sub cflxOpen_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxOpen.AfterEdit
        ' Runs after each committed edit so the category totals and the balance label follow the
        ' new value.
        SaveCell(e.Row, e.Col)
    End Sub

    Private Sub FormatGrid()
        If prxLanguage.IsEnglish() Then
            ' Sets the grid up for the 13 columns of menmCols; the non-English call passes an
            ' extra argument to the same helper.
            utlForm.FlxFmtEditable(cflxOpen, 13)
        Else
            utlForm.FlxFmtEditable(cflxOpen, 13, 2)
        End If
        ' Columns formatted with False are the ID, class and flag columns that the code reads from
        ' the row; they are not shown as headings for the user.
        utlForm.FlxFmtCol(cflxOpen, CInt(menmCols.AccountID), "", 50, False, Global.C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtCol(cflxOpen, CInt(menmCols.AccountNumber), "", 50, False, Global.C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtCol(cflxOpen, CInt(menmCols.ClassCode), "", 50, False, Global.C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtCol(cflxOpen, CInt(menmCols.AccountNumberBase), utlMsg.GetString(2012160486, "", "", ""), 50, True, Global.C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtCol(cflxOpen, CInt(menmCols.AccountNumberSub), "", 30, True, Global.C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtCol(cflxOpen, CInt(menmCols.Description), utlMsg.GetString(-1727449228, "", "", ""), 250, True, Global.C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtColQuantityEditable(cflxOpen, CInt(menmCols.Quantity), utlMsg.GetString(-1040792109, "", "", ""), 100, True)
        utlForm.FlxFmtColCurrencyEditable(cflxOpen, CInt(menmCols.Balance), utlMsg.GetString(312055574, "", "", ""), 100, True)
        utlForm.FlxFmtCol(cflxOpen, CInt(menmCols.TypeCode), "TypeCode", 10, False, Global.C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtCol(cflxOpen, CInt(menmCols.CanEditQty), "CanEditQty", 10, False, Global.C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtCol(cflxOpen, CInt(menmCols.CanEditBal), "CanEditBal", 10, False, Global.C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtCol(cflxOpen, CInt(menmCols.MustUseSpecial), "MustUseInv", 10, False, Global.C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        utlForm.FlxFmtCol(cflxOpen, CInt(menmCols.IsReadOnly), "IsReadOnly", 10, False, Global.C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)

        ' HYPERLINK marks inventory-driven cells as clickable and READONLY greys locked balances;
        ' both must exist before FillGrid looks them up by name.
        Dim fntHyper As New Font(cflxOpen.Font.FontFamily, cflxOpen.Font.Size, FontStyle.Underline)
        Dim csHyper = cflxOpen.Styles.Add("HYPERLINK")
        csHyper.ForeColor = Color.Blue
        csHyper.Font = fntHyper
        cflxOpen.Styles.Add("READONLY").BackColor = Color.Gainsboro
    End Sub

    ''' <summary>
    ''' Builds one row per account and adds each shown balance to its category total, so the
    ''' out-of-balance figure starts from the stored values. Expense balances are subtracted from
    ''' the income/expense total, which keeps it as net income.
    ''' </summary>
    Private Sub FillGrid()
        Dim strGroup As String = String.Empty
        'group of accounts
        cflxOpen.BeginUpdate()
        ' Setting the count to 1 keeps only the header row, so data starts at row 1, as every loop
        ' in this form expects.
        cflxOpen.Rows.Count = 1
        For Each obj As clsGXAccounts In mlstAccounts
            'if you receive an error here check .tblGxTypes for Not Null
            'TypeCode fields... if empty then “D” Translated  "Display"
            Dim bCanEditQty As Boolean
            Dim bCanEditBal As Boolean
            Dim bMustUseInventory As Boolean
            Dim bIsReadOnly As Boolean
            ' Fills the four ByRef flags that decide what the row shows and whether its balance
            ' counts toward the totals.
            mgrGXTransactions.CanEditOpeningBalance(obj, bCanEditQty, bCanEditBal, bIsReadOnly, bMustUseInventory)
            Dim iQty As Decimal = 0D
            Dim iBal As Decimal = 0D

            ' Accounts with all four flags False still get a row, but nothing is added to the
            ' totals and the quantity and balance stay zero.
            If bCanEditQty Or bCanEditBal Or bMustUseInventory Or bIsReadOnly Then
                ' An account with no stored balance starts at quantity 0 and balance 0.
                If mdicBalances.ContainsKey(obj.AccountID) Then
                    Dim objBal As clsGXAccountBalance = mdicBalances(obj.AccountID.ToString)
                    iQty = objBal.Quantity
                    iBal = objBal.Balance
                End If
                Select Case obj.AccountCategory
                    Case Is = mgrGXStatic.genmAccountCategory.Assets
                        mdecAssetsSum += iBal
                    Case Is = mgrGXStatic.genmAccountCategory.Liabilities
                        mdecLiabilitiesSum += iBal
                    Case Is = mgrGXStatic.genmAccountCategory.Equity
                        mdecEquitySum += iBal
                    Case Is = mgrGXStatic.genmAccountCategory.Income
                        mdecIncExpSum += iBal
                    Case Is = mgrGXStatic.genmAccountCategory.Expense
                        mdecIncExpSum -= iBal
                End Select
            End If
            ' Rows that share their first four account-number characters with the row above are
            ' shown as sub-accounts. For example, after 1200-00, 1200-10 is a sub row and 1300-00
            ' starts a new group. The account number must have at least four characters or
            ' Substring throws.
            Dim bSubLevel As Boolean = (strGroup = obj.AccountNumber.ToString.Substring(0, 4))
            AddRow(obj, bSubLevel, bCanEditQty, bCanEditBal, bMustUseInventory, bIsReadOnly, iQty, iBal)
            strGroup = obj.AccountNumber.ToString.Substring(0, 4)
            If bMustUseInventory Then
                'getting the range
                Dim r1 As CellRange = cflxOpen.GetCellRange(cflxOpen.Rows.Count - 1, menmCols.Quantity, cflxOpen.Rows.Count - 1, menmCols.Balance)
                'assigning the desired style
                r1.Style = cflxOpen.Styles("HYPERLINK")
            End If
            If bIsReadOnly Then
                'getting the range
                Dim r1 As CellRange = cflxOpen.GetCellRange(cflxOpen.Rows.Count - 1, menmCols.Balance, cflxOpen.Rows.Count - 1, menmCols.Balance)
                'assigning the desired style
                r1.Style = cflxOpen.Styles("READONLY")
            End If
        Next

        'clean up
        cflxOpen.EndUpdate()

        ' Attached only after the rows exist; calling FillGrid again would attach a second
        ' handler.
        AddHandler cflxOpen.EnterCell, AddressOf cflxOpen_EnterCell
    End Sub

    ''' <summary>
    ''' Builds one tab-separated line in menmCols order and appends it as a grid row, so each value
    ''' here must stay at its enum position.
    ''' </summary>
    Private Sub AddRow(ByRef obj As clsGXAccounts, ByVal bSub As Boolean, _
            ByVal bShowQty As Boolean, ByVal bShowBal As Boolean, _
            ByVal bMustUseSpecial As Boolean, ByVal bReadOnly As Boolean, _
            ByVal dQuantity As Decimal, ByVal dBalance As Decimal)
        'set the class code for everything else output row-level object
        Dim strItem As String = _
            obj.AccountID.ToString & vbTab & _
            obj.AccountNumber.ToString & vbTab & _
            obj.ClassCode & vbTab
        ' Top-level rows show the base number in its own column; sub rows leave it blank, show the
        ' sub number, and indent the description by five spaces.
        If bSub = False Then
            strItem = strItem & _
            obj.AccountNumberBase.ToString & vbTab & _
            String.Empty & vbTab & _
            obj.Description & vbTab
        Else
            strItem = strItem & _
            String.Empty & vbTab & _
            obj.AccountNumberSub.ToString & vbTab & _
            "     " & obj.Description & vbTab
        End If
        ' Only class D and S accounts carry amounts; other classes get empty Quantity and Balance
        ' cells, and MapToObject and StartEditing skip them by the same class test.
        If obj.ClassCode = "D" Or obj.ClassCode = "S" Then
            'asset=1,liability=2,Equity=3,revenue=4,expense=5
            If bShowQty = False Then
                ' Without quantity editing the Quantity cell is left empty instead of showing the
                ' stored quantity.
                strItem = strItem & _
                    String.Empty & vbTab & _
                    dBalance.ToString & vbTab
            Else
                strItem = strItem & _
                    dQuantity.ToString & vbTab & _
                    dBalance.ToString & vbTab
            End If
        Else
            strItem = strItem & _
                    String.Empty & vbTab & _
                    String.Empty & vbTab
        End If
        strItem = strItem & _
                obj.TypeCode & vbTab
        ' The next four flags are stored as "T"/"F" text in hidden columns and read back by
        ' StartEditing, HandleClick, HandleKeyDown and MouseMove.
        If bShowQty = True Then
            strItem = strItem & _
                "T" & vbTab
        Else
            strItem = strItem & _
                "F" & vbTab
        End If
        If bShowBal = True Then
            strItem = strItem & _
                "T" & vbTab
        Else
            strItem = strItem & _
                "F" & vbTab
        End If
        If bMustUseSpecial = True Then
            strItem = strItem & _
                "T" & vbTab
        Else
            strItem = strItem & _
                "F" & vbTab
        End If
        If bReadOnly = True Then
            strItem = strItem & _
                "T" & vbTab
        Else
            strItem = strItem & _
                "F" & vbTab
        End If
        cflxOpen.AddItem(strItem)
    End Sub

    ''' <summary>
    ''' Replaces the balance dictionary with fresh objects built from the grid, one per class D or S
    ''' row. Quantity is rounded to 3 decimals and balance to 2, which matches the ranges
    ''' ValidateEdit accepts. A repeated account ID in the grid would make Add throw.
    ''' </summary>
    Private Sub MapToObject()
        mdicBalances = New Dictionary(Of String, clsGXAccountBalance)
        For iRow As Integer = 1 To cflxOpen.Rows.Count - 1
            'This sets the header class code based on the classcode value from structure
            If CStr(cflxOpen.Item(iRow, menmCols.ClassCode)) = "D" Or CStr(cflxOpen.Item(iRow, menmCols.ClassCode)) = "S" Then
                Dim obj As New clsGXAccountBalance
                obj.AccountID = CStr(cflxOpen.Item(iRow, menmCols.AccountID))
                obj.AccountNumber = CInt(cflxOpen.Item(iRow, menmCols.AccountNumber))
                obj.ClassCode = CStr(cflxOpen.Item(iRow, menmCols.ClassCode))
                obj.Quantity = utlCmn.Round(CDec(cflxOpen.Item(iRow, menmCols.Quantity)), 3)
                obj.Balance = utlCmn.Round(CDec(cflxOpen.Item(iRow, menmCols.Balance)), 2)
                obj.TypeCode = CStr(cflxOpen.Item(iRow, menmCols.TypeCode))
                mdicBalances.Add(obj.AccountID.ToString, obj)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds the balance of each grid row found in the dictionary to the running category totals,
    ''' then recomputes the out-of-balance amount with the same formula and the same 0.01 tolerance
    ''' as ShowBalance. On failure it shows the error and refreshes the label.
    ''' </summary>
    Private Function ValidateGrid() As Boolean
        Dim decBal As Decimal
        For iRow As Integer = 1 To cflxOpen.Rows.Count - 1
            If mdicBalances.ContainsKey(CStr(cflxOpen.Item(iRow, menmCols.AccountID))) Then
                decBal = CDec(cflxOpen.Item(iRow, menmCols.Balance))
                Select Case mdicBalances(CStr(cflxOpen.Item(iRow, menmCols.AccountID))).AccountCategory
                    Case Is = mgrGXStatic.genmAccountCategory.Assets
                        mdecAssetsSum += decBal
                    Case Is = mgrGXStatic.genmAccountCategory.Liabilities
                        mdecLiabilitiesSum += decBal
                    Case Is = mgrGXStatic.genmAccountCategory.Equity
                        mdecEquitySum += decBal
                    Case Is = mgrGXStatic.genmAccountCategory.Income
                        mdecIncExpSum += decBal
                    Case Is = mgrGXStatic.genmAccountCategory.Expense
                        mdecIncExpSum -= decBal
                End Select
            End If
        Next
        mdecOutOfBalance = mdecAssetsSum - (mdecLiabilitiesSum + mdecEquitySum + mdecIncExpSum)
        If Math.Abs(mdecOutOfBalance) < 0.01 Then
            Return True
        Else
            'show error message
            utlMsg.ShowErrorMessage(2125705318, "", "") '"Out of Balance"
            ShowBalance()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Stops at the first balance that the business layer rejects, shows that error, and moves the
    ''' grid to the matching row so the user can see which account failed.
    ''' </summary>
    Private Function ValidateOpen() As Boolean
        'for each opening balance, we have to verify that the user selected the
        ' opening balance specials that they sold/purchased/produced for the fiscal year
        For Each objOpen As clsGXAccountBalance In mdicBalances.Values
            'send it to be vaildated
            If mgrGXTransactions.ValidateOpeningBalance(objOpen) = False Then
                'display error message here- look at globalerror object
                glbError.ShowError()
                For iRow As Integer = 1 To cflxOpen.Rows.Count - 1
                    ' Matches by the hidden account ID column, and only the first matching row is
                    ' selected.
                    If CStr(cflxOpen.Item(iRow, menmCols.AccountID)) = objOpen.AccountID Then
                        cflxOpen.Select(iRow, menmCols.AccountID)
                        cflxOpen.ShowCell(iRow, menmCols.AccountID)
                        Exit For
                    End If
                Next
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Turns a committed edit into a delta against the value saved by StartEditing or HandleClick.
    ''' For example, an asset balance changed from 100 to 250 adds 150 to the asset total. A
    ''' quantity change only marks the form dirty, because quantities play no part in the balance.
    ''' </summary>
    Private Sub SaveCell(ByVal iRow As Integer, ByVal iCol As Integer)
        'keeps track of difference in values
        Dim iChange As Decimal
        'calculate difference between old and new value
        If iCol = menmCols.Quantity Then
            iChange = CDec(cflxOpen.Item(iRow, iCol)) - mdecOldQty 'Amount is same units
        ElseIf iCol = menmCols.Balance Then
            iChange = CDec(cflxOpen.Item(iRow, iCol)) - mdecOldBal
            'adjust Assets Liabilities Equity or label
            Select Case FindAccount(CStr(cflxOpen.Item(iRow, menmCols.AccountID))).AccountCategory
                Case Is = mgrGXStatic.genmAccountCategory.Assets
                    mdecAssetsSum += iChange
                Case Is = mgrGXStatic.genmAccountCategory.Liabilities
                    mdecLiabilitiesSum += iChange
                Case Is = mgrGXStatic.genmAccountCategory.Equity
                    mdecEquitySum += iChange
                Case Is = mgrGXStatic.genmAccountCategory.Income
                    mdecIncExpSum += iChange
                Case Is = mgrGXStatic.genmAccountCategory.Expense
                    ' Expenses are subtracted from the income/expense total, matching how FillGrid
                    ' seeded it.
                    mdecIncExpSum -= iChange
            End Select
        End If
        ' An edit that leaves the value unchanged does not mark the form dirty, so closing it will
        ' not prompt.
        If iChange <> 0 Then
            mblnDirty = True
        End If
        ShowBalance()
    End Sub

    ''' <summary>
    ''' Linear search over the loaded accounts by ID string; returns Nothing when there is no match.
    ''' </summary>
    Private Function FindAccount(ByVal strAccountID As String) As clsGXAccounts
        For Each obj As clsGXAccounts In mlstAccounts
            If obj.AccountID = strAccountID Then Return obj
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns True with no work when nothing changed. Otherwise it runs the checks in order
    ''' (running balance, business validation of each balance, grid totals) and only then builds and
    ''' inserts the transaction. Any failure shows the error and returns False, which keeps the form
    ''' open.
    ''' </summary>
    Private Function Save() As Boolean
        If mblnDirty = False Then
            Return True
        End If
        'load grid data into object so validation is consistent
        MapToObject()
        'if everything balances then create record
        If Math.Abs(mdecOutOfBalance) >= 0.01 Then
            glbError.SetError(2125705318, "", "", "") '"Out of Balance"
            glbError.ShowError()
            Return False
        End If
        'if all opening special's have not been selected, will stop here
        If ValidateOpen() = False Then Return False
        'check all values and make sure they are formatted correctly
        If ValidateGrid() = False Then Return False
        'make calls to bl to insert the record
        Dim objProcess As New mgrGXTransactionsProcess
        ' The processor turns the balance dictionary into a header and its details; they are
        ' inserted only if processing succeeds.
        If objProcess.ProcessOpeningBalances(mdicBalances, "", False, False) = False Then
            glbError.ShowError()
            Return False
        End If
        If mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails, False) = False Then
            glbError.ShowError()
            Return False
        End If
        'prevents second save prompt
        mblnDirty = False
        'set so we can reload in ['mgrGXDDown.SetUpLists]
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Return True
    End Function

    ''' <summary>
    ''' Computes assets minus liabilities, equity and net income. For example, assets 1000,
    ''' liabilities 400, equity 500, income 300 and expenses 200 give 1000 − (400 + 500 + 100) = 0,
    ''' which counts as balanced. Any difference of 0.01 or more is shown formatted as currency.
    ''' </summary>
    Private Sub ShowBalance()
        mdecOutOfBalance = mdecAssetsSum - (mdecLiabilitiesSum + mdecEquitySum + mdecIncExpSum)
        If Math.Abs(mdecOutOfBalance) < 0.01 Then
            'show we are on balance
            lblBalanceMessage.Text = utlMsg.GetString(-1525903866, "", "", "")
        Else
            lblBalanceMessage.Text = utlMsg.GetString(-1873293587, Format(mdecOutOfBalance, "c"), "", "") 'error
        End If
    End Sub

    ''' <summary>
    ''' Limits typing in both amount columns to 15 characters; this assumes the grid uses a TextBox
    ''' editor for them.
    ''' </summary>
    Private Sub cflxOpen_SetupEditor(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxOpen.SetupEditor
        Dim ctl As Control
        ctl = cflxOpen.Editor

        Select Case e.Col
            Case CInt(menmCols.Quantity)
                CType(ctl, System.Windows.Forms.TextBox).MaxLength = 15
            Case CInt(menmCols.Balance)
                CType(ctl, System.Windows.Forms.TextBox).MaxLength = 15
        End Select
    End Sub

    ''' <summary>
    ''' Setting Cancel rejects the typed text, so SaveCell never sees a value outside these ranges.
    ''' Quantities run from 0 to 99999999.999 and cannot be negative; balances run from −99999999.99
    ''' to 99999999.99.
    ''' </summary>
    Private Sub cflxOpen_ValidateEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.ValidateEditEventArgs) Handles cflxOpen.ValidateEdit
        Dim blnReturn As Boolean = True

        Select Case cflxOpen.Col
            Case CInt(menmCols.Quantity)
                blnReturn = utlForm.ValidateDecimalText(cflxOpen.Editor.Text, 0D, 99999999.999D)
            Case CInt(menmCols.Balance)
                blnReturn = utlForm.ValidateDecimalText(cflxOpen.Editor.Text, -99999999.99D, 99999999.99D)
            Case Else
                'nothing to do here 
        End Select

        e.Cancel = Not blnReturn
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The form closes only after a successful save; Save clears the dirty flag first, so
        ' Form_Closing does not prompt again.
        If Save() Then
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'set so we can reload in ['mgrGXDDown.SetUpLists]
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only variable-type rows flagged MustUseSpecial open the inventory form; the current quantity
    ''' and balance are kept as old values before it opens.
    ''' </summary>
    Private Sub HandleClick()
        If CStr(cflxOpen(cflxOpen.Row, menmCols.MustUseSpecial)) = "T" Then
            If CStr(cflxOpen(cflxOpen.Row, menmCols.TypeCode)) = "V" Then
                mdecOldQty = CDec(cflxOpen(cflxOpen.Row, menmCols.Quantity))
                mdecOldBal = CDec(cflxOpen(cflxOpen.Row, menmCols.Balance))
                AdjustInventory()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every click reaches HandleClick, which ignores rows that are not inventory-driven.
    ''' </summary>
    Private Sub cflxOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cflxOpen.Click
        HandleClick()
    End Sub

    Private Sub cflxOpen_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cflxOpen.MouseMove
        ' MouseRow is 0 on the header row and negative outside the rows, so the cursor is only
        ' changed over data rows.
        If cflxOpen.MouseRow > 0 Then
            Select Case cflxOpen.MouseCol
                Case menmCols.Quantity, menmCols.Balance
                    ' The hand cursor marks the same cells that FillGrid styled as HYPERLINK.
                    If CStr(cflxOpen(cflxOpen.MouseRow, menmCols.MustUseSpecial)) = "T" Then
                        Cursor.Current = Windows.Forms.Cursors.Hand
                    Else
                        Cursor.Current = Windows.Forms.Cursors.Default
                    End If
                Case Else
                    Cursor.Current = Windows.Forms.Cursors.Default
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Reloads the account by ID instead of using mlstAccounts and shows the inventory form
    ''' modally. If InitializeForm fails, the error is shown and the form is never displayed.
    ''' </summary>
    Private Sub AdjustInventory()
        'show the inventory adjustment form
        Dim frmInv As New frmInventoryAdj
        Dim obj As clsGXAccounts = mgrGXAccounts.GetAccount(CStr(cflxOpen(cflxOpen.Row, menmCols.AccountID)))

        frmInv.AEDialog = True
        frmInv.Account = obj
        If frmInv.InitializeForm = False Then
            glbError.ShowError()
            Exit Sub
        End If
        frmInv.ShowDialog()
        ' Disposed here because a form shown with ShowDialog is not disposed when it closes.
        frmInv.Dispose()

    End Sub

    ''' <summary>
    ''' A second handler for the Load event; for non-English users it overrides the window title and
    ''' the two button captions.
    ''' </summary>
    Private Sub FillFrenchCaptions(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If prxLanguage.IsEnglish() = True Then
            Exit Sub
        End If
        Me.Text = "Soldes d'ouverture"
        btnCancel.Text = "A&nnuler"
        btnSave.Text = "&Enregistrer"
    End Sub

End Class
