' Builds report viewers for three drill-downs: inventory of a commodity in a fiscal year,
' receivables or payables of one grouping, and one transaction detail. Each Generate method loads
' its rows, fills a grid report into a new viewer stored in mfrmReportViewer, and returns whether
' that viewer has content. When data is missing, an error code is set, False is returned, and the
' previous viewer is kept.
Option Compare Binary
Option Explicit On
Option Strict On


Friend Class utlCAISDrillDown

#Region " Variable Declarations "

    Protected mfrmReportViewer As agxReportViewer

#End Region

#Region " Properties "

    Public ReadOnly Property ReportViewer As agxReportViewer
        Get
            Return mfrmReportViewer
        End Get
    End Property

#End Region

    Public Function GenerateInventoryDrillDown(strFiscalYearID As String, strAgristabilityCommodityID As String) As Boolean
        Dim objFiscalYear As clsGXFiscalYears
        Dim objDetails As List(Of clsLinqAdvancedInventory)

        objFiscalYear = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)
        ' The fiscal year supplies the date range that limits the inventory query.
        objDetails = utlRptLinq.GetReportData_AdvancedInventory(strAgristabilityCommodityID, objFiscalYear.GetRangeForYear)

        ' With no rows, the error is recorded for the caller and no viewer is built.
        If objDetails.Count = 0 Then
            glbError.SetError(-9501905)
            Return False
        End If

        mfrmReportViewer = New agxReportViewer
        mfrmReportViewer.SetGridReport(utlRptGrids.FillGridCAISDrillDownInv(objDetails))

        Return mfrmReportViewer.HasContent
    End Function

    Public Function GenerateRecPayDrillDown(intReportType As glbConstants.genmDrilldownReportType, strFiscalYearID As String, strGroupingID As String) As Boolean
        Dim objFiscalYear As clsGXFiscalYears
        Dim objDetails As New List(Of clsGXAgristabilityReportRecPay)
        Dim objCurrent As clsGXAgristabilityReportRecPay = Nothing
        Dim blnGroupingFound As Boolean
        Dim strTitle As String = String.Empty
        Dim blnIsPE As Boolean

        objFiscalYear = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)
        blnIsPE = mgrGXAgriStability.GetAgriStabilityProvince() = "PE"

        ' Get entire report
        Select Case intReportType
            Case glbConstants.genmDrilldownReportType.CAISDrillDownRecStarting,
                 glbConstants.genmDrilldownReportType.CAISDrillDownRecEnding
                objDetails = mgrGXAgriStability.GetRecievables(objFiscalYear, blnIsPE)
                strTitle = utlMsg.GetString(363767537)

            Case glbConstants.genmDrilldownReportType.CAISDrillDownPayStarting,
                 glbConstants.genmDrilldownReportType.CAISDrillDownPayEnding
                objDetails = mgrGXAgriStability.GetPayables(objFiscalYear, blnIsPE)
                strTitle = utlMsg.GetString(-1961831123)

        End Select

        ' Find associated detail
        blnGroupingFound = False
        ' objCurrent is the loop variable itself, so after Exit For it still holds the matching
        ' grouping. Without a match it would hold the last item, which is why the flag is checked.
        For Each objCurrent In objDetails
            If objCurrent.GroupingId = strGroupingID Then
                blnGroupingFound = True
                Exit For
            End If
        Next

        If Not blnGroupingFound Then
            glbError.SetError(-9501905)
            Return False
        End If

        mfrmReportViewer = New agxReportViewer

        ' Display details
        Select Case intReportType
            Case glbConstants.genmDrilldownReportType.CAISDrillDownRecStarting,
                 glbConstants.genmDrilldownReportType.CAISDrillDownPayStarting
                mfrmReportViewer.SetGridReport(utlRptGrids.FillGridCAISDrillDownRecPay(objCurrent.OriginalDetailsStarting, strTitle))

            Case glbConstants.genmDrilldownReportType.CAISDrillDownRecEnding,
                 glbConstants.genmDrilldownReportType.CAISDrillDownPayEnding
                mfrmReportViewer.SetGridReport(utlRptGrids.FillGridCAISDrillDownRecPay(objCurrent.OriginalDetailsEnding, strTitle))

        End Select

        Return mfrmReportViewer.HasContent
    End Function

    Public Function GeneratePerishDrillDown(strTransactionDetailID As String) As Boolean
        Dim strTitle As String = utlMsg.GetString(1630638049)
        Dim objDetails As New List(Of clsGXTransactionDetails)

        ' The grid always gets a one-item list, built from the single detail fetched by its key.
        objDetails.Add(mgrGXTransactions.GetDetailByKey(strTransactionDetailID))

        mfrmReportViewer = New agxReportViewer
        mfrmReportViewer.SetGridReport(utlRptGrids.FillGridCAISDrillDownPerish(objDetails, strTitle))
        Return mfrmReportViewer.HasContent
    End Function

End Class
