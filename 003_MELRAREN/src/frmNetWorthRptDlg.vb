' Builds the net-worth output for a report dialog. Four radio options choose between a tabular
' report (summary or detail, rendered by rptNetWorth) and two charts (five years to an as-at date,
' or month by month through one fiscal year). Each chart is drawn with C1Chart and placed into
' rptChartLandscape as a bitmap. InitializeReport must run first to set captions, the year combo
' and defaults. Generate then picks the chart or report path, and each path hands its result to
' mfrmReportViewer. The radio handlers switch between the as-at date box (txtEndDate) and the
' fiscal-year combo (cboYear), depending on which input the chosen output reads.
Option Strict On
Option Explicit On

#Region " Imports "

Imports C1.Win.C1Chart

#End Region

Partial Friend Class frmNetWorthRptDlg

#Region " Public Methods "

    ''' <summary>
    ''' Runs captions, combo setup and default selection in that order. SetControls comes last
    ''' because checking optSummary can raise its CheckedChanged handler, which sets the date
    ''' controls' visibility. Any exception is recorded through glbError and reported as False
    ''' rather than rethrown.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean
        Try
            SetGUIStrings()
            LoadCombos()
            SetControls()
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Every caption comes from utlMsg by numeric message id, so changing an id changes the text
    ''' shown.
    ''' </summary>
    Private Sub SetGUIStrings()

        HasLongFrenchDescription = True
        Me.lblUpdateVals.Text = utlMsg.GetString(-638472343)
        Me.lnkUpdateFMV.Text = utlMsg.GetString(-1792401873)
        Me.lnkUpdateInventory.Text = utlMsg.GetString(-251686014)
        Me.grpReportType.Text = utlMsg.GetString(-336466551)
        Me.optSummary.Text = utlMsg.GetString(-705550931)
        Me.optDetail.Text = utlMsg.GetString(756994452)
        Me.optChartCurrentYear.Text = utlMsg.GetString(1514840019)
        Me.optChart5Year.Text = utlMsg.GetString(2080166779)
        Me.lblAsAtDateLabel.Text = utlMsg.GetString(702377337)

    End Sub

    ''' <summary>
    ''' cboYear is the fiscal-year picker that GenNetWorthByMonth reads through AEGetFiscalYear.
    ''' </summary>
    Private Sub LoadCombos()

        Me.cboYear.AESetup()

    End Sub

    Private Sub SetControls()

        ' Checking Summary by default raises its CheckedChanged when the state actually changes,
        ' which shows txtEndDate and hides cboYear.
        Me.optSummary.Checked = True
        ' txtEndDate's AEValue is the as-at date for both tabular reports and for the five-year
        ' chart.
        Me.txtEndDate.AESetup(mgrGXFiscalYears.GetRangeCurrentFiscal())

    End Sub

    Public Overrides Function Generate() As Boolean

        ' Either chart option takes the chart path; Summary and Detail both fall through to
        ' GenerateReport.
        If Me.optChartCurrentYear.Checked Or Me.optChart5Year.Checked Then
            Return GenerateChart()
        Else
            Return GenerateReport()
        End If

    End Function

#End Region

#Region " Private Methods "

#Region " Charts "

