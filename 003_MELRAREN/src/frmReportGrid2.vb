''' <summary>
''' Hosts a report grid view supplied by the caller and wraps it in a toolbar for printing, export,
''' column customisation, grouping, group expansion, zoom and find. InitializeForm must run before
''' the form is shown, because it assigns flxReport and every other member dereferences that field.
''' When the form is shown, EnableToolbar binds the group-by combo to the grid's groupable columns.
''' The combo handler and the grid's EndGrouping handler keep each other in sync by detaching the
''' combo handler while it is set from code. Drill-down events open other report dialogs, and
''' closing the form saves the grid's column settings.
''' </summary>
Friend Class frmReportGrid2

#Region " Private Variables "
    ''' <summary>
    ''' WithEvents lets the EndGrouping and agxDrillDown handlers follow whichever grid
    ''' InitializeForm assigns here.
    ''' </summary>
    Private WithEvents flxReport As agxXtraGridRptView
#End Region

#Region " Public Properties "
    ''' <summary>
    ''' An empty grid gives False, so callers can avoid showing a report with no rows.
    ''' </summary>
    Public ReadOnly Property HasContent() As Boolean
        Get
            Return flxReport.DataRowCount > 0
        End Get
    End Property
#End Region

#Region " Initialization Code "

    ''' <summary>Sets up the form for use</summary>
    Public Function InitializeForm(ByVal strTitle As String, ByVal grdReport As agxXtraGridRptView, Optional ByVal blnAllowShowHide As Boolean = True) As Boolean
        Try
            ' The form then receives key events before the focused control does.
            Me.KeyPreview = True

            Call SetGuiStrings()

            Call SetControls(blnAllowShowHide)

            Me.Text = strTitle

            flxReport = grdReport

        Catch ex As Exception
            Call glbError.SetError(ex, -1092695134, Me.Name, "", "")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Each command gets the same message for both its caption and its tooltip, so the two always
    ''' match.
    ''' </summary>
    Private Sub SetGuiStrings()

        cmlPrint.Text = utlMsg.GetString(1424568884, "", "", "")
        cmlPrint.ToolTipText = utlMsg.GetString(1424568884, "", "", "")
        cmlExcel.Text = utlMsg.GetString(-1608582824, "", "", "")
        cmlExcel.ToolTipText = utlMsg.GetString(-1608582824, "", "", "")
        cmlColumns.Text = utlMsg.GetString(622447880, "", "", "")
        cmlColumns.ToolTipText = utlMsg.GetString(622447880, "", "", "")
        cmlTreeAction.Text = utlMsg.GetString(-991171646, "", "", "")
        cmlTreeAction.ToolTipText = utlMsg.GetString(-991171646, "", "", "")
        cmlGroupByCombo.Text = utlMsg.GetString(-794405593, "", "", "")
        cmlGroupByCombo.ToolTipText = utlMsg.GetString(-794405593, "", "", "")
        cmlZoom.Text = utlMsg.GetString(974857698, "", "", "")
        cmlZoom.ToolTipText = utlMsg.GetString(974857698, "", "", "")
        cmlFind.Text = utlMsg.GetString(-1706713230, "", "", "")
        cmlFind.ToolTipText = utlMsg.GetString(-1706713230, "", "", "")
    End Sub


    ''' <summary>
    ''' The Columns command keeps its designer visibility unless the caller passes False.
    ''' </summary>
    Private Sub SetControls(Optional ByVal blnAllowShowHide As Boolean = True)

        trkZoom.BackColor = Color.Transparent

        'Allow the user to hide  columns in viewer
        If (blnAllowShowHide = False) Then
            cmdColumns.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Called from Shown and able to run again. Each call rebinds the combo to the grid's current
    ''' groupable columns and resets the expand/collapse command.
    ''' </summary>
    Public Sub EnableToolbar()

        ' Expand/collapse only applies to grouped rows. This is checked here and again
        ' whenever grouping changes.
        cmdTreeAction.Visible = (flxReport.GroupedColumns.Count > 0)

        With cboGroupBy
            .BeginUpdate()
            ' Setting DataSource and SelectedItem below raises SelectedValueChanged. With the
            ' handler attached, that would call agxGroupOn and regroup the grid during setup.
            RemoveHandler .SelectedValueChanged, AddressOf cboGroupBy_SelectedValueChanged
            .DropDownStyle = ComboBoxStyle.DropDownList
            .ValueMember = "ColumnName"
            .DisplayMember = "Caption"
            .MaxDropDownItems = 15
            .DataSource = flxReport.agxGroupableColumns

            ' With zero or one groupable entry there is nothing to choose between. For example, a
            ' single-column list hides both the combo and its container.
            If .Items.Count <= 1 Then
                cmcGroupByCombo.Visible() = False
                cboGroupBy.Visible() = False
            Else
                cmcGroupByCombo.Visible() = True
                cboGroupBy.Visible() = True
                ' Shows the grid's current grouping column, so the combo starts out matching the
                ' grid.
                cboGroupBy.SelectedItem = flxReport.agxGroupColumn
            End If
            ' Reattached before EndUpdate, so only selections made after setup reach the handler.
            AddHandler .SelectedValueChanged, AddressOf cboGroupBy_SelectedValueChanged
            .EndUpdate()
        End With
    End Sub



