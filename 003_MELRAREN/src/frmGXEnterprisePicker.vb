''' <summary>
''' A modal picker that lets the user tick active enterprises in a two-column grid and hands the
''' ticked ones back through SelectedItems as ID-to-name pairs. InitializeForm loads the active
''' list, builds the columns and fills the rows, leaving out any IDs the caller passed to exclude.
''' Clicks, double-clicks and the All button only change the grid's check boxes. The selection table
''' is updated from those boxes only when the form closes with OK, or just before an added
''' enterprise forces a refill; any other close empties it.
''' </summary>
Friend Class frmGXEnterprisePicker
    Implements IAEForm

#Region "Private def"

    ''' <summary>
    ''' Order must match the columns added in FormatGrid.
    ''' </summary>
    Private Enum menmCols
        ''' <summary>
        ''' Column 0 holds the read-only EnterpriseID, and column 1 holds the description together
        ''' with the row's check box.
        ''' </summary>
        intID
        intName
    End Enum

    Private mlstEnterprises As List(Of clsGXEnterprises)
    ''' <summary>
    ''' Keyed by the ID text with the name as value; it is read by FillGrid to restore ticks and
    ''' written only by UpdateSelectedItems or the closing handler.
    ''' </summary>
    Private mhshSelectedItems As New Hashtable
    ''' <summary>
    ''' Starts empty, so the parameterless InitializeForm shows every active enterprise.
    ''' </summary>
    Private mhshKeysToExclude As New Hashtable

#End Region

#Region "Properties"

    Public ReadOnly Property SelectedItems As Hashtable
        Get
            Return mhshSelectedItems
        End Get
    End Property

    Public Function InitializeForm(hshKeysToExclude As Hashtable) As Boolean
        ' The caller's table is used directly, and it must not be Nothing because FillGrid calls
        ' ContainsKey on it for every enterprise.
        mhshKeysToExclude = hshKeysToExclude
        Return InitializeForm()
    End Function

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        ' Set properties
        AESetupBase(Me)

        'Initialize form language independent strings
        SetGuiStrings()

        'Get data to fill
        GetData()

        ' Format grids
        FormatGrid()

        ' Leave Data to fill the grid with based on if the screen is adding new records (no data) or 
        ' editing existing records (data and/or allowing both)
        FillGrid()

        AESetupResize()
        Return True

    End Function

#End Region

#Region "Private - Form"

    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(-583277064, "", "", "") 'Enterprises
        Me.lblEnterprisesHeader.agxText = utlMsg.GetString(-583277064, "", "", "") 'Enterprises
        Me.btnCancel.Text = utlMsg.GetString(-227292745, "", "", "") 'Cancel
        Me.btnAdd.Text = utlMsg.GetString(-1795630370, "", "", "") 'Add
        Me.btnOk.Text = utlMsg.GetString(1882883125, "", "", "") 'Ok
        Me.btnAll.Text = utlMsg.GetString(2143106574, "", "", "") 'All
    End Sub

    Private Sub GetData()
        mlstEnterprises = mgrGXEnterprises.GetListActive()
    End Sub

#End Region

