Imports System.Collections.Specialized

''' <summary>
''' A dialog to assign benchmarking expense accounts to categories
''' </summary>
Friend Class frmBenchmarkingExpense

    ''' <summary>
    ''' Values must follow the order of the agxAddCol calls in FormatGrid.
    ''' </summary>
    Private Enum meCols
        iAcctNo
        iDescription
        iCategory
    End Enum

    Private WithEvents mobjDirty As New DirtyHelperNew
    '''<summary>Form init. method. Call prior to showing form. Pass the assignemnts list as a ref.</summary>
    Friend Function InitializeForm(lstExpenseCategories As List(Of GARDENIA.AEListItemString), ByRef lstAccountAssignments As List(Of clsGXAccounts), lstExpenseAccounts As List(Of clsGXAccounts), strCaption As String) As Boolean
        Dim sListItm As GARDENIA.AEListItemString

        AESetupBase(Me)
        mlstExpenseAccounts = lstExpenseAccounts
        ' The caller's list object is kept, not copied. SaveData clears and refills this same
        ' list, so the caller sees the new assignments.
        mlstAccountAssignments = lstAccountAssignments
        mlstAccountAssignmentsSimplified = New List(Of clsGXAccounts)

        mdicListTypes = New ListDictionary
        ' Key -1 maps to blank text so the drop-down offers an empty choice. SaveData treats both
        ' "" and "-1" as unassigned.
        mdicListTypes.Add(-1, "")

        For Each sListItm In lstExpenseCategories
            mdicListTypes.Add(sListItm.ID, sListItm.Text)
        Next

        Me.Text = strCaption

        Return True
    End Function

    Private Sub frmBenchmarkingExpense_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mobjDirty.CreateEvent(flxMain)
        SetCaptions()
        FormatGrid()
        LoadGrid()
        AESetupResize()
        mbLoaded = True
        ' Reset after loading so that filling the grid, watched since CreateEvent, does not count
        ' as a user change.
        mobjDirty.IsDirty = False
    End Sub

    'Collection of the full list of expense accounts which are postable
    Private mlstExpenseAccounts As List(Of clsGXAccounts)
    'Collection used to store current assigments.
    Private mlstAccountAssignments As List(Of clsGXAccounts)

    'The dictionary list for category selection popup list
    Private mdicListTypes As ListDictionary

    'A simplified list used to track assignments in this class
    Private mlstAccountAssignmentsSimplified As List(Of clsGXAccounts)

    Private mbLoaded As Boolean

    Private Sub SetCaptions()
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")
        btnOk.Text = utlMsg.GetString(1882883125, "", "", "")
    End Sub

    Private Sub FormatGrid()
        With flxMain
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetFixedRows(1)
            .agxSetRowCount(0)
            .agxExtendLastCol = True
            ' Narrow column that holds the AccountID. SaveData uses it to find the account for
            ' each row.
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False) 'Account Number
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(552521604, "", "", ""), 266, True) 'Account Description
            .agxAddCol(agxFlexGrid.meStyle.iString, utlMsg.GetString(865647829, "", "", ""), 200, True) '*Category
            ' The DataMap shows the category text, but the cell keeps the dictionary key. SaveData
            ' reads that key as the category ID.
            flxMain.Cols(meCols.iCategory).DataMap = mdicListTypes
        End With
    End Sub

    Private Sub LoadGrid()
        Dim objAccount As clsGXAccounts

        flxMain.BeginUpdate()
        For Each objAccount In mlstExpenseAccounts
            If objAccount.IsPostable Then
                flxMain.agxAddRow()
                flxMain(flxMain.agxLastRow, meCols.iAcctNo) = objAccount.AccountID
                flxMain(flxMain.agxLastRow, meCols.iDescription) = objAccount.AccountString
                If mlstAccountAssignments.Exists(Function(x) x.AccountID = objAccount.AccountID) Then
                    Dim objAssignment As clsGXAccounts = mlstAccountAssignments.Find(Function(x) x.AccountID = objAccount.AccountID)
                    flxMain(flxMain.agxLastRow, meCols.iCategory) = objAssignment.ExpenseCategory
                Else
                    flxMain(flxMain.agxLastRow, meCols.iCategory) = String.Empty
                End If
                SetGridBold(flxMain.agxLastRow)
            End If
        Next
        flxMain.EndUpdate()
    End Sub

    ''' <summary>
    ''' Bolds text if category is set, unbolds if category is not set, this is apparently how you set a cells style in c1 flex grid. 
    ''' There is probably a prettier way to do this, but i can't find it.
    ''' </summary>
    Private Sub SetGridBold(intRow As Integer)
        If flxMain(intRow, meCols.iCategory).ToString = "" OrElse flxMain(intRow, meCols.iCategory).ToString = "-1" Then
            flxMain.agxSetCellStyle(intRow, meCols.iCategory, agxFlexGrid.meStyle.iString)
        Else
            flxMain.agxSetCellStyle(intRow, meCols.iCategory, agxFlexGrid.meStyle.iStringBold)
        End If
    End Sub
    Private Sub flxMain_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxMain.AfterEdit
        SetGridBold(e.Row)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If Not mobjDirty.IsDirty Then
            Me.Close()
        Else
            If SaveData() Then Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim eConfirm As DialogResult

        If mobjDirty.IsDirty Then
            Me.BringToFront()
            eConfirm = utlMsg.ShowSaveConfirmation()
            Select Case eConfirm
                ' Cancel, or a failed save, keeps the form open. No closes and discards the edits.
                Case DialogResult.Cancel : e.Cancel = True : Exit Sub
                Case DialogResult.Yes : If Not SaveData() Then e.Cancel = True : Exit Sub
            End Select
        End If
    End Sub

    Private Function SaveData() As Boolean
        'Returns a list of assignments made. Only save selected accounts in the list below
        Dim lstAssignments As List(Of clsGXAccounts) = New List(Of clsGXAccounts)
        Dim strategyID As String

        ' Only grid rows are saved. Rows exist only for postable accounts, so an earlier
        ' assignment to a non-postable account is dropped.
        For intRow As Integer = flxMain.agxFirstRow To flxMain.agxLastRow
            strategyID = flxMain(intRow, meCols.iCategory).ToString()
            If strategyID <> "" And strategyID <> "-1" Then
                Dim acctNumber As String = (flxMain(intRow, meCols.iAcctNo)).ToString
                Dim objAccount As clsGXAccounts = mlstExpenseAccounts.Find(Function(x) x.AccountID = acctNumber)
                ' This sets the category on the shared account object from mlstExpenseAccounts and
                ' adds that same object to the result.
                objAccount.ExpenseCategory = strategyID
                lstAssignments.Add(objAccount)
            End If
        Next

        mlstAccountAssignments.Clear()
        mlstAccountAssignments.AddRange(lstAssignments)

        ' Cleared before Close runs, so Form_Closing does not ask to save again. DialogResult OK
        ' tells the caller the list was replaced.
        mobjDirty.IsDirty = False
        MyBase.DialogResult = Windows.Forms.DialogResult.OK
        Return True
    End Function

End Class