#End Region

#Region " Events "

    ''' <summary>
    ''' Runs for every close reason, so layout changes persist however the form is closed.
    ''' </summary>
    Private Sub frmReportGrid2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        flxReport.agxSaveColumnSettings()
    End Sub

    Private Sub frmReportGrid_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        EnableToolbar()
    End Sub

#Region " Handling C1Commands "

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        flxReport.agxPrint()
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdExcel.Click
        flxReport.agxExport()
    End Sub

    ''' <summary>
    ''' An existing CustomizationForm is treated as meaning the window is open, so the command
    ''' toggles it.
    ''' </summary>
    Private Sub cmdColumns_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdColumns.Click
        If Me.flxReport.CustomizationForm IsNot Nothing Then
            Me.flxReport.HideCustomization()
        Else
            Me.flxReport.ShowCustomization()
        End If
    End Sub

    Private Sub cmdTreeAction_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdTreeAction.Click
        flxReport.agxCycleGroupExpansion()
    End Sub

    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdFind.Click
        If flxReport.IsFindPanelVisible Then
            flxReport.HideFindPanel()
        Else
            flxReport.ShowFindPanel()
        End If
    End Sub

    ''' <summary>
    ''' TryCast yields Nothing for an item that is not a ReportColumn, and that Nothing is still
    ''' passed to agxGroupOn. After regrouping, column widths are refit and focus returns to the
    ''' grid.
    ''' </summary>
    Private Sub cboGroupBy_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGroupBy.SelectedValueChanged
        flxReport.agxGroupOn(TryCast(cboGroupBy.SelectedItem, agxXtraGridRptView.ReportColumn))
        cmdTreeAction.Visible = (flxReport.GroupedColumns.Count > 0)
        flxReport.BestFitColumns()
        flxReport.Focus()
    End Sub

    ''' <summary>
    ''' Raised by grouping changes made directly on the grid as well as those driven by the combo.
    ''' </summary>
    Private Sub flxReport_EndGrouping(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flxReport.EndGrouping
        ' Grouping changed on the grid itself syncs the combo and the expand/collapse
        ' command here. With the handler
        ' attached, this assignment would call agxGroupOn again and loop back into
        ' EndGrouping.
        RemoveHandler cboGroupBy.SelectedValueChanged, AddressOf cboGroupBy_SelectedValueChanged
        cboGroupBy.SelectedItem = flxReport.agxGroupColumn
        AddHandler cboGroupBy.SelectedValueChanged, AddressOf cboGroupBy_SelectedValueChanged
        cmdTreeAction.Visible = (flxReport.GroupedColumns.Count > 0)
    End Sub


    ''' <summary>
    ''' The trackbar value goes to agxZoom unchanged.
    ''' </summary>
    Private Sub trkZoom_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkZoom.EditValueChanged
        flxReport.agxZoom(trkZoom.Value)
    End Sub

    ''' <summary>
    ''' Each handled action builds the matching dialog, runs its report with ShowReportQuiet and
    ''' takes its ReportViewer. The viewer is displayed only at the end, and only if it has rows.
    ''' The cast in each case relies on the drill-down object's type matching its Action.
    ''' </summary>
    Private Sub flxReport_agxDrillDown(ByVal sender As System.Object, ByVal e As DrillDownEventArgs) Handles flxReport.agxDrillDown
        Dim frmToShow As agxReportViewer = Nothing

        Select Case e.DrillDown.Action
            Case glbConstants.genmDrilldownReportType.GL
                With CType(e.DrillDown, clsDrillDownGeneralLedger)
                    Dim frmDlg As New frmGeneralLedgerRptDlg
                    frmDlg.ShowReportQuiet(.AccountNumber, False)
                    frmToShow = frmDlg.ReportViewer
                End With

            Case glbConstants.genmDrilldownReportType.GLByDate
                With CType(e.DrillDown, clsDrillDownGeneralLedgerWithAsAtDate)
                    Dim frmDlg As New frmGeneralLedgerRptDlg
                    frmDlg.ShowReportQuiet(.AccountNumber, True, .AsAtDate)
                    frmToShow = frmDlg.ReportViewer
                End With

            Case glbConstants.genmDrilldownReportType.GLByMinMaxDate
                With CType(e.DrillDown, clsDrillDownGeneralLedgerWithMinMaxDate)
                    Dim frmDlg As New frmGeneralLedgerRptDlg
                    frmDlg.ShowReportQuiet(.AccountNumber, .AccountNumber, True, .MinDate, .MaxDate)
                    frmToShow = frmDlg.ReportViewer
                End With

            Case glbConstants.genmDrilldownReportType.TransDetail
                With CType(e.DrillDown, clsDrillDownTransaction)
                    Dim frmDlg As New frmTransactionRptDlg
                    frmDlg.ShowReportQuiet(.AuditNumber, True)
                    frmToShow = frmDlg.ReportViewer
                End With


            Case glbConstants.genmDrilldownReportType.TransDetailByCCA
                With CType(e.DrillDown, clsDrillDownTransactionByCCA)
                    Dim frmDlg As New frmTransactionRptDlg
                    frmDlg.ShowReportQuiet(.FiscalYearID, .CCAScheduleID, .TransDetailType)
                    frmToShow = frmDlg.ReportViewer
                End With


            Case glbConstants.genmDrilldownReportType.CapitalAssets
                With CType(e.DrillDown, clsDrillDownCapitalAssets)
                    Dim frmDlg As New frmCapitalAssetRptDlg
                    frmDlg.ShowReportQuiet(.ClassNumber)
                    frmToShow = frmDlg.ReportViewer
                End With

            ' frmToShow is not set in this case, so the final check displays nothing from here.
            Case glbConstants.genmDrilldownReportType.PayCheque
                With CType(e.DrillDown, clsDrillDownPayCheque)
                    Dim frmDlg As New frmGXChequePrint
                    frmDlg.ShowReportQuiet(.TransactionID)
                End With


            ' These four actions have no body, so frmToShow stays Nothing and no form is opened.
            Case glbConstants.genmDrilldownReportType.GLCash

            Case glbConstants.genmDrilldownReportType.GLByMinMaxDateCash

            Case glbConstants.genmDrilldownReportType.GLByList

            Case glbConstants.genmDrilldownReportType.GlByListCash

        End Select

        ' A report that returns no rows is left unshown rather than opened empty.
        If frmToShow IsNot Nothing AndAlso frmToShow.HasContent Then frmToShow.Show()

    End Sub

#End Region

#End Region

End Class
