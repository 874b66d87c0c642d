' Builds and drives the income and expense budget trees on the budget form. GetGridStructure turns
' a flat account list into budget lines linked to parent headers, and the TreeList event handlers
' draw, style and gate editing of those lines according to each line's edit status. Editing is
' switched on per tree by a check box. The form-wide flag mblnInEditMode is shared by both trees,
' so the other tree's panel is disabled while one is being edited. Every add, edit or delete goes
' through a modal dialog or a confirmation, then calls UpdateTotals, which repaints both trees and
' recomputes the header labels and charts.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.Nodes.Operations
Imports DevExpress.XtraTreeList.StyleFormatConditions
Imports DevExpress.Utils.Menu
Imports DevExpress.Skins

Partial Friend Class frmBudget
    Inherits frmBaseDevX

    'Binding

    'Total value

    Private Function GetGridStructure(ByVal lstAccounts As List(Of clsGXAccounts), ByVal intCategory As mgrGXStatic.genmAccountCategory) As List(Of clsLinqBudgetLine)
        ' Accounts are read in order and a class code decides where each line attaches. "H" opens
        ' a header, "T" closes it and is never added, "D" goes under the open header, "P" goes
        ' under the header and becomes the current pre-tax line, and "S" goes under that pre-tax
        ' line.
        Dim lstTemp As New List(Of clsLinqBudgetLine)
        Dim objHeader As clsLinqBudgetLine = Nothing
        Dim objPretax As clsLinqBudgetLine = Nothing
        Dim objNew As clsLinqBudgetLine

        ' objHeader and objPretax carry over between iterations, so the input order of accounts
        ' decides parentage. A "D" that comes before any "H" gets a Nothing parent, yet it is
        ' still kept in the list.
        For Each objAccount In lstAccounts
            objNew = New clsLinqBudgetLine(intCategory, objAccount)
            Select Case objAccount.ClassCode
                Case "H"
                    objHeader = objNew
                Case "T"
                    objHeader = Nothing
                    Continue For
                Case "D"
                    objNew.Parent = objHeader
                    If objHeader IsNot Nothing Then
                        objHeader.Children.Add(objNew)
                    End If
                Case "P"
                    objPretax = objNew
                    objNew.Parent = objHeader
                    If objHeader IsNot Nothing Then
                        objHeader.Children.Add(objNew)
                    End If
                ' An "S" line is added to the Children of both the pre-tax line and the header.
                ' Its Parent, however, is the pre-tax line only, so it also counts toward the
                ' header's child total.
                Case "S"
                    objNew.Parent = objPretax
                    If objPretax IsNot Nothing Then
                        objPretax.Children.Add(objNew)
                    End If
                    If objHeader IsNot Nothing Then
                        objHeader.Children.Add(objNew)
                    End If
            End Select
            lstTemp.Add(objNew)
        Next

        ' Second pass: header and pre-tax lines with no children are dropped. For example, H, D,
        ' T, H, T yields the first H with its D, while the second H is removed.
        Dim lstTemp2 As New List(Of clsLinqBudgetLine)
        'Do final filter
        For Each obj In lstTemp
            Select Case obj.ClassCode
                Case "H", "P"
                    'Remove Headers or Pre-Tax with no children
                    If obj.Children.Count <> 0 Then
                        lstTemp2.Add(obj)
                    End If
                Case Else
                    lstTemp2.Add(obj)
            End Select
        Next

        Return lstTemp2
    End Function

    ''' <summary>
    ''' Paints a budget-progress bar behind the percent and difference cells. Any other column is
    ''' handed back to default drawing.
    ''' </summary>
    Private Sub tre_CustomDrawNodeCell(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.CustomDrawNodeCellEventArgs)
        Dim strCol As String = e.Column.FieldName
        'Exit if not one of the bound columns
        Select Case strCol
            Case clsLinqBudgetLine.menmCols.BudgetPercent.ToString, clsLinqBudgetLine.menmCols.BudgetDifference.ToString
            Case Else
                'Not for us
                e.Handled = False
                Exit Sub
        End Select

        'Get Data associated with the Node
        Dim tre As TreeList = CType(sender, TreeList)
        Dim obj As clsLinqBudgetLine = CType(tre.GetDataRecordByNode(e.Node), clsLinqBudgetLine)

        'Color
        Dim col As New Color

        'get the width of the bar for the data value
        Dim intWidth As Integer = 0
        If obj IsNot Nothing Then
            ' The bar width is capped at the full cell width. For a 100-pixel cell at 0.456, the
            ' width is Convert.ToInt32(45.6), which is 46. At 1.3, the value is capped at 1 and
            ' the bar fills all 100 pixels.
            intWidth = Convert.ToInt32(e.Bounds.Width * Math.Min(obj.BudgetPercent, 1D))
        End If

        'Get Color
        If obj IsNot Nothing AndAlso (obj.TypeCode = "I" And obj.BudgetPercent >= 1D _
            Or obj.TypeCode = "E" And obj.BudgetPercent < 1D) Then
            col = mcolPastelGreen
        Else
            col = mcolPastelRed
        End If

        'Draw rectangle
        Using br As New SolidBrush(col)
            ' The rectangle is inset by one pixel on every side so the cell's border stays
            ' visible.
            e.Graphics.FillRectangle(br, New Rectangle(e.Bounds.X + 1, e.Bounds.Y + 1, intWidth - 2, e.Bounds.Height - 2))
        End Using
    End Sub

    ''' <summary>
    ''' Sets per-cell appearance. Edit mode has its own rule that returns early; otherwise the rules
    ''' are a bold header description, colour on the actual amount, and a highlight on the button
    ''' column.
    ''' </summary>
    Private Sub tre_NodeCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.GetCustomNodeCellStyleEventArgs)
        'Get data
        Dim tre As TreeList = CType(sender, TreeList)
        Dim obj As clsLinqBudgetLine = CType(tre.GetDataRecordByNode(e.Node), clsLinqBudgetLine)

        'Exclude from view
        If (mblnInEditMode And obj IsNot Nothing) AndAlso
            Me.GetEditStatus(obj) <> menmEditStatus.EditDelete Then
            If e.Column Is tre.Columns(clsLinqBudgetLine.menmCols.Description.ToString) Or
                e.Column Is tre.Columns(clsLinqBudgetLine.menmCols.Actual.ToString) Then
                e.Appearance.ForeColor = Color.Gray
            Else
                e.Appearance.ForeColor = e.Appearance.BackColor
            End If
            e.Appearance.Font = e.Appearance.Font.GetItalic
            Exit Sub
        End If

        'Bold header
        If e.Column Is tre.Columns(clsLinqBudgetLine.menmCols.Description.ToString) Then
            If obj IsNot Nothing Then
                If obj.ClassCode = "H" Then
                    e.Appearance.Font = e.Appearance.Font.GetBold
                End If
            End If
        ElseIf e.Column Is tre.Columns(clsLinqBudgetLine.menmCols.Actual.ToString) Then
            'Bold and Color based on over or under budget
            If obj IsNot Nothing Then
                ' Reaching 100% or more of budget gives a bold actual amount. It is green for
                ' income and red for expense; lines below 100% keep the default look.
                If (obj.AccountCategory = mgrGXStatic.genmAccountCategory.Income) And
                    obj.BudgetPercent >= 1D Then
                    e.Appearance.Font = e.Appearance.Font.GetBold
                    e.Appearance.ForeColor = Color.Green
                End If
                If (obj.AccountCategory = mgrGXStatic.genmAccountCategory.Expense) And
                    obj.BudgetPercent >= 1D Then
                    e.Appearance.Font = e.Appearance.Font.GetBold
                    e.Appearance.ForeColor = Color.Red
                End If
            End If
        ElseIf e.Column Is tre.Columns.ColumnByName(menmUnboundCols.Buttons.ToString) Then
            'highlight row
            If e.Node Is tre.FocusedNode Then
                ' The focused row's button cell uses a colour read from the current skin's custom
                ' property, so the highlight follows the active look-and-feel.
                e.Appearance.BackColor = CommonSkins.GetSkin(tre.LookAndFeel).Colors.GetColor(mcstrSkinCustomPropertyHighlight)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Select Case True takes the first case that is true. A line with a budget is therefore
    ''' EditDelete even when it would also count as excluded; Excluded only applies to lines without
    ''' a budget.
    ''' </summary>
    Private Function GetEditStatus(ByVal obj As clsLinqBudgetLine) As menmEditStatus
        Select Case True
            Case obj.HasBudget()
                Return menmEditStatus.EditDelete
            Case obj.IsExcludedForSelection()
                Return menmEditStatus.Excluded
            Case Else
                Return menmEditStatus.Add
        End Select
    End Function

    Private Sub tre_CustomNodeCellEdit(sender As Object, e As GetCustomNodeCellEditEventArgs)
        Dim obj As clsLinqBudgetLine = CType(e.Node.TreeList.GetDataRecordByNode(e.Node), clsLinqBudgetLine)

        ' The button column gets a different repository editor per row, looked up by the status
        ' name in the tree's RepositoryItems. Excluded rows get Nothing, so no per-row editor is
        ' assigned.
        If e.Column.Name = menmUnboundCols.Buttons.ToString Then
            Select Case GetEditStatus(obj)
                Case menmEditStatus.Add
                    e.RepositoryItem = CType(sender, TreeList).RepositoryItems(menmEditStatus.Add.ToString)
                Case menmEditStatus.EditDelete
                    e.RepositoryItem = CType(sender, TreeList).RepositoryItems(menmEditStatus.EditDelete.ToString)
                Case menmEditStatus.Excluded
                    e.RepositoryItem = Nothing
            End Select
        End If

    End Sub

    Private Sub tre_ShowingEditor(sender As Object, e As CancelEventArgs)
        'Get data
        Dim tre As TreeList = CType(sender, TreeList)
        Dim obj As clsLinqBudgetLine = CType(tre.GetDataRecordByNode(tre.FocusedNode), clsLinqBudgetLine)

        'Block editing on regular view or on excluded accounts
        If Not mblnInEditMode OrElse Me.GetEditStatus(obj) = menmEditStatus.Excluded Then
            e.Cancel = True
        End If

    End Sub

    Private Sub tre_DoubleClick(sender As Object, e As EventArgs)
        'only during edit mode
        If mblnInEditMode Then
            'Get data
            Dim tre As TreeList = CType(sender, TreeList)
            Dim obj As clsLinqBudgetLine = CType(tre.GetDataRecordByNode(tre.FocusedNode), clsLinqBudgetLine)

            ' Double-click only opens the edit dialog for lines that already have a budget. Lines
            ' without one must use the Add button or the context menu.
            Select Case Me.GetEditStatus(obj)
                Case menmEditStatus.Add
                    Exit Sub
                Case menmEditStatus.EditDelete
                    Me.EditBudget(obj)
                Case menmEditStatus.Excluded
                    Exit Sub
            End Select
        End If

    End Sub

    Private Sub tre_AddButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        'Get data
        Dim tre As TreeList = CType(CType(sender, DevExpress.XtraEditors.ButtonEdit).Parent, TreeList)
        Dim obj As clsLinqBudgetLine = CType(tre.GetDataRecordByNode(tre.FocusedNode), clsLinqBudgetLine)

        ' Only button index 1 acts; index 0 is deliberately inert.
        Select Case e.Button.Index
            Case 0
                'Do nothing
            Case 1
                Me.AddBudget(obj)
        End Select
    End Sub

    Private Sub tre_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs)
        If TypeOf e.Menu Is DevExpress.XtraTreeList.Menu.TreeListNodeMenu Then
            'Get valid tree object
            Dim tre As TreeList = CType(sender, TreeList)
            ' The right-clicked node is made the focused node first. Handlers and editors that
            ' read FocusedNode then act on the row the menu was opened for.
            tre.FocusedNode = CType(e.Menu, DevExpress.XtraTreeList.Menu.TreeListNodeMenu).Node

            'Get the associated object to the node
            Dim obj As clsLinqBudgetLine = CType(tre.GetDataRecordByNode(CType(e.Menu, DevExpress.XtraTreeList.Menu.TreeListNodeMenu).Node), clsLinqBudgetLine)
            Dim eStatus As menmEditStatus = GetEditStatus(obj)

            'Create the menu select based on this information
            Select Case eStatus
                Case menmEditStatus.Add
                    CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem(utlMsg.GetString(755366027, "", "", ""), AddressOf Me.mnu_AddBudget))
                    CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem(utlMsg.GetString(-1770814456, "", "", ""), AddressOf Me.mnu_TransactionReport))  '"Transaction Report
                Case menmEditStatus.EditDelete
                    CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem(utlMsg.GetString(768338252, "", "", ""), AddressOf mnu_EditBudget))
                    CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem(utlMsg.GetString(-408529157, "", "", ""), AddressOf mnu_DeleteBudget))
                    CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem(utlMsg.GetString(-1770814456, "", "", ""), AddressOf Me.mnu_TransactionReport))  '"Transaction Report
                Case menmEditStatus.Excluded
                    CType(e.Menu, DXSubMenuItem).Items.Add(New DXMenuItem(utlMsg.GetString(-1770814456, "", "", ""), AddressOf Me.mnu_TransactionReport))  '"Transaction Report
            End Select

            'Attach the node and its data to each menu item
            Dim objMenuData As New clsMenuData(tre.FocusedNode, obj)
            ' The tag is set on every item in the menu, not only the ones added above. Each item
            ' therefore carries the same node and line for its click handler.
            For Each itm As DXMenuItem In CType(e.Menu, DXSubMenuItem).Items
                itm.Tag = objMenuData
            Next
        End If

    End Sub

    ''' <summary>
    ''' Button 0 edits and button 1 deletes the focused line's budget. This is the button editor
    ''' assigned to EditDelete rows.
    ''' </summary>
    Private Sub tre_EditButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        'Get data
        Dim tre As TreeList = CType(CType(sender, DevExpress.XtraEditors.ButtonEdit).Parent, TreeList)
        Dim obj As clsLinqBudgetLine = CType(tre.GetDataRecordByNode(tre.FocusedNode), clsLinqBudgetLine)

        Select Case e.Button.Index
            Case 0
                'Edit 
                Me.EditBudget(obj)
            Case 1
                'Delete
                Me.DeleteBudget(obj)
        End Select

        'Button selections
        'EditButton.Index == 0
        'DeleteButton.Index == 1
    End Sub

    ''' <summary>
    ''' Creates a new budget record for the current fiscal-year selection and the line's account,
    ''' and opens it in the values dialog. The line is updated only when the dialog returns OK.
    ''' </summary>
    Private Sub AddBudget(ByVal obj As clsLinqBudgetLine)
        'Create New Object
        Dim objNew As New clsGXBudget

        'set parameters
        objNew.FiscalYearID = CStr(cboFiscalYear.EditValue)
        ' AEDarkness is raised for the life of the modal dialog and lowered after it closes,
        ' whatever the dialog result.
        objNew.AccountID = obj.AccountID

        'Set status color
        Me.AEDarkness = True

        'open form
        Using frm As New frmBudgetValues
            frm.InitializeForm(objNew)
            If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                'No need to show update to the node because we will be refreshing
                obj.SetBudget(frm.GetBudget)
                Me.UpdateTotals()
            End If
        End Using

        'Set status color
        Me.AEDarkness = False
    End Sub

    Private Sub EditBudget(ByVal obj As clsLinqBudgetLine)
        'Set status color
        Me.AEDarkness = True

        'Open form
        Using frm As New frmBudgetValues
            ' The dialog receives a clone of the line's budget. Cancelling therefore leaves the
            ' line's own budget object untouched, and only OK replaces it through SetBudget.
            frm.InitializeForm(obj.GetBudget.Clone)
            If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                'No need to show update to the node because we will be refreshing
                obj.SetBudget(frm.GetBudget)
                Me.UpdateTotals()
            End If
        End Using

        'Set status color
        Me.AEDarkness = False
    End Sub


    ''' <summary>
    ''' Asks for confirmation, deletes through mgrGXBudget, and then clears the budget from the
    ''' line.
    ''' </summary>
    Private Sub DeleteBudget(ByVal obj As clsLinqBudgetLine)
        'ask
        If utlMsg.ShowConfirmation(utlMsg.GetString(-1766150639, "", "", "")) = Windows.Forms.DialogResult.Yes Then
            'get budget
            Dim objBudget As clsGXBudget = obj.GetBudget

            'delete 
            If Not mgrGXBudget.DeleteBudget(objBudget) Then
                glbError.ShowError()
                Exit Sub
            End If

            'Remove 
            obj.SetBudget(Nothing)

            'Update Totals
            UpdateTotals()
        End If
    End Sub

    ''' <summary>
    ''' The flag is set first because EditModeDisable and UpdateEditMode both read mblnInEditMode
    ''' rather than the check box.
    ''' </summary>
    Private Sub ckbAddAccountsIncome_CheckedChanged(sender As Object, e As EventArgs) Handles ckbEditBudgetIncome.CheckedChanged
        'set Edit Status
        mblnInEditMode = ckbEditBudgetIncome.Checked

        'The other grid SHOULD be disabled
        'This is necessary because income and expense are both busy fighting for a hold on Darkness
        pnlExpense.Enabled = Not ckbEditBudgetIncome.Checked

        'Set Button text
        ckbEditBudgetIncome.Text = CStr(IIf(ckbEditBudgetIncome.Checked, utlMsg.GetString(760157461, "", "", ""), utlMsg.GetString(-374208772, "", "", "")))

        'use overall subroutine
        EditModeDisable(ckbEditBudgetIncome.Checked)

        'Now the grid
        UpdateEditMode(treIncome)
    End Sub

    ''' <summary>
    ''' This mirrors the income handler for the expense tree: one shared edit flag, and the income
    ''' panel is disabled so only one tree can be in edit mode at a time.
    ''' </summary>
    Private Sub ckbAddAccountsExpense_CheckedChanged(sender As Object, e As EventArgs) Handles ckbEditBudgetExpense.CheckedChanged
        'set Edit Status
        mblnInEditMode = ckbEditBudgetExpense.Checked

        'The other grid SHOULD be disabled
        'This is necessary because income and expense are both busy fighting for a hold on Darkness
        pnlIncome.Enabled = Not ckbEditBudgetExpense.Checked

        'Set Button text
        ckbEditBudgetExpense.Text = CStr(IIf(ckbEditBudgetExpense.Checked, utlMsg.GetString(760157461, "", "", ""), utlMsg.GetString(1292533589, "", "", "")))

        'Use overall subroutine
        EditModeDisable(ckbEditBudgetExpense.Checked)

        'Now the grid
        UpdateEditMode(treExpense)
    End Sub

    ''' <summary>
    ''' The filter panel follows the passed-in value. The background colours are chosen from
    ''' mblnInEditMode, so the flag must already be set before this call.
    ''' </summary>
    Private Sub EditModeDisable(ByVal blnChecked As Boolean)
        'Disable the filters
        pnlFilter.Enabled = Not blnChecked

        'Set Background Color
        'This needs to be on to give the darkness effect, but it does prevent the Charts from changing, hence need this
        Me.BackColor = If(mblnInEditMode, mcolDisabled, mcolEnabled)
        chtIncome.BackColor = If(mblnInEditMode, mcolDisabled, mcolEnabled)
        chtExpense.BackColor = If(mblnInEditMode, mcolDisabled, mcolEnabled)
    End Sub

    ''' <summary>
    ''' Re-applies row visibility and the column layout for the current mode, then scrolls the
    ''' focused node back into view. Hiding rows may otherwise leave it off screen.
    ''' </summary>
    Public Sub UpdateEditMode(ByVal ctl As TreeList)
        'do both of these 
        UpdateShowHide(ctl)
        UpdateShowButtons(ctl)
        If ctl.FocusedNode IsNot Nothing Then
            ctl.MakeNodeVisible(ctl.FocusedNode)
        End If
    End Sub

    ''' <summary>
    ''' Applies the current show/hide rule to both trees, as used after reloading data.
    ''' </summary>
    Private Sub UpdateShowHide()
        'changes whether or not you want to show
        Me.UpdateShowHide(Me.treIncome)
        Me.UpdateShowHide(Me.treExpense)
    End Sub

    ''' <summary>
    ''' BeginUpdate and EndUpdate wrap the node walk so the tree repaints once, not once per node.
    ''' The clsTreeOpShowHide operation is run over every node through NodesIterator, using the
    ''' current edit flag.
    ''' </summary>
    Private Sub UpdateShowHide(ByVal ctlTree As TreeList)
        'These need to be called in sequence,
        'Calling update ShowEditMode after the tree should not result in the Toggle list being filled
        'Which is why it is done as a separate step.
        ctlTree.BeginUpdate()
        Dim treOP As New clsTreeOpShowHide(mblnInEditMode)
        ctlTree.NodesIterator.DoOperation(treOP)
        ctlTree.EndUpdate()
    End Sub

    Public Sub UpdateShowButtons(ByVal ctl As TreeList)
        ' The budget and budget-percent columns are taken by position (indexes 12 and 14), not by
        ' name. Any change to the column order changes which columns this hides.
        Dim colButtons As TreeListColumn = ctl.Columns.ColumnByName(menmUnboundCols.Buttons.ToString)
        Dim colBudget As TreeListColumn = ctl.Columns(12)
        Dim colBudgetPercent As TreeListColumn = ctl.Columns(14)
        ' Edit mode swaps those two columns for the button column. Leaving edit mode restores the
        ' column choice through SetShowColumn and hides the buttons.
        If mblnInEditMode Then
            colBudget.Visible = False
            colBudgetPercent.Visible = False
            colButtons.Visible = True
        Else
            Me.SetShowColumn()
            colButtons.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Three refresh steps run in order: LayoutChanged makes both trees re-run their draw and style
    ''' events against the changed lines, then the header labels and charts are recomputed.
    ''' </summary>
    Private Sub UpdateTotals()
        'Update Trees
        treIncome.LayoutChanged()
        treExpense.LayoutChanged()

        'Update Header Calculations
        UpdateHeaders()

        'Update Charts
        UpdateCharts()
    End Sub

    Private Sub UpdateHeaders()
        'Income
        mdecIncomeActual = (From x As clsLinqBudgetLine In mlstBudgetLineIncome
                                    Where x.GetAccount.ClassCode = "H"
                                    Select x.Actual).Sum
        mdecIncomeBudget = (From x As clsLinqBudgetLine In mlstBudgetLineIncome
                                    Where x.GetAccount.ClassCode = "H"
                                    Select x.Budget).Sum

        lblIncomeHeaderActual.Text = FormatCurrency(mdecIncomeActual, 0)
        lblIncomeHeaderBudget.Text = FormatCurrency(mdecIncomeBudget, 0)
        UpdateHeaderDifference(lblIncomeHeaderDifference, mdecIncomeActual, mdecIncomeBudget)

        'Expense
        mdecExpenseActual = (From x As clsLinqBudgetLine In mlstBudgetLineExpense
                                    Where x.GetAccount.ClassCode = "H"
                                    Select x.Actual).Sum
        mdecExpenseBudget = (From x As clsLinqBudgetLine In mlstBudgetLineExpense
                                    Where x.GetAccount.ClassCode = "H"
                                    Select x.Budget).Sum

        lblExpenseHeaderActual.Text = FormatCurrency(mdecExpenseActual, 0)
        lblExpenseHeaderBudget.Text = FormatCurrency(mdecExpenseBudget, 0)
        UpdateHeaderDifference(lblExpenseHeaderDifference, mdecExpenseActual, mdecExpenseBudget)

        'Net
        mdecNetActual = mdecIncomeActual - mdecExpenseActual
        mdecNetBudget = mdecIncomeBudget - mdecExpenseBudget

        lblNetActual.Text = FormatCurrency(mdecNetActual, 0)
        lblNetBudget.Text = FormatCurrency(mdecNetBudget, 0)
        UpdateHeaderDifference(lblNetDifference, mdecNetActual, mdecNetBudget)
    End Sub

    Private Sub UpdateHeaderDifference(ByVal lbl As DevExpress.XtraEditors.LabelControl, ByVal decActual As Decimal, ByVal decBudget As Decimal)
        ' The difference is budget minus actual, and zero counts as under budget. With actual 1200
        ' and budget 1000, decDiff is -200, so the over-budget text is shown with 200. The same
        ' rule applies to income, net and expense alike.
        Dim decDiff As Decimal = decBudget - decActual

        If decDiff >= 0 Then
            'Under budget
            lbl.Text = String.Format(utlMsg.GetString(982118706, "", "", ""), FormatCurrency(decDiff, 0))  '({0}) under budget
        Else
            'Over Budget
            lbl.Text = String.Format(utlMsg.GetString(-1887927555, "", "", ""), FormatCurrency(Math.Abs(decDiff), 0))  '({0}) over budget
        End If
    End Sub

    Private Sub cboFiscalYear_EditValueChanged(sender As Object, e As EventArgs) Handles cboFiscalYear.EditValueChanged
        ' Changes raised while the form is loading are ignored. The reload happens only on a user
        ' change of fiscal year.
        If mblnLoading Then Exit Sub

        'Reload data and headers
        Me.ReloadBudgetData()
    End Sub

    ''' <summary>
    ''' The order matters: the fiscal year is read before the date range is set, and both come
    ''' before the data is fetched. Row visibility and totals are then rebuilt from the new lists.
    ''' </summary>
    Private Sub ReloadBudgetData()
        'get selections
        SetFiscalYear()

        'set dates
        SetDateRange()

        'get data
        GetBudgetData()

        'update tree
        UpdateShowHide()
        UpdateTotals()
    End Sub

End Class
