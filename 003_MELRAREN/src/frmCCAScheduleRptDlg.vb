' Collects a fiscal year, a depreciation method and a schedule type, then builds a grid report of
' CCA schedule depreciation. InitializeReport sets the captions and prepares the year combo.
' Generate hands off to GenerateGrid, which first calls CheckCCA to check the year's schedule
' setup, then fetches the rows, filters and adjusts them, and passes the filled grid to the shared
' report viewer.
Imports DevExpress.XtraEditors

Friend Class frmCCAScheduleRptDlg
    Inherits agxReportForm

    Public Overrides ReadOnly Property Style() As agxReportForm.ReportStyle
        Get
            Return agxReportForm.ReportStyle.Grid
        End Get
    End Property

    ''' <summary>
    ''' On any exception the error is recorded in glbError and False is returned, so the caller
    ''' knows setup failed.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean
        Try
            SetGuiStrings()
            LoadCombos()

        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function

    Private Sub SetGuiStrings()
        grpDepreciation.Text = utlMsg.GetString(-1316585564)
        optMaximum.Text = utlMsg.GetString(-1481198582)
        optUser.Text = utlMsg.GetString(-151479569)

        grpSchedule.Text = utlMsg.GetString(-1626876097)
        optCCA10.Text = utlMsg.GetString(-1891590548)
        optStandard.Text = utlMsg.GetString(21650387)

        lblYear.Text = utlMsg.GetString(-2069012888)
    End Sub

    Private Sub LoadCombos()
        cboYear.AESetup()
    End Sub

    Public Overrides Function Generate() As Boolean
        Return GenerateGrid()
    End Function

    Public Overrides Function GenerateGrid() As Boolean
        ' When CheckCCA fails, the function ends without a Return, so it yields False.
        If CheckCCA() Then
            Dim mthd As String
            ' The "M" or "U" code is passed to FillGridCCASchedule.
            If optMaximum.Checked Then mthd = "M" Else mthd = "U"
            Dim lst = utlRptLinq.GetReportData_CCASchedule(cboYear.AEValue, optStandard.Checked)
            ' For the non-standard schedule, rows whose capital asset is in the Reversed state are
            ' dropped. The IDs are gathered first and removed after the loop, because changing a
            ' list while a For Each runs over it throws.
            If optStandard.Checked = False Then
                Dim lstReversedIDs As List(Of String) = New List(Of String)
                For Each deprec As clsLinqCCADepreciation In lst
                    Dim asset = mgrGXCapitalAssets.GetByCCAScheduleID(deprec.CCAScheduleID)
                    Dim state As Int64 = mgrGXCapitalAssets.GetState(asset?.CapitalAssetID)
                    If state = mgrGXStatic.genmCapitalAssetState.Reversed _
                    Then lstReversedIDs.Add(deprec.CCAScheduleID)
                Next
                lst.RemoveAll(Function(x) lstReversedIDs.Contains(x.CCAScheduleID))
            End If

            ' An empty result records error -9501905 and shows no grid.
            If lst Is Nothing OrElse lst.Count = 0 Then
                glbError.SetError(-9501905)
                Return False
            End If
            If optUser.Checked Then
                ' In the total row we can not show a purchase so I turn the values off
                For Each itm In lst
                    itm.PurchasesAIIP = 0
                Next
            End If

            mfrmReportViewer.SetGridReport(utlRptGrids.FillGridCCASchedule(lst, mthd, cboYear.AEValue, optStandard.Checked, cboYear.Text))
            Return mfrmReportViewer.HasContent
        End If
    End Function

    Private Function CheckCCA() As Boolean
        Dim boolCheck As Boolean = True
        Dim numbYearDictionaries As Integer = mgrGXCCASchedule.GetDictionaryYearsByFiscalYear(cboYear.AEValue).Count
        Dim numbCCAScheduleDictionaries As Integer = mgrGXCCASchedule.GetDictionaryCCASchedulesAll.Count
        ' Fewer year entries than schedules means some schedules are not set up for this year. The
        ' setup dialog then opens for that year, but False is still returned, so the user has to
        ' generate again.
        If numbYearDictionaries < numbCCAScheduleDictionaries Then
            boolCheck = False
            utlMsg.ShowInformation(-529135320) ' No class 10 schedules were detected for the specified year. To use this report, class 10 schedules must first be established through Capital Cost Allowance Setup.
            Using frm As New frmCapitalCostAllowanceSetup
                If Not frm.InitializeForm(cboYear.AEValue) Then
                    glbError.ShowError()
                    Exit Function
                Else
                    frm.ShowDialog()
                End If
            End Using
        End If
        Return boolCheck
    End Function


End Class