#Region " 5 Year "

    Private Function GenerateChart() As Boolean

        Dim rpt As IAEActiveReport
        ' The If operator evaluates only the chosen branch, so only one chart builder runs. Unlike
        ' GenerateReport, this path does no empty-data check; success is whatever the viewer
        ' reports as HasContent.
        rpt = If(Me.optChart5Year.Checked, GenNetWorthFiveYear, GenNetWorthByMonth)
        mfrmReportViewer.SetActiveReport(rpt, "")
        Return mfrmReportViewer.HasContent

    End Function

    Private Function GenNetWorthFiveYear() As IAEActiveReport

        Dim objData As clsLinqNetWorthChart

        objData = utlRptLinq.GetReportData_NetWorthChartFiveYear(Me.txtEndDate.AEValue)

        Dim rpt As New rptChartLandscape

        With rpt
            ' The subtitle spans the dates returned in objData, not the raw text-box value.
            .DateStr = utlReport.DateRange(objData.FiveYearStartDate, objData.ReportDate)
            ' The chart is needed only long enough to render; GetImage copies it into a 900x450
            ' bitmap before Using disposes it, so the report keeps only the image.
            Using objChart As C1Chart = Me.GenNetWorthFiveYearBarChart(objData)
                .Image = objChart.GetImage(System.Drawing.Imaging.ImageFormat.Bmp, New System.Drawing.Size(900, 450))
            End Using
        End With

        Return rpt

    End Function

    ''' <summary>
    ''' Draws assets and liabilities as overlapping bars in Group1 and net worth as a line in
    ''' Group0, all in thousands. Liabilities are negated so their bars hang below zero.
    ''' </summary>
    Private Function GenNetWorthFiveYearBarChart(ByVal objData As clsLinqNetWorthChart) As C1Chart

        Dim objChart As C1Chart
        Dim aintColors() As Integer
        Dim intC As Integer
        Dim intI As Integer
        Dim objD As clsLinqNetWorthChart

        Dim objHBarSeries As ChartLineStyle
        Dim objHBar2Series As ChartLineStyle

        Dim objAssetSeries As ChartDataSeries
        Dim objLiabSeries As ChartDataSeries
        Dim objNetSeries As ChartDataSeries
        Dim adblY1(4) As Decimal
        Dim adblY2(4) As Decimal
        Dim adblY3(4) As Decimal
        Dim adblX1(4) As Decimal
        Dim adblX2(4) As Decimal
        Dim adblX3(4) As Decimal
        Dim decLiabForChart As Decimal
        Dim decAssetForChart As Decimal
        ' Both bounds start at zero, so the computed axis range always contains zero even if every
        ' year has no assets or no liabilities.
        Dim decMin As Decimal : decMin = 0
        Dim decMax As Decimal : decMax = 0
        Dim decInterval As Decimal
        Dim intOOM As Integer
        Dim strYearOffset As String = String.Empty

        objChart = New C1Chart

        aintColors = mgrGXReports.GetColours(14)

        ' clear previous chart's settings
        objChart.Reset()

        ' Add Border
        objChart.Style.Border.BorderStyle = BorderStyleEnum.Solid

        ' make the chart background transparent so no white square is printed
        ' in the corners when the image is placed over the report background
        objChart.Style.BackColor = Color.Transparent

        ' 2.2 provide useful hints about your data and chart in the labels
        objChart.Header.Visible = False

        ' Legend and Grid lines
        objChart.Legend.Visible = True
        objChart.Legend.Reversed = True

        '''''''''''''''''''''''''''''''''' AxisX
        objChart.ChartArea.AxisX.AnnoMethod = AnnotationMethodEnum.ValueLabels
        objChart.ChartArea.AxisX.AnnotationRotation = 15
        objChart.ChartArea.AxisX.GridMajor.Visible = False

        '''''''''''''''''''''''''''''''''' AxisY
        ' set Y axis to investment values, with no minor ticks
        objChart.ChartArea.AxisY.AnnoMethod = AnnotationMethodEnum.Values
        objChart.ChartArea.AxisY.AnnoFormat = FormatEnum.NumericManual

        objChart.ChartArea.AxisY.GridMajor.Visible = True

        ' default first group to line chart
        objChart.ChartGroups.Group0.ChartType = Chart2DTypeEnum.XYPlot
        ' Lists are cleared after Reset so that only the series added below exist; the
        ' SeriesList(0) and SeriesList(1) indexes later rely on that.
        objChart.ChartGroups.Group0.ChartData.SeriesList.Clear()

        ' default second group to overlapping bar chart
        objChart.ChartGroups.Group1.ChartType = Chart2DTypeEnum.Bar
        ' An overlap of 100 puts the asset and liability bars for a slot in the same place; one is
        ' positive and the other negative, so they do not hide each other.
        objChart.ChartGroups.Group1.Bar.ClusterOverlap = 100
        objChart.ChartGroups.Group1.ChartData.SeriesList.Clear()

        ' pass data in
        For intI = 0 To 4
            ' intC reverses the index: GetSingleYear(0) lands in slot 4 with X = 5, and
            ' GetSingleYear(4) in slot 0 with X = 1.
            intC = 4 - intI
            objD = objData.GetSingleYear(intI)

            ' The adblY arrays hold the X positions and the adblX arrays hold the plotted values.
            ' All three series share X = slot + 1, so bars and line points line up.
            adblY1(intC) = intC + 1
            adblY2(intC) = intC + 1
            adblY3(intC) = intC + 1

            If intI = 0 Then
                strYearOffset = String.Empty
            Else
                strYearOffset = "Minus" & intI
            End If

            ' Example: Assets 250000 gives 250 and Liabilities 80000 gives -80, plotted as a bar
            ' up to 250 and one down to -80.
            decAssetForChart = objD.Assets / 1000
            decLiabForChart = -objD.Liabilities / 1000

            adblX3(intC) = objD.NetWorth / 1000

            ' The running minimum is taken over liabilities only and the maximum over assets only;
            ' together they set the axis bounds below.
            decMin = Math.Min(decMin, decLiabForChart)
            decMax = Math.Max(decMax, decAssetForChart)

            adblX1(intC) = decAssetForChart
            adblX2(intC) = decLiabForChart

            ' Labels X position intI + 1 with the data's report year minus intC; for example, intI
            ' = 0 labels position 1 with ReportDate.Year - 4.
            objChart.ChartArea.AxisX.ValueLabels.Add(intI + 1, CStr(objD.ReportDate.Year - intC))

        Next

        objHBarSeries = New ChartLineStyle
        objHBar2Series = New ChartLineStyle

        ' capture the data series
        objAssetSeries = New ChartDataSeries
        objLiabSeries = New ChartDataSeries
        objNetSeries = New ChartDataSeries

        ' change colours
        objHBarSeries.Color = Color.FromArgb(aintColors(8))
        objHBar2Series.Color = Color.FromArgb(aintColors(2))

        ' add style to data
        objAssetSeries.LineStyle = objHBarSeries
        objLiabSeries.LineStyle = objHBar2Series
        With objChart.ChartGroups.Group1.ChartData
            .SeriesList.Add(objAssetSeries)
            .SeriesList.Add(objLiabSeries)
            ' Labels are assigned by index after the Adds, so index 0 is assets and index 1 is
            ' liabilities; reordering the Adds swaps labels and data.
            .SeriesList(0).Label = utlMsg.GetString(-1712467080)
            .SeriesList(1).Label = utlMsg.GetString(-1780025772)
            .SeriesList(0).X.CopyDataIn(adblY1)
            .SeriesList(0).Y.CopyDataIn(adblX1)
            .SeriesList(1).X.CopyDataIn(adblY2)
            .SeriesList(1).Y.CopyDataIn(adblX2)
        End With

        ' add net worth data
        With objChart.ChartGroups.Group0.ChartData
            ' Group0 holds one series, the net-worth line, drawn with a white dot and a black
            ' outline at each point.
            .SeriesList.Add(objNetSeries)
            .SeriesList(0).Label = utlMsg.GetString(1130661496)
            .SeriesList(0).X.CopyDataIn(adblY3)
            .SeriesList(0).Y.CopyDataIn(adblX3)
            .SeriesList(0).LineStyle.Color = Color.FromArgb(aintColors(0))
            .SeriesList(0).LineStyle.Pattern = LinePatternEnum.Solid
            .SeriesList(0).LineStyle.Thickness = 2
            .SeriesList(0).SymbolStyle.Shape = SymbolShapeEnum.Dot
            .SeriesList(0).SymbolStyle.Color = Color.White
            .SeriesList(0).SymbolStyle.OutlineColor = Color.Black
            .SeriesList(0).SymbolStyle.Size = 5
            .SeriesList(0).SymbolStyle.OutlineWidth = 1
        End With

        ' configure Y axes
        objChart.ChartArea.AxisY.Text = utlMsg.GetString(334952302)
        objChart.ChartArea.AxisY.Alignment = StringAlignment.Far
        objChart.ChartArea.AxisY.Rotation = RotationEnum.Rotate0

        ' adjust min/max per data & spacing
        objChart.ChartArea.AxisY.AutoMin = False
        objChart.ChartArea.AxisY.AutoMax = False
        objChart.ChartArea.AxisY.AutoMajor = False
        ' Adds 10% headroom; for example, a range of -80 to 500 becomes -88 to 550.
        objChart.ChartArea.AxisY.Min = CDbl(decMin) * 1.1
        objChart.ChartArea.AxisY.Max = CDbl(decMax) * 1.1

        ' override for monetary formatting
        decInterval = Math.Truncate(Math.Max(decMax, -decMin) / 3)
        intOOM = Len(CStr(decInterval)) - 1
        decInterval = Math.Round(decInterval / CDec(10 ^ intOOM), 0) * CDec(10 ^ intOOM) / 2
        objChart.ChartArea.AxisY.UnitMajor = CDbl(decInterval)
        ' Magnitudes below 3 (thousands) truncate to an interval of zero; for example, 2 / 3 gives
        ' 0, and the axis then falls back to automatic spacing.
        If decInterval = 0 Then objChart.ChartArea.AxisY.AutoMajor = True
        ' decMin is never above zero and decMax never below it, so they are equal only when every
        ' value is zero; a fixed 0-to-0 range is replaced by automatic scaling.
        If decMax = decMin Then
            objChart.ChartArea.AxisY.AutoMin = True
            objChart.ChartArea.AxisY.AutoMax = True
        End If

        objChart.ChartArea.AxisY.GridMajor.Visible = True
        objChart.ChartArea.AxisY.GridMajor.Thickness = 1
        objChart.ChartArea.AxisY.GridMajor.Color = Color.Black
        objChart.ChartArea.AxisY.GridMajor.Spacing = CDbl(Math.Max(decMax, -decMin) * 2)
        objChart.ChartArea.AxisY.TickMinor = TickMarksEnum.None

        ' remove negative sign from y values for presentation purposes - assumes the negative sign cannot be changed through axis setting
        For Each objLabel As ValueLabel In objChart.ChartArea.AxisY.ValueLabels
            objLabel.Text = objLabel.Text.Replace("-", String.Empty)
        Next

        ' configure Y2 axes to mimic Y1 min/max
        objChart.ChartArea.AxisY2.AutoMin = False
        objChart.ChartArea.AxisY2.AutoMax = False
        objChart.ChartArea.AxisY2.Min = CDbl(decMin) * 1.1
        objChart.ChartArea.AxisY2.Max = CDbl(decMax) * 1.1
        objChart.ChartArea.AxisY2.Visible = False

        Return objChart

    End Function

