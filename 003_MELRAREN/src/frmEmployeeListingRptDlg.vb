Partial Class frmEmployeeListingRptDlg
    Inherits agxReportForm

    ''' <summary>
    ''' Values are grid column indexes and must stay in the same order as the agxAddCol calls in
    ''' FormatGrid.
    ''' </summary>
    Private Enum menmCols
        intID
        intSelected
        intNumber
        intName
        intStatus
        intTag
    End Enum

    ''' <summary>
    ''' Ready only when at least one employee row is ticked.
    ''' </summary>
    Public Overrides ReadOnly Property IsReady As Boolean
        Get
            Dim lngIndex As Integer
            With flxMain
                For lngIndex = .agxFirstRow To .agxLastRow
                    If .agxGetCellCheck(lngIndex, menmCols.intSelected) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                        Return True
                    End If
                Next
            End With

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Order matters: the combo and grid columns must exist before RefreshGrid reads cboTag and
    ''' fills the cells. Any failure records the error and returns False.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean

        Try
            ' Set form size and position
            utlForm.GetPositionSize(Me)
            'Set Tab on Enter
            utlForm.SetTabOnEnter(Me)
            SetGUIStrings()
            LoadCombos()
            FormatGrid()
            RefreshGrid()
        Catch Exc As Exception
            glbError.SetError(Exc)
            Return False
        End Try
        Return True

    End Function

    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call flxMain.agxTurnOnHighlighting(btnSelectAll, menmCols.intSelected)
    End Sub

    Private Sub SetGUIStrings()

        grpReportType.Text = utlMsg.GetString(-1286646212)
        optSummary.Text = utlMsg.GetString(1097889328)  ' Summary
        optDetail.Text = utlMsg.GetString(1186915879)   ' Detail

        grpEmployeePayStatus.Text = utlMsg.GetString(-139784468)    ' !!Pay Status
        chkActive.Text = utlMsg.GetString(-1140138211)          ' Active
        chkLeave.Text = utlMsg.GetString(-770151428)            ' Leave
        chkTerminated.Text = utlMsg.GetString(-724038532)       ' Terminated

        grpTag.Text = utlMsg.GetString(-66804134)               ' !!Tag

        btnSelectAll.Text = utlMsg.GetString(1192001580)        ' Select All
        lblEmployeeHeader.Text = utlMsg.GetString(998632425)    ' Employees
    End Sub

    Private Sub LoadCombos()
        Dim lstItems As List(Of GARDENIA.AEListItemString)

        lstItems = mgrGXEmployees.GetEmployeeTagsAsListItems(True, True, True)
        mgrGXStatic.StSLoadComboApplyOptions(lstItems, mgrGXStatic.genmDropDownOptions.AddAllTop) 'just in case deleted tag assigned to employee, disable those that have this deleted tag.
        cboTag.AESetup(lstItems)
    End Sub

    Private Sub FormatGrid()
        Dim strStringArray() As String
        Dim ctlFg As agxFlexGrid

        ' Only parts 2 to 5 of the header string are used, so it must split into at least six
        ' parts or the indexing fails.
        strStringArray = Split(utlMsg.GetString(1796572042), ",")
        ctlFg = flxMain
        With ctlFg
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff() ' we need to turn off some inherited key bindings
            .agxSetKeyActionTabOff()
            .agxSetFixedRows(1)
            .agxSetRowCount(0)
            .agxExtendLastCol = True
            ' The ID and check columns have no header text; their order must match menmCols.
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False) ' EmployeeID hidden column
            .agxAddCol(agxFlexGrid.meStyle.iString, String.Empty, 18, True) ' allow user to include or not by clicking in box
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strStringArray(2), 65, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strStringArray(3), 275, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strStringArray(4), 80, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strStringArray(5), 50, True)
        End With
    End Sub

    Private Function GetData() As List(Of clsGXEmployees)
        ' Each condition is ORed, so checking Active and Leave gives (Status = blank OR Status = A
        ' OR Status = L). The blank-status test is always present, so employees with no status are
        ' listed even when no box is checked.
        Dim lstWhere As New List(Of String)
        Dim strWhere As String

        'List holds each condition for building where clause
        'Allow user to select all statuses or any individually but only get back those selected
        'unfortunately status is stored by letter so does not sort in ascending order, need a where clause to return in the desired way
        lstWhere.Add("Status = " & utlData.DbString(String.Empty))
        If chkActive.Checked = True Then lstWhere.Add("Status = " & utlData.DbString("A"))
        If chkLeave.Checked = True Then lstWhere.Add("Status = " & utlData.DbString("L"))
        If chkTerminated.Checked = True Then lstWhere.Add("Status = " & utlData.DbString("T"))
        ' The parentheses keep the tag filter below applied to the whole status group, not only to
        ' the last status.
        strWhere = "(" & String.Join(" OR ", lstWhere.ToArray) & ")"
        ' An empty tag value adds no tag condition, so every tag is listed.
        If cboTag.AEValue <> String.Empty Then
            strWhere = strWhere & " AND Tag = " & utlData.DbString(cboTag.AEValue)
        End If

        ' Return the collection
        Return prvGXEmployees.GetList(strWhere, "[EmployeeNumber]")
    End Function

    ''' <summary>
    ''' The grid is fully rebuilt, so any ticks the user made are lost whenever a filter changes.
    ''' </summary>
    Private Sub RefreshGrid()
        Dim lstRecords As List(Of clsGXEmployees)
        Dim intRow As Integer
        Dim objFlex As agxFlexGrid

        lstRecords = GetData()

        objFlex = flxMain
        With objFlex
            .agxRedrawOff()
            .agxClearRows()
            For Each objEmployee As clsGXEmployees In lstRecords
                intRow = .agxAddRow
                ' Include the ID in this hidden column
                .Item(intRow, menmCols.intID) = objEmployee.EmployeeID
                ' By default, leave unchecked
                .SetCellCheck(intRow, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
                ' Number
                .Item(intRow, menmCols.intNumber) = objEmployee.EmployeeNumber
                ' Add display name to employee
                .Item(intRow, menmCols.intName) = objEmployee.LastName & ", " & objEmployee.FirstName
                ' Status
                .Item(intRow, menmCols.intStatus) = StText(genmSStatic.EmployeeStatus, objEmployee.Status)
                ' Tag
                .Item(intRow, menmCols.intTag) = objEmployee.Tag
            Next objEmployee

            '1. click the 1st row so that beginning position onfocus
            '2. we use boolean flsg to set focus to turn off select row mode, and MS set focus by default select without turning off.
            If .agxRowCount > 0 Then
                ' Focuses the first row on the number column so keyboard navigation starts there;
                ' skipped on an empty grid.
                .agxSelect(0, menmCols.intNumber, False)
            End If
            .agxRedrawOn()
        End With
        objFlex = Nothing
    End Sub

    ''' <summary>
    ''' IDs come back in current grid order, which the user may have re-sorted by column.
    ''' </summary>
    Private Function GetSelectedEmployees() As List(Of String)
        Dim intRow As Integer
        Dim lstRecords As New List(Of String)

        For intRow = flxMain.agxFirstRow To flxMain.agxLastRow
            If flxMain.agxGetCellCheck(intRow, menmCols.intSelected) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                lstRecords.Add(flxMain.Item(intRow, menmCols.intID))
            End If
        Next intRow

        Return lstRecords
    End Function

    Public Overrides Function Generate() As Boolean
        Dim lstEmployees As List(Of String)

        'Check if at least 1 status is checked
        If chkActive.Checked = False And chkLeave.Checked = False And chkTerminated.Checked = False Then
            glbError.SetError(2110858069) ' Select at least one Employee Status to proceed.
            Return False
        End If

        lstEmployees = GetSelectedEmployees()
        If lstEmployees.Count = 0 Then
            glbError.SetError(-669392924)
            Return False
        End If

        If optSummary.Checked Then
            Return GenerateSummaryReport(lstEmployees)
        Else
            Return GenerateDetailReport(lstEmployees)
        End If

    End Function

    Private Function GenerateSummaryReport(lstEmpIDs As List(Of String)) As Boolean
        Dim rptDefSummary As New rptEmployeeListingSummary
        Dim lstData As List(Of clsGXEmployees)

        ' A null or empty result is reported as no data instead of opening an empty report.
        lstData = utlRptLinq.GetReportData_EmployeeListingSummary(lstEmpIDs)
        If lstData Is Nothing OrElse lstData.Count = 0 Then
            glbError.SetError(-9501905) 'No Data to Display
            Return False
        End If

        rptDefSummary.DataSource = lstData

        mfrmReportViewer.SetActiveReport(rptDefSummary, utlMsg.GetString(-812050712)) ' Employee Profile Report
        ' Success depends on whether the viewer has content after loading, not only on the data
        ' count.
        Return mfrmReportViewer.HasContent
    End Function

    Private Function GenerateDetailReport(lstEmpIDs As List(Of String)) As Boolean
        Dim lstData As List(Of clsLinqEmployeeListingDetail)
        Dim rptDefDetail As New rptEmployeeListingDetail()

        lstData = utlRptLinq.GetReportData_EmployeeListingDetail(lstEmpIDs)
        If lstData Is Nothing OrElse lstData.Count = 0 Then
            glbError.SetError(-9501905) 'No Data to Display
            Return False
        End If

        rptDefDetail.DataSource = lstData

        mfrmReportViewer.SetActiveReport(rptDefDetail, utlMsg.GetString(-812050712)) ' Employee Profile Report
        Return mfrmReportViewer.HasContent
    End Function

    ' Setup the enabled states of the buttons
    Private Sub EnableButtons()
        btnSelectAll.Enabled = flxMain.agxRowCount > 0
        RefreshState()
    End Sub
    ''' <summary>
    ''' Skips the status and selection checks and always uses the detail layout. The result is
    ''' checked, and errors are shown here directly. The Finally block always restores the cursor.
    ''' </summary>
    Public Sub ShowReportQuiet(strEmployeeID As String)
        Dim lstEmpIDs As New List(Of String)

        Try
            Cursor.Current = Cursors.WaitCursor
            lstEmpIDs.Add(strEmployeeID)
            If Not GenerateDetailReport(lstEmpIDs) Then
                glbError.ShowError()
            End If
        Catch Exc As Exception
            glbError.SetError(Exc)
            glbError.ShowError()
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Any status change reloads the employee list, then updates button states for the new row
    ''' count.
    ''' </summary>
    Private Sub chkPayStatus_CheckedChanged(sender As Object, e As EventArgs) Handles chkActive.CheckedChanged, chkLeave.CheckedChanged, chkTerminated.CheckedChanged
        RefreshGrid()
        EnableButtons()
    End Sub

    Private Sub cboTag_AEModified(sender As Object, e As EventArgs) Handles cboTag.AEModified
        RefreshGrid()
        EnableButtons()
    End Sub

    ''' <summary>
    ''' Ticking a row changes IsReady, so the form state is refreshed.
    ''' </summary>
    Private Sub flxMain_agxCellCheckChanged(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxMain.agxCellCheckChanged
        EnableButtons()
    End Sub

End Class
