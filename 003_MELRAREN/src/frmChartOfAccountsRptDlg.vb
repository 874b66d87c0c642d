' Builds a chart-of-accounts grid report from a dialog with filter choices. InitializeReport sets
' the captions, checks the default options and fills the category and type combos. Generate hands
' off to GenerateGrid, which queries accounts using the option states, the combo selections and
' the active checkbox, then gives the filled grid to the report viewer. The option buttons' change
' handlers show only the combo that belongs to the checked option.
Imports GARDENIA
Friend Class frmChartOfAccountsRptDlg

    Public Overrides ReadOnly Property Style() As agxReportForm.ReportStyle
        Get
            Return ReportStyle.Grid
        End Get
    End Property

#Region "Form"
    ''' <summary>
    ''' Any exception in the three setup steps is recorded and turned into False, so the caller sees
    ''' a failed initialisation.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean
        Try
            SetGUIStrings()
            SetControls()
            LoadCombos()
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True
    End Function
    Private Sub SetGUIStrings()
        Me.grpAccounts.Text = utlMsg.GetString(274341507, "", "", "")
        Me.optAccountAll.Text = utlMsg.GetString(-340383256, "", "", "")
        Me.optAccountCategory.Text = utlMsg.GetString(1873552767, "", "", "")
        Me.optAccountType.Text = utlMsg.GetString(910535231, "", "", "")
        Me.chkActive.Text = utlMsg.GetString(657769545, "", "", "")
    End Sub
    Private Sub SetControls()
        ' Defaults are all accounts and active accounts only; if this changes the value,
        ' CheckedChanged runs Enable and hides both combos.
        Me.optAccountAll.Checked = True
        Me.chkActive.Checked = True
    End Sub
    Private Sub LoadCombos()
        Me.cboAccountCategory.AESetup(mgrGXStatic.StIList(mgrGXStatic.genmIStatic.AccountCategory))
        Me.cboAccountType.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.AccountType))
    End Sub
#End Region
#Region "Report"
    Public Overrides Function Generate() As Boolean
        Return GenerateGrid()
    End Function
    Public Overrides Function GenerateGrid() As Boolean
        Dim objChartOfAccounts As System.Collections.Generic.List(Of clsLinqChartOfAccounts)
        ' Both combos' values are passed whichever option is checked; the two option flags travel
        ' with them.
        objChartOfAccounts = utlRptLinq.GetReportData_ChartOfAccounts(Me.optAccountCategory.Checked, Me.cboAccountCategory.AEValues(),
                                                           Me.optAccountType.Checked, Me.cboAccountType.AEValues(), Me.chkActive.Checked)
        ' A null or empty result records an error and returns False before the viewer is touched.
        If objChartOfAccounts Is Nothing OrElse objChartOfAccounts.Count = 0 Then
            glbError.SetError(-9501905, "", "", "")
            Return False
        End If
        Dim agdChartOfAccounts As frmReportGrid2 = utlRptGrids.FillGridChartOfAccounts(objChartOfAccounts)
        mfrmReportViewer.SetGridReport(agdChartOfAccounts)
        ' Success is judged by whether the viewer holds content after the grid is set.
        Return mfrmReportViewer.HasContent
    End Function
#End Region

    ''' <summary>
    ''' With "all" checked, both combos are hidden.
    ''' </summary>
    Private Sub Enable()
        Me.cboAccountCategory.Visible = Me.optAccountCategory.Checked
        Me.cboAccountType.Visible = Me.optAccountType.Checked
    End Sub

    ''' <summary>
    ''' Switching options fires CheckedChanged on both the old and the new button, so Enable can run
    ''' twice.
    ''' </summary>
    Private Sub optAccountAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAccountAll.CheckedChanged
        Enable()
    End Sub

    Private Sub optAccountCategory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAccountCategory.CheckedChanged
        Enable()
    End Sub

    Private Sub optAccountType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAccountType.CheckedChanged
        Enable()
    End Sub
End Class