#End Region

#Region " Month "

    ''' <summary>
    ''' The months come from the fiscal year chosen in cboYear, and the subtitle uses that year's
    ''' begin and end dates rather than dates from the data.
    ''' </summary>
    Private Function GenNetWorthByMonth() As IAEActiveReport

        Dim objFY As clsGXFiscalYears
        Dim lstData As List(Of clsLinqNetWorthChart)

        objFY = Me.cboYear.AEGetFiscalYear
        lstData = utlRptLinq.GetReportData_NetWorthChartListByMonth(objFY)
        Dim rpt As New rptChartLandscape

        With rpt
            .DateStr = utlReport.DateRange(objFY.FiscalYearBegin, objFY.FiscalYearEnd)
            Using objChart As C1Chart = Me.GenNetWorthByMonthBarChart(lstData)
                .Image = objChart.GetImage(System.Drawing.Imaging.ImageFormat.Bmp, New System.Drawing.Size(900, 450))
            End Using
        End With

        Return rpt

    End Function

    ''' <summary>
    ''' Same layout, scaling and label handling as the five-year builder, but the number of points
    ''' follows the list instead of a fixed five.
    ''' </summary>
    Private Function GenNetWorthByMonthBarChart(ByVal lstData As List(Of clsLinqNetWorthChart)) As C1Chart

        Dim objChart As C1Chart
        Dim aintColors() As Integer
        Dim intI As Integer

        Dim objHBarSeries As ChartLineStyle
        Dim objHBar2Series As ChartLineStyle

        Dim objAssetSeries As ChartDataSeries
        Dim objLiabSeries As ChartDataSeries
        Dim objNetSeries As ChartDataSeries

        Dim adblY1() As Decimal
        Dim adblY2() As Decimal
        Dim adblY3() As Decimal
        Dim adblX1() As Decimal
        Dim adblX2() As Decimal
        Dim adblX3() As Decimal
        Dim decLiabForChart As Decimal
        Dim decAssetForChart As Decimal
        Dim decMin As Decimal : decMin = 0
        Dim decMax As Decimal : decMax = 0
        Dim decInterval As Decimal
        Dim intOOM As Integer

        ' The arrays are sized to the list. An empty list gives zero-length arrays and no points;
        ' decMin and decMax then stay zero, which turns on automatic axis scaling below.
        ReDim adblY1(lstData.Count - 1)
        ReDim adblY2(lstData.Count - 1)
        ReDim adblY3(lstData.Count - 1)
        ReDim adblX1(lstData.Count - 1)
        ReDim adblX2(lstData.Count - 1)
        ReDim adblX3(lstData.Count - 1)

        objChart = New C1Chart

        aintColors = mgrGXReports.GetColours(14)

        ' clear previous chart's settings
        objChart.Reset()

        ' Add Border
        objChart.Style.Border.BorderStyle = BorderStyleEnum.Solid

        ' make the chart background transparent so no white square is printed
        ' in the corners when the image is placed over the report background
        objChart.Style.BackColor = Color.Transparent

        ' 2.2 provide useful hints about your data and chart in the labels
        objChart.Header.Visible = False

        ' Legend and Grid lines
        objChart.Legend.Visible = True
        objChart.Legend.Reversed = True

        '''''''''''''''''''''''''''''''''' AxisX
        objChart.ChartArea.AxisX.AnnoMethod = AnnotationMethodEnum.ValueLabels
        objChart.ChartArea.AxisX.AnnotationRotation = 15
        objChart.ChartArea.AxisX.GridMajor.Visible = False

        '''''''''''''''''''''''''''''''''' AxisY
        ' set Y axis to investment values, with no minor ticks
        objChart.ChartArea.AxisY.AnnoMethod = AnnotationMethodEnum.Values
        objChart.ChartArea.AxisY.AnnoFormat = FormatEnum.NumericManual

        objChart.ChartArea.AxisY.GridMajor.Visible = True

        ' default first group to line chart
        objChart.ChartGroups.Group0.ChartType = Chart2DTypeEnum.XYPlot
        objChart.ChartGroups.Group0.ChartData.SeriesList.Clear()

        ' default second group to overlapping bar chart
        objChart.ChartGroups.Group1.ChartType = Chart2DTypeEnum.Bar
        objChart.ChartGroups.Group1.Bar.ClusterOverlap = 100
        objChart.ChartGroups.Group1.ChartData.SeriesList.Clear()

        ' pass data in
        intI = 0
        ' List order sets left-to-right order, tracked with a manual counter; for example, the
        ' third entry gets X = 3 and its ReportDate as a short date in the current culture.
        For Each objD As clsLinqNetWorthChart In lstData
            adblY1(intI) = intI + 1
            adblY2(intI) = intI + 1
            adblY3(intI) = intI + 1

            decAssetForChart = objD.Assets / 1000
            decLiabForChart = -objD.Liabilities / 1000

            adblX3(intI) = objD.NetWorth / 1000

            decMin = Math.Min(decMin, decLiabForChart)
            decMax = Math.Max(decMax, decAssetForChart)

            adblX1(intI) = decAssetForChart
            adblX2(intI) = decLiabForChart

            objChart.ChartArea.AxisX.ValueLabels.Add(intI + 1, objD.ReportDate.ToShortDateString)

            intI += 1
        Next

        objHBarSeries = New ChartLineStyle
        objHBar2Series = New ChartLineStyle

        ' capture the data series
        objAssetSeries = New ChartDataSeries
        objLiabSeries = New ChartDataSeries
        objNetSeries = New ChartDataSeries

        ' change colours
        objHBarSeries.Color = Color.FromArgb(aintColors(8))
        objHBar2Series.Color = Color.FromArgb(aintColors(2))

        ' add style to data
        objAssetSeries.LineStyle = objHBarSeries
        objLiabSeries.LineStyle = objHBar2Series
        With objChart.ChartGroups.Group1.ChartData
            .SeriesList.Add(objAssetSeries)
            .SeriesList.Add(objLiabSeries)
            .SeriesList(0).Label = utlMsg.GetString(-1712467080)
            .SeriesList(1).Label = utlMsg.GetString(-1780025772)
            .SeriesList(0).X.CopyDataIn(adblY1)
            .SeriesList(0).Y.CopyDataIn(adblX1)
            .SeriesList(1).X.CopyDataIn(adblY2)
            .SeriesList(1).Y.CopyDataIn(adblX2)
        End With

        ' add net worth data
        With objChart.ChartGroups.Group0.ChartData
            .SeriesList.Add(objNetSeries)
            .SeriesList(0).Label = utlMsg.GetString(1130661496)
            .SeriesList(0).X.CopyDataIn(adblY3)
            .SeriesList(0).Y.CopyDataIn(adblX3)
            .SeriesList(0).LineStyle.Color = Color.FromArgb(aintColors(0))
            .SeriesList(0).LineStyle.Pattern = LinePatternEnum.Solid
            .SeriesList(0).LineStyle.Thickness = 2
            .SeriesList(0).SymbolStyle.Shape = SymbolShapeEnum.Dot
            .SeriesList(0).SymbolStyle.Color = Color.White
            .SeriesList(0).SymbolStyle.OutlineColor = Color.Black
            .SeriesList(0).SymbolStyle.Size = 5
            .SeriesList(0).SymbolStyle.OutlineWidth = 1
        End With

        ' configure Y axes
        objChart.ChartArea.AxisY.Text = utlMsg.GetString(334952302)
        objChart.ChartArea.AxisY.Alignment = StringAlignment.Far
        objChart.ChartArea.AxisY.Rotation = RotationEnum.Rotate0

        ' adjust min/max per data & spacing
        objChart.ChartArea.AxisY.AutoMin = False
        objChart.ChartArea.AxisY.AutoMax = False
        objChart.ChartArea.AxisY.AutoMajor = False
        objChart.ChartArea.AxisY.Min = CDbl(decMin) * 1.1
        objChart.ChartArea.AxisY.Max = CDbl(decMax) * 1.1

        ' override for monetary formatting
        decInterval = Math.Truncate(Math.Max(decMax, -decMin) / 3)
        intOOM = Len(CStr(decInterval)) - 1
        decInterval = Math.Round(decInterval / CDec(10 ^ intOOM), 0) * CDec(10 ^ intOOM) / 2
        objChart.ChartArea.AxisY.UnitMajor = CDbl(decInterval)
        If decInterval = 0 Then objChart.ChartArea.AxisY.AutoMajor = True
        If decMax = decMin Then
            objChart.ChartArea.AxisY.AutoMin = True
            objChart.ChartArea.AxisY.AutoMax = True
        End If

        objChart.ChartArea.AxisY.GridMajor.Visible = True
        objChart.ChartArea.AxisY.GridMajor.Thickness = 1
        objChart.ChartArea.AxisY.GridMajor.Color = Color.Black
        objChart.ChartArea.AxisY.GridMajor.Spacing = CDbl(Math.Max(decMax, -decMin) * 2)
        objChart.ChartArea.AxisY.TickMinor = TickMarksEnum.None

        ' remove negative sign from y values for presentation purposes - assumes the negative sign cannot be changed through axis setting
        For Each objLabel As ValueLabel In objChart.ChartArea.AxisY.ValueLabels
            objLabel.Text = objLabel.Text.Replace("-", "")
        Next

        ' configure Y2 axes to mimic Y1 min/max
        objChart.ChartArea.AxisY2.AutoMin = False
        objChart.ChartArea.AxisY2.AutoMax = False
        objChart.ChartArea.AxisY2.Min = CDbl(decMin) * 1.1
        objChart.ChartArea.AxisY2.Max = CDbl(decMax) * 1.1
        objChart.ChartArea.AxisY2.Visible = False

        Return objChart

    End Function

