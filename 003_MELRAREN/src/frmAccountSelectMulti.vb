''' <summary>
''' Shows accounts in a grid with a checkbox on each selectable row, and on OK writes the checked
''' accounts back into the list the caller passed in. Either InitializeForm overload stores the
''' source and selected lists, then InitializeCommon formats and fills the grid. The code relies on
''' grid row n holding the account at index n of mlstAccounts. A P row acts as primary for the run
''' of S rows directly below it: checking the primary pushes its state down to those subs, and
''' checking a sub recomputes the primary from them. Rows whose checkbox is None cannot be selected,
''' and the handlers skip them.
''' </summary>
Friend Class frmAccountSelectMulti
    Inherits frmBase

    ''' <summary>
    ''' Set only by the list-type overload of InitializeForm.
    ''' </summary>
    Private mintAccountListType As mgrGXStatic.genmAccountListType
    ''' <summary>
    ''' Row source for the grid; its index order must match grid row order, because GridFill's
    ''' second loop and btnOK_Click look accounts up by row number.
    ''' </summary>
    Private mlstAccounts As List(Of clsGXAccounts)
    ''' <summary>
    ''' Refers to the caller's own list object, so the Clear and Add in btnOK_Click change the list
    ''' the caller holds.
    ''' </summary>
    Private mlstAccountsSelected As List(Of clsGXAccounts)
    ''' <summary>
    ''' The IsNot Nothing guard in GridFill lets this stay Nothing, in which case no account is
    ''' shown as disabled.
    ''' </summary>
    Private mlstAccountsDisabled As List(Of clsGXAccounts)

    ''' <summary>
    ''' Values 0 to 5 are used directly as column indexes, so this order must match the order of the
    ''' agxAddCol calls in GridFormat.
    ''' </summary>
    Public Enum menmCols
        intAcctNo
        intClassCode
        intSpacer
        intSelected
        intAcctNoText
        intDescription
    End Enum

    Friend Function InitializeForm(ByRef lstAccountsSelected As List(Of clsGXAccounts), ByRef lstAccounts As List(Of clsGXAccounts), ByVal strCaption As String) As Boolean

        ' The selected list is kept by reference and is not copied; GridFill reads it to pre-check
        ' rows.
        mlstAccountsSelected = lstAccountsSelected
        mlstAccounts = lstAccounts
        Me.Text = strCaption

        Return InitializeCommon()

    End Function

    Friend Function InitializeForm(ByRef lstAccountsSelected As List(Of clsGXAccounts), ByVal intAccountListType As mgrGXStatic.genmAccountListType) As Boolean

        mlstAccountsSelected = lstAccountsSelected
        mintAccountListType = intAccountListType

        Select Case intAccountListType
            Case mgrGXStatic.genmAccountListType.FinancialRatiosCashEquivalents
                ' Cash equivalents and current assets both load the same category, so they show
                ' the same accounts and differ only in caption.
                mlstAccounts = mgrGXAccounts.GetAccountsByCategory(1) 'That will get you all the account numbers for assets.
            Case mgrGXStatic.genmAccountListType.FinancialRatiosCurrentAssets
                mlstAccounts = mgrGXAccounts.GetAccountsByCategory(1)
            Case mgrGXStatic.genmAccountListType.FinancialRatiosCurrentLiabilities
                mlstAccounts = mgrGXAccounts.GetAccountsByCategory(2)
        End Select

        ' The caption is looked up by list type rather than passed in as in the other overload.
        Me.Text = mgrGXStatic.StText(mgrGXStatic.genmIStatic.AccountListType, intAccountListType)

        Return InitializeCommon()

    End Function

    ''' <summary>
    ''' The order matters: base setup first, then the columns and styles the fill writes to, then a
    ''' resize once the rows exist. It always returns True.
    ''' </summary>
    Friend Function InitializeCommon() As Boolean
        'This function contains actions common to all routes taken by the function Initialize

        AESetupBase(Me)         'AEF Base Subroutine

        GridFormat()            'Set up grid format and headers for data
        GridFill()              'Put the account descriptions into the grid

        AESetupResize()         'Do last-minute screen resizing

        Return True

    End Function

    Private Sub GridFormat()

        Me.flxGrid.agxInitializeGrid()
        Me.flxGrid.agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 50, False)   'Account No
        Me.flxGrid.agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 50, False)  'Class Code
        Me.flxGrid.agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 4, True)    'Spacer
        Me.flxGrid.agxAddCol(agxFlexGrid.meStyle.iString, "", 16, True)                 'Selected
        Me.flxGrid.agxAddCol(agxFlexGrid.meStyle.iStringReadOnlyCentre, "", 36, True) 'Account No
        Me.flxGrid.agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 200, True)    'Description
        Me.flxGrid.agxSelectionOff()
        ' With no fixed rows, the first data row is row 0, which keeps grid rows aligned with list
        ' indexes.
        Me.flxGrid.Rows.Fixed = 0
        Me.flxGrid.agxExtendLastCol = True

    End Sub

    Private Sub GridFill()

        Dim objAccount As clsGXAccounts
        Dim intRow As Integer

        Me.flxGrid.Styles.Add("Bolded").BackColor = Color.GhostWhite
        Me.flxGrid.Styles.Add("Disabled").BackColor = Color.Gainsboro

        ' Redraw stays off until the end of both loops, so checkbox and style changes are painted
        ' once.
        Me.flxGrid.agxRedrawOff()
        Me.flxGrid.agxClearRows()
        Me.flxGrid.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Free

        'Now fill the grid in preparation for data
        For Each objAccount In mlstAccounts
            Me.flxGrid.agxAddRow()
            intRow = Me.flxGrid.agxLastRow
            Me.flxGrid(intRow, menmCols.intAcctNo) = objAccount.AccountID
            Me.flxGrid(intRow, menmCols.intClassCode) = objAccount.ClassCode
            If objAccount.ClassCode = "S" Then
                ' A sub number of 0 gets no prefix; sub 3 with description Cash would show as "3.
                ' Cash".
                Me.flxGrid(intRow, menmCols.intDescription) = CStr(IIf(objAccount.AccountNumberSub = 0, "", objAccount.AccountNumberSub.ToString & ". ")) & objAccount.Description
            ElseIf objAccount.ClassCode = "H" Or objAccount.ClassCode = "T" Then
                ' Rows of class H and T may merge cells, so their description can span the empty
                ' columns beside it.
                Me.flxGrid.Rows(intRow).AllowMerging = True
                Me.flxGrid(intRow, menmCols.intDescription) = objAccount.Description
            Else
                Me.flxGrid(intRow, menmCols.intAcctNoText) = objAccount.AccountNumberBase
                Me.flxGrid(intRow, menmCols.intDescription) = objAccount.Description
            End If
            ' Only P, D and S rows get a checkbox; every other class gets None and the Bolded
            ' background, so those rows act as headers.
            If objAccount.ClassCode = "P" Or objAccount.ClassCode = "D" Or objAccount.ClassCode = "S" Then
                If mlstAccountsSelected.Exists(Function(x) x.AccountID = objAccount.AccountID) Then
                    Me.flxGrid.SetCellCheck(intRow, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.Checked)
                    ' The row being filled is passed explicitly, because UpdatePrimary would
                    ' otherwise use the grid's current row.
                    If CStr(Me.flxGrid(intRow, menmCols.intClassCode)) = "S" Then
                        'Reflect status of sub in Primary.
                        UpdatePrimary(Me.flxGrid.GetCellCheck(intRow, menmCols.intSelected), intRow)
                    End If
                Else
                    ' An account that is neither selected nor disabled falls through to an empty
                    ' checkbox.
                    If mlstAccountsDisabled IsNot Nothing AndAlso mlstAccountsDisabled.Exists(Function(x) x.AccountID = objAccount.AccountID) Then
                        Me.flxGrid.SetCellCheck(intRow, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.None)
                        Me.flxGrid.SetCellStyle(intRow, menmCols.intSelected, Me.flxGrid.Styles("Disabled"))
                        Me.flxGrid.SetCellStyle(intRow, menmCols.intAcctNoText, Me.flxGrid.Styles("Disabled"))
                        Me.flxGrid.SetCellStyle(intRow, menmCols.intDescription, Me.flxGrid.Styles("Disabled"))
                        Me.flxGrid.SetCellStyle(intRow, menmCols.intSpacer, Me.flxGrid.Styles("Disabled"))
                    Else
                        Me.flxGrid.SetCellCheck(intRow, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
                    End If
                End If
            Else
                Me.flxGrid.SetCellCheck(intRow, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.None)
                Me.flxGrid.SetCellStyle(intRow, menmCols.intDescription, Me.flxGrid.Styles("Bolded"))
            End If
        Next

        'Now that checkboxes are in place, disable categories with no selectable accounts
        For intRow = Me.flxGrid.agxFirstRow To Me.flxGrid.agxLastRow
            ' This relies on the grid row index equalling the list index.
            objAccount = mlstAccounts(intRow)
            If objAccount.ClassCode = "P" Then
                Dim blnSelectableItemExists As Boolean = False
                ' This scans only the unbroken run of S rows below the primary. For example, a P
                ' row followed directly by a D row finds no subs and is disabled, as is one whose
                ' subs all have no checkbox.
                For i As Integer = intRow + 1 To Me.flxGrid.agxLastRow
                    If CStr(Me.flxGrid(i, menmCols.intClassCode)) <> "S" Then Exit For
                    If Me.flxGrid.GetCellCheck(i, menmCols.intSelected) <> C1.Win.C1FlexGrid.CheckEnum.None Then
                        blnSelectableItemExists = True
                        Exit For
                    End If
                Next

                If blnSelectableItemExists = False Then
                    Me.flxGrid.SetCellCheck(intRow, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.None)
                    Me.flxGrid.SetCellStyle(intRow, menmCols.intSelected, Me.flxGrid.Styles("Disabled"))
                    Me.flxGrid.SetCellStyle(intRow, menmCols.intAcctNoText, Me.flxGrid.Styles("Disabled"))
                    Me.flxGrid.SetCellStyle(intRow, menmCols.intDescription, Me.flxGrid.Styles("Disabled"))
                    Me.flxGrid.SetCellStyle(intRow, menmCols.intSpacer, Me.flxGrid.Styles("Disabled"))
                End If
            End If
        Next

        Me.flxGrid.agxRedrawOn()

    End Sub

    Private Sub flxGrid_agxClick(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxGrid.agxClick

        'If selected account is available, go for it
        If Me.flxGrid.GetCellCheck(e.Row, menmCols.intSelected) <> C1.Win.C1FlexGrid.CheckEnum.None Then
            ' Clicking anywhere in a row toggles its Selected box, since e.Col is not checked.
            If Me.flxGrid.agxGetCellCheck(e.Row, menmCols.intSelected) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                Me.flxGrid.agxSetCellCheck(e.Row, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
            Else
                Me.flxGrid.agxSetCellCheck(e.Row, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.Checked)
            End If

            ' P and S rows then bring related rows into line so primaries and subs stay
            ' consistent.
            If CStr(Me.flxGrid(e.Row, menmCols.intClassCode)) = "P" Then
                'Reflect status of category in Subs.
                UpdateSubs(Me.flxGrid.GetCellCheck(e.Row, menmCols.intSelected))
            End If

            If CStr(Me.flxGrid(e.Row, menmCols.intClassCode)) = "S" Then
                'Reflect status of sub in Primary.
                UpdatePrimary(Me.flxGrid.GetCellCheck(e.Row, menmCols.intSelected))
            End If

        End If

    End Sub

    Private Sub flxGrid_BeforeEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxGrid.BeforeEdit

        If e.Col = menmCols.intSelected Then
            ' Stops direct edits of cells with no checkbox, so header and disabled rows cannot be
            ' toggled this way.
            If Me.flxGrid.GetCellCheck(e.Row, menmCols.intSelected) = C1.Win.C1FlexGrid.CheckEnum.None Then
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub flxGrid_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxGrid.AfterEdit

        Dim iChecked As C1.Win.C1FlexGrid.CheckEnum
        iChecked = Me.flxGrid.GetCellCheck(e.Row, e.Col)

        ' This uses the check state of the edited column, e.Col, to propagate the change.
        If CStr(Me.flxGrid(e.Row, menmCols.intClassCode)) = "P" Then
            'Reflect status of category in Subs.
            UpdateSubs(Me.flxGrid.GetCellCheck(e.Row, e.Col))
        End If

        If CStr(Me.flxGrid(e.Row, menmCols.intClassCode)) = "S" Then
            'Reflect status of sub in Primary.
            UpdatePrimary(Me.flxGrid.GetCellCheck(e.Row, e.Col))
        End If

    End Sub

    Private Sub btnAll_Click(sender As Object, e As EventArgs) Handles btnAll.Click

        CheckAll()

    End Sub

    ''' <summary>
    ''' Acts as a toggle. If any box is unchecked, this checks them all; only when none were
    ''' unchecked does a second pass uncheck everything. With three boxes and one unchecked, the
    ''' first click checks all three and the second clears them. Rows with no checkbox are never
    ''' touched.
    ''' </summary>
    Private Sub CheckAll()

        Dim intRow As Integer
        Dim intUncheckedCount As Integer

        'First, check if there are any unchecked items.  If so, come along and check them.
        For intRow = Me.flxGrid.agxFirstRow To Me.flxGrid.agxLastRow
            If Me.flxGrid.GetCellCheck(intRow, menmCols.intSelected) = C1.Win.C1FlexGrid.CheckEnum.Unchecked Then
                Me.flxGrid.SetCellCheck(intRow, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.Checked)
                intUncheckedCount += 1
            End If
        Next

        'If no unchecked items found, come along and uncheck everything
        If intUncheckedCount = 0 Then
            For intRow = Me.flxGrid.agxFirstRow To Me.flxGrid.agxLastRow
                If Me.flxGrid.GetCellCheck(intRow, menmCols.intSelected) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                    Me.flxGrid.SetCellCheck(intRow, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' The passed state is overwritten below. The primary's state depends only on whether any S row
    ''' under it is checked.
    ''' </summary>
    Private Sub UpdatePrimary(ByVal iChecked As C1.Win.C1FlexGrid.CheckEnum, Optional ByVal intRow As Integer = -1)

        'Function is called in case ChildItem (Sub-Account) is checked, and we ensure that Parent (Primary-Account) reflects it

        Dim intPrimaryRow As Integer
        Dim intCheckRow As Integer
        Dim blnAllChildrenUnchecked As Boolean

        ' With no row given, this uses the grid's current row, which must be the sub just changed.
        If intRow = -1 Then intRow = Me.flxGrid.Row

        'Find Primary containing this Subcategory
        For intCheckRow = intRow - 1 To Me.flxGrid.agxFirstRow Step -1
            If CStr(Me.flxGrid(intCheckRow, menmCols.intClassCode)) = "P" Then
                intPrimaryRow = intCheckRow
                Exit For
            End If
        Next

        blnAllChildrenUnchecked = True
        ' For example, with P at row 3 and subs at rows 4 to 6, checking row 5 makes the primary
        ' checked, and unchecking it while rows 4 and 6 are unchecked makes the primary unchecked.
        For i As Integer = intPrimaryRow + 1 To Me.flxGrid.agxLastRow
            If CStr(Me.flxGrid(i, menmCols.intClassCode)) <> "S" Then Exit For
            If Me.flxGrid.GetCellCheck(i, menmCols.intSelected) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                blnAllChildrenUnchecked = False
                Exit For
            End If
        Next

        If blnAllChildrenUnchecked Then
            iChecked = 2
        Else
            iChecked = 1
        End If


        'Check (or uncheck) primary
        If Me.flxGrid.GetCellCheck(intPrimaryRow, menmCols.intSelected) <> C1.Win.C1FlexGrid.CheckEnum.None Then
            Me.flxGrid.SetCellCheck(intPrimaryRow, menmCols.intSelected, iChecked)
        End If

    End Sub

    Private Sub UpdateSubs(ByVal iChecked As C1.Win.C1FlexGrid.CheckEnum)

        'Subroutine is called whenever a Category is checked or unchecked
        'Purpose is to propagate selection through down to all Items

        Dim intRow As Integer

        'Now see that all subcategories are checked/unchecked accordingly
        For intRow = Me.flxGrid.Row + 1 To Me.flxGrid.agxLastRow
            If CStr(Me.flxGrid(intRow, menmCols.intClassCode)) <> "S" Then Exit For
            ' Subs with no checkbox are skipped, so disabled subs never become checked.
            If Me.flxGrid.GetCellCheck(intRow, menmCols.intSelected) <> C1.Win.C1FlexGrid.CheckEnum.None Then
                Me.flxGrid.SetCellCheck(intRow, menmCols.intSelected, iChecked)
            End If
        Next

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOk.Click

        Dim objAccount As clsGXAccounts
        Dim intRow As Integer

        ' The caller's list is rebuilt from scratch, so accounts unchecked in the grid are dropped
        ' from it.
        mlstAccountsSelected.Clear()

        For intRow = Me.flxGrid.agxFirstRow To Me.flxGrid.agxLastRow
            objAccount = mlstAccounts(intRow)
            ' Checked P rows are added as well as checked D and S rows.
            If Me.flxGrid.GetCellCheck(intRow, menmCols.intSelected) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                mlstAccountsSelected.Add(objAccount)
            End If
        Next

    End Sub

    Private Sub FillFrenchCaptions(sender As Object, e As EventArgs) Handles Me.Load

        ' English captions are kept as they are; only other languages get replacement text.
        If prxLanguage.IsEnglish = True Then Exit Sub

        Me.btnOk.Text = "&OK"
        Me.btnCancel.Text = "A&nnuler"

        Me.btnAll.Text = "&Tout"
        Me.lblHeader.Text = "Comptes"

    End Sub

End Class
