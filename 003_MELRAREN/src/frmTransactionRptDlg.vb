''' <summary>
''' Builds the transaction register as a paper report or a grid, either from the filter choices on
''' this dialog or from a caller that passes the audit numbers or capital asset schedule to show.
''' Generate and GenerateGrid read the checked options into a clsReportTransactionFilter, and the
''' three-argument GenerateReport fetches the matching rows and passes them to the report viewer.
''' The ShowReportQuiet overloads build their filter directly, skip the dialog's controls, and show
''' any recorded error themselves. The mblnDrillDown field is set by the single-audit-number call
''' and read when a paper report is built, so its value carries over to later reports from the same
''' instance.
''' </summary>
Friend Class frmTransactionRptDlg
    Inherits agxReportForm

    Private mblnDrillDown As Boolean = True    'v2018.2.0

#Region "Constructors"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "Properties"

    Public Overrides ReadOnly Property Style As agxReportForm.ReportStyle
        Get
            ' Combining both flags offers the two output kinds, matching the Generate and
            ' GenerateGrid overrides.
            Return (ReportStyle.Paper Or ReportStyle.Grid)

        End Get
    End Property

#End Region

    ''' <summary>
    ''' Any exception is recorded in glbError and reported as False instead of being thrown.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean
        Try
            SetControls()
            SetGuiStrings()

            Return True

        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False

        End Try
    End Function


    Private Sub SetControls()
        ' The default maximum is one below the next audit number: if GetNextAuditNumber returns
        ' 120, the min box starts at 1 and the max box at 119.
        Dim intNextAuditNum As Integer = mgrGXTransactions.GetNextAuditNumber()
        intNextAuditNum -= 1    'v2021.4.0.20376 - bugfix to double-click and audit # numbering

        ctxtAuditNumberMin.agxNumberFmt(5, 0, 1D, CDec(intNextAuditNum), "0")
        ctxtAuditNumberMax.agxNumberFmt(5, 0, 1D, CDec(intNextAuditNum), "0")
        ctxtAuditNumberMin.agxValue = 1
        ctxtAuditNumberMax.agxValue = intNextAuditNum
        ctxtReference.agxText = "*"

        ' Every filter input starts disabled; the CheckedChanged handlers below enable each one
        ' only while its checkbox is ticked.
        ctlDateRange.Enabled = False
        ctxtReference.agxEnabled = False
        ctxtAuditNumberMin.Enabled = False
        ctxtAuditNumberMax.Enabled = False
    End Sub

    Private Sub SetGuiStrings()
        ' Captions come from the message table by numeric key, so the text follows the user's
        ' language settings.
        grpFilters.Text = utlMsg.GetString(-1892964491, "", "", "")
        chkDate.Text = utlMsg.GetString(-1448020657, "", "", "")
        lblDateInfo.Text = utlMsg.GetString(-1935312161, "", "", "")
        chkReference.Text = utlMsg.GetString(-1676124558, "", "", "")
        lblDocNoInfo1.Text = utlMsg.GetString(465215708, "", "", "")
        chkAuditNumber.Text = utlMsg.GetString(-1621992278, "", "", "")
        lblTransNoInfo.Text = utlMsg.GetString(1884334212, "", "", "")
        chkSession.Text = utlMsg.GetString(1640326897, "", "", "")
        chkSortByDate.Text = utlMsg.GetString(-1196895011, "", "", "")
    End Sub


    Public Overrides Function Generate() As Boolean

        Return GenerateReport(False)

    End Function


    Public Overrides Function GenerateGrid() As Boolean
        Return GenerateReport(True)

    End Function


    ''' <summary>
    ''' Turns the dialog's checked options into a filter, then hands off to the overload that
    ''' fetches and displays the data.
    ''' </summary>
    Private Function GenerateReport(ByVal blnGrid As Boolean) As Boolean
        Dim objFilter As New clsReportTransactionFilter

        ' The report is always date-bounded: an unticked date option falls back to the current
        ' fiscal year's begin and end dates.
        If chkDate.Checked Then
            objFilter.FilterByDate(ctlDateRange.agxDateFrom, ctlDateRange.agxDateTo)
        Else
            'Filter data on the current fiscal period by default.
            Dim objFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetCurrentFiscalYear

            objFilter.FilterByDate(objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd)

        End If

        ' The reference text starts as "*" from SetControls, so ticking the option without typing
        ' passes that value.
        If chkReference.Checked Then objFilter.FilterByReference(ctxtReference.agxText)

        If chkAuditNumber.Checked Then
            objFilter.FilterByAuditNumberRange(ctxtAuditNumberMin.agxValueInteger, ctxtAuditNumberMax.agxValueInteger)
        End If

        If chkSession.Checked Then objFilter.FilterBySession()

        Return GenerateReport(objFilter, chkSortByDate.Checked, blnGrid)

    End Function


    ''' <summary>
    ''' Create the report using the filter contained in objFilter.
    ''' </summary>
    ''' <param name="objFilter"></param>
    ''' <param name="blnSortByDate"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GenerateReport(ByVal objFilter As clsReportTransactionFilter, ByVal blnSortByDate As Boolean, ByVal blnGrid As Boolean) As Boolean
        ' An empty or missing result records an error and returns False without touching the
        ' viewer; the quiet callers then show that error.
        Dim lst As List(Of clsLinqTransaction) = utlRptLinq.GetReportData_Transaction(objFilter, blnSortByDate)

        If lst Is Nothing OrElse lst.Count = 0 Then
            glbError.SetError(-9501905, "", "", "")
            Return False

        Else
            If blnGrid Then
                ' Grid output is filled from the same list and bypasses GenerateReportAR, so drill
                ' down and the date headings apply only to paper output.
                mfrmReportViewer.SetGridReport(utlRptGrids.FillGridTransactions(lst))
            Else
                GenerateReportAR(lst, objFilter)

            End If

            ' Success depends on the viewer actually holding content after the hand-off, not just
            ' on rows being found.
            Return mfrmReportViewer.HasContent

        End If
    End Function


    ''' <summary>
    ''' Calls the report view and passes it the data to be displayed.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GenerateReportAR(ByVal lst As List(Of clsLinqTransaction), ByVal objFilter As clsReportTransactionFilter)
        Dim obj As New rptTransaction

        ' The drill-down setting is True unless a previous single-audit-number call turned it off.
        obj.DrillDownActive = mblnDrillDown     'v2018.2.0 - added drill down support
        obj.DataSource = lst

        ' Start and end dates are only set when the filter has a date range; the dialog and CCA
        ' schedule paths always do, the audit-number paths do not.
        If objFilter.IsFilteredByDate Then
            obj.StartDate = objFilter.StartDate
            obj.EndDate = objFilter.EndDate
        End If

        mfrmReportViewer.SetActiveReport(obj, utlMsg.GetString(1661056089, "", "", ""))
    End Sub


    ''' <summary>
    ''' Create the transaction register with a single transaction in it.
    ''' </summary>
    ''' <param name="intAuditNumber"></param>
    ''' <remarks></remarks>
    Public Sub ShowReportQuiet(ByVal intAuditNumber As Integer, Optional ByVal blnDrillDown As Boolean = True)
        Dim objFilter As New clsReportTransactionFilter

        Try
            Cursor.Current = Cursors.WaitCursor
            ' The flag is stored before generating, and it stays in effect for any later paper
            ' report from this form.
            mblnDrillDown = blnDrillDown

            objFilter.FilterByAuditNumber(intAuditNumber)

            ' The plain And evaluates both sides, so an error is shown only when generation failed
            ' and an error was actually recorded; date sorting is off here.
            If Not (GenerateReport(objFilter, False, False)) And glbError.HasError Then
                glbError.ShowError()
            End If
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            glbError.ShowError()

        Finally
            Cursor.Current = Cursors.Default

        End Try
    End Sub


    ''' <summary>
    ''' created for Generate Equivalent Entries report.
    ''' </summary>
    ''' <param name="lstAuditNumbers"></param>
    ''' <param name="strSortBy"></param>
    ''' <param name="objSortType"></param>
    ''' <remarks></remarks>
    Public Sub ShowReportQuiet(ByVal lstAuditNumbers As List(Of Integer), ByVal strSortBy As String, ByVal objSortType As C1.Win.C1FlexGrid.SortFlags)
        Dim objFilter As New clsReportTransactionFilter

        Try
            Cursor.Current = Cursors.WaitCursor

            ' The row order comes from the caller's sort column and sort flags passed into the
            ' filter, not from the date-sort option.
            objFilter.FilterByAuditNumberList(lstAuditNumbers, strSortBy, objSortType)

            If Not (GenerateReport(objFilter, False, False)) And glbError.HasError Then
                glbError.ShowError()
            End If
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            glbError.ShowError()

        Finally
            Cursor.Current = Cursors.Default

        End Try
    End Sub


    ''' <summary>
    ''' This method's called from the Capital Assets screen.  The user clicks on a button to show the register for a specific CCA schedule ID or a Capital asset ID.
    ''' </summary>
    ''' <param name="strFiscalYearID"></param>
    ''' <param name="strCCAScheduleID"></param>
    ''' <param name="strTransDetailType"></param>
    ''' <remarks></remarks>
    Public Sub ShowReportQuiet(ByVal strFiscalYearID As String, ByVal strCCAScheduleID As String, ByVal strTransDetailType As String)
        Dim objFilter As New clsReportTransactionFilter

        Try
            Cursor.Current = Cursors.WaitCursor

            ' The schedule is turned into a list of capital asset IDs, which the filter uses
            ' together with the transaction detail type.
            Dim lstAssetIDs As List(Of String) = utlRptLinq.GetCapitalAssetIDsByCCAScheduleID(strCCAScheduleID)
            ' The chosen fiscal year supplies the date bounds, so only that year's transactions
            ' appear.
            Dim objFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)

            'Filter by date
            objFilter.FilterByDate(objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd)

            'Filter by CCA Schedule
            objFilter.FilterByCCASchedule(lstAssetIDs, strTransDetailType)

            If Not (GenerateReport(objFilter, False, False)) And glbError.HasError Then
                glbError.ShowError()

            End If
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            glbError.ShowError()

        Finally
            Cursor.Current = Cursors.Default

        End Try
    End Sub


    ''' <summary>
    ''' "Quiet" method to call the transaction register from within the CAIS screen.
    ''' </summary>
    ''' <param name="strFiscalYearID"></param>
    ''' <param name="strAgristabilityCommodityID"></param>
    ''' <param name="strInventoryTransactionType"></param>
    ''' <remarks></remarks>
    Public Sub ShowReportQuietCAIS(ByVal strFiscalYearID As String, ByVal strAgristabilityCommodityID As String, ByVal strInventoryTransactionType As String)
        Dim objFilter As New clsReportTransactionFilter

        Try
            ' Only the wait cursor is set here; the Finally block restores it whatever happens.
            Cursor.Current = Cursors.WaitCursor

        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            glbError.ShowError()

        Finally
            Cursor.Current = Cursors.Default

        End Try
    End Sub


    Private Sub chkDate_CheckedChanged(sender As Object, e As EventArgs) Handles chkDate.CheckedChanged
        ' Keeps the date range editable only while the date filter is ticked, since GenerateReport
        ' ignores it otherwise.
        ctlDateRange.Enabled = chkDate.Checked
    End Sub


    Private Sub chkDocNo_CheckedChanged(sender As Object, e As EventArgs) Handles chkReference.CheckedChanged
        ctxtReference.Enabled = chkReference.Checked
    End Sub

    Private Sub chkTransNo_CheckedChanged(sender As Object, e As EventArgs) Handles chkAuditNumber.CheckedChanged
        ' Both ends of the audit-number range are switched together, because the filter always
        ' uses the min and max as a pair.
        ctxtAuditNumberMin.Enabled = chkAuditNumber.Checked
        ctxtAuditNumberMax.Enabled = chkAuditNumber.Checked
    End Sub

End Class