#End Region

#End Region

    ''' <summary>
    ''' Both variants cover the period from the start of the least recent fiscal year up to the
    ''' as-at date; only the query differs between summary and detail.
    ''' </summary>
    Private Function GenerateReport() As Boolean

        Dim rpt As rptNetWorth
        Dim lstData As List(Of clsLinqNetWorth)


        If Me.optSummary.Checked Then
            lstData = utlRptLinq.GetReportData_NetWorthSummary(mgrGXFiscalYears.GetLeastRecentFiscalYear.FiscalYearBegin, Me.txtEndDate.AEValue)
        Else
            lstData = utlRptLinq.GetReportData_NetWorthDetail(mgrGXFiscalYears.GetLeastRecentFiscalYear.FiscalYearBegin, Me.txtEndDate.AEValue)
        End If

        ' An empty result records error -9501905 and returns False before any report reaches the
        ' viewer.
        If lstData.Count = 0 Then
            glbError.SetError(-9501905)
            Return False
        End If

        rpt = New rptNetWorth
        ' The report gets the list, the summary flag and the as-at date; the viewer title comes
        ' from a message id.
        rpt.DataSource = lstData
        rpt.IsSummary = Me.optSummary.Checked
        rpt.AsAt = Me.txtEndDate.AEValue

        mfrmReportViewer.SetActiveReport(rpt, utlMsg.GetString(-1032071626))

        Return mfrmReportViewer.HasContent

    End Function

    ''' <summary>
    ''' The two date inputs are mutually exclusive: True shows the as-at box, and False shows the
    ''' fiscal-year combo.
    ''' </summary>
    Private Sub ShowHideDateControls(ByVal blnIsAsAt As Boolean)

        Me.txtEndDate.Visible = blnIsAsAt
        Me.cboYear.Visible = Not blnIsAsAt

    End Sub

#End Region

    ''' <summary>
    ''' Summary, Detail and the five-year chart read txtEndDate; only the current-year chart reads
    ''' cboYear. None of these handlers reads Checked, so each also runs when its button is
    ''' unchecked.
    ''' </summary>
    Private Sub optSummary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSummary.CheckedChanged

        ShowHideDateControls(True)

    End Sub

    Private Sub optDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDetail.CheckedChanged

        ShowHideDateControls(True)

    End Sub

    Private Sub optChartCurrentYear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optChartCurrentYear.CheckedChanged

        ShowHideDateControls(False)

    End Sub

    Private Sub optChart5Year_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optChart5Year.CheckedChanged

        ShowHideDateControls(True)

    End Sub

    ''' <summary>
    ''' Hands off to a controller action. Nothing on this dialog is refreshed here; Generate queries
    ''' fresh data each time it runs.
    ''' </summary>
    Private Sub lnkUpdateFMV_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUpdateFMV.LinkClicked

        glbSettings.Controller.SeFairMarketValue()

    End Sub

    Private Sub lnkUpdateInventory_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUpdateInventory.LinkClicked

        glbSettings.Controller.TrInventoryAdj()

    End Sub

End Class