#Region "Private - Quantities"

    Private Sub FormatGrid()
        With Me.flxList
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            ' With no fixed rows, data starts at row 0, which FillGrid relies on when it selects
            ' row 0.
            .agxSetFixedRows(0)
            .agxSetRowCount(0)
            .agxExtendLastCol = True
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iString, "", 135, True)
        End With
    End Sub

    Private Sub FillGrid()

        Me.flxList.agxRedrawOff()
        Me.flxList.agxClearRows()

        ' intRow only advances for rows that are actually added, so skipped enterprises leave no
        ' gaps.
        Dim intRow As Integer = Me.flxList.agxFirstRow
        For Each objEnterprise As clsGXEnterprises In mlstEnterprises
            If Not mhshKeysToExclude.ContainsKey(objEnterprise.EnterpriseID) Then
                Me.flxList.agxAddRow()
                Me.flxList(intRow, menmCols.intID) = objEnterprise.EnterpriseID
                Me.flxList(intRow, menmCols.intName) = objEnterprise.Description
                ' Re-applies earlier selections after a refill from Add, which would otherwise
                ' lose every tick.
                If mhshSelectedItems.ContainsKey(objEnterprise.EnterpriseID) Then
                    flxList.SetCellCheck(intRow, menmCols.intName, C1.Win.C1FlexGrid.CheckEnum.Checked)
                Else
                    flxList.SetCellCheck(intRow, menmCols.intName, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
                End If
                intRow = intRow + 1
            End If
        Next

        If Me.flxList.agxRowCount > 0 Then
            Me.flxList.agxSelect(0, menmCols.intName, False)
        End If

        Me.flxList.agxRedrawOn()

    End Sub

#End Region

#Region "Private - events"

    Private Sub frmEnterprisePicker_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            UpdateSelectedItems()
        Else
            ' Any close other than OK leaves SelectedItems empty, even if the caller had seen
            ' items in it before.
            mhshSelectedItems = New Hashtable()
        End If
    End Sub

    Private Sub UpdateSelectedItems()

        ' Loop through checked items
        With Me.mhshSelectedItems
            ' Only rows shown in the grid are touched, so keys that were already in the table for
            ' excluded enterprises stay as they are.
            If Me.flxList.agxRowCount <> 0 Then
                Dim strID As String
                Dim strName As String
                For intRow As Integer = Me.flxList.agxFirstRow To Me.flxList.agxLastRow
                    strID = CStr(flxList(intRow, menmCols.intID))
                    strName = CStr(flxList(intRow, menmCols.intName))
                    If Me.flxList.agxGetCellCheck(intRow, menmCols.intName) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                        If Not Me.mhshSelectedItems.ContainsKey(strID) Then
                            Me.mhshSelectedItems.Add(strID, strName)
                        End If
                    Else
                        If Me.mhshSelectedItems.ContainsKey(strID) Then
                            Me.mhshSelectedItems.Remove(strID)
                        End If
                    End If
                Next
            End If
        End With

    End Sub

    Private Sub flxList_agxDoubleClick(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxList.agxDoubleClick
        ' Setting DialogResult closes the modal form, so FormClosing then copies this tick into
        ' SelectedItems.
        flxList.agxSetCellCheck(e.Row, menmCols.intName, C1.Win.C1FlexGrid.CheckEnum.Checked)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub flxList_agxClick(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxList.agxClick
        ' Toggles the name column's check box, so clicking the same row twice restores its
        ' original state.
        If flxList.agxGetCellCheck(e.Row, menmCols.intName) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
            flxList.agxSetCellCheck(e.Row, menmCols.intName, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
        Else
            flxList.agxSetCellCheck(e.Row, menmCols.intName, C1.Win.C1FlexGrid.CheckEnum.Checked)
        End If
    End Sub

    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        CheckAll()
    End Sub

    Private Sub CheckAll()

        Dim intRow As Integer
        Dim intCounter As Integer

        'Check All Unchecked, if none
        For intRow = Me.flxList.agxFirstRow To Me.flxList.agxLastRow
            If Me.flxList.GetCellCheck(intRow, menmCols.intName) = C1.Win.C1FlexGrid.CheckEnum.Unchecked Then
                Me.flxList.SetCellCheck(intRow, menmCols.intName, C1.Win.C1FlexGrid.CheckEnum.Checked)
                intCounter += 1
            End If
        Next

        'Uncheck All, if all rows are already selected
        If intCounter = 0 Then
            For intRow = Me.flxList.agxFirstRow To Me.flxList.agxLastRow
                If Me.flxList.GetCellCheck(intRow, menmCols.intName) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                    Me.flxList.SetCellCheck(intRow, menmCols.intName, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
                End If
            Next
        End If

    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Add()
    End Sub

    Private Sub Add()
        Using objForm As New frmGXEnterpriseEdit
            ' An enterprise saved as inactive is not added, which matches GetListActive only
            ' listing active ones.
            If objForm.ShowDialog = DialogResult.OK AndAlso objForm.Enterprise.IsActive Then
                mlstEnterprises.Add(objForm.Enterprise)
                ' Saves the current ticks before FillGrid clears the rows and rebuilds them from
                ' mhshSelectedItems.
                UpdateSelectedItems()
                FillGrid()
                flxList.Select(flxList.Rows.Count - 1, 0)
            End If
        End Using
    End Sub

#End Region

End Class 'frmGXEnterprisePicker
