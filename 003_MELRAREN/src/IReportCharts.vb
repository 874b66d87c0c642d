''' <summary>
''' Builds report chart images with the C1Chart control and holds the parameters of one tax
''' remittance. CreateChart makes a new chart control and clears the first chart group's series. It
''' sets the chart type, applies white backgrounds and an east-side vertical legend, then hands the
''' list to a setup routine chosen by report style. Each setup routine fills x arrays with positions
''' 1..n and y arrays from the list items, adds matching axis labels, styles each line and copies
''' the arrays into series; the chart is then rendered to a bitmap. clsTaxRemitParams stores
''' remittance amounts, accounts and dates, and derives a net amount and a period label from them.
''' </summary>
Friend Class utlRptCharts
    Enum enmChartReportType
        IncomeExpense
        Income5Year
        Expense5Year
    End Enum

    ''' <summary>
    ''' intReportType only picks the chart type: 3 gives a pie, any other value an XY plot.
    ''' intReportStyle 0 or 2 casts lst to List(Of clsLinqIncExpChart), and 3 or 4 casts it to
    ''' List(Of clsLinqIncExp5YearChart). A list of the wrong type makes CType throw
    ''' InvalidCastException. Any other style adds no series, so the image shows only the background
    ''' and the legend.
    ''' </summary>
    Public Shared Function CreateChart(ByVal intReportType As Integer, ByVal intReportStyle As Integer, ByVal lst As Object) As Image
        Dim ctl As New C1.Win.C1Chart.C1Chart

        ' The setup routines add their series and then address them as SeriesList(0), (1) and so
        ' on, so the list must start empty.
        ctl.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList.Clear()

        Select Case intReportType
            Case 3
                ctl.ChartGroups.ChartGroupsCollection(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Pie
            Case Else
                ctl.ChartGroups.ChartGroupsCollection(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.XYPlot
        End Select

        'background color
        ctl.BackColor = Color.White
        ctl.ChartArea.PlotArea.BackColor = Color.White
        ctl.ChartArea.PlotArea.Boxed = True
        ctl.Legend.Visible = True
        ctl.Legend.Compass = C1.Win.C1Chart.CompassEnum.East
        ctl.Legend.Orientation = C1.Win.C1Chart.LegendOrientationEnum.Vertical

        Select Case intReportStyle
            Case 0, 2
                SetupIEChart(ctl, CType(lst, List(Of clsLinqIncExpChart)))
            Case 3, 4
                Setup5YearChart(ctl, CType(lst, List(Of clsLinqIncExp5YearChart)))
        End Select

        ' Renders the configured local control as a bitmap at a fixed 600 by 500 pixels; only the
        ' image leaves this method.
        Return ctl.GetImage(System.Drawing.Imaging.ImageFormat.Bmp, New Size(600, 500))

    End Function
    ''' <summary>
    ''' The X axis shows the text labels the setup routines add at positions 1..n, and the Y axis
    ''' shows values in currency format. Both axes drop minor ticks and draw black major grid lines.
    ''' </summary>
    Private Shared Sub SetXYAxisOptions(ByVal ctl As C1.Win.C1Chart.C1Chart)

        'turn on x/y grids
        ctl.ChartArea.AxisX.AnnoMethod = C1.Win.C1Chart.AnnotationMethodEnum.ValueLabels
        ctl.ChartArea.AxisY.AnnoMethod = C1.Win.C1Chart.AnnotationMethodEnum.Values

        ctl.ChartArea.AxisY.AnnoFormat = C1.Win.C1Chart.FormatEnum.NumericCurrency


        With ctl.ChartArea.AxisX
            .TickMinor = C1.Win.C1Chart.TickMarksEnum.None
            .GridMajor.Visible = True
            .GridMajor.Color = Color.Black
        End With

        With ctl.ChartArea.AxisY
            .TickMinor = C1.Win.C1Chart.TickMarksEnum.None
            .GridMajor.Visible = True
            .GridMajor.Color = Color.Black
        End With

    End Sub
    ''' <summary>
    ''' Called only by Setup5YearChart; it sets the same values CreateChart already gave the legend.
    ''' </summary>
    Private Shared Sub SetLegendOptions(ByVal ctl As C1.Win.C1Chart.C1Chart)
        ctl.Legend.Visible = True
        ctl.Legend.Compass = C1.Win.C1Chart.CompassEnum.East
    End Sub
    ''' <summary>
    ''' iNumber 1 to 5 picks a colour and dash pattern, each at thickness 3; any other number leaves
    ''' LineStyle unchanged. Symbols are turned off for every series, so only the lines are drawn.
    ''' </summary>
    Private Shared Sub SetChartDataOptions(ByVal iNumber As Integer, ByVal DataSeries As C1.Win.C1Chart.ChartDataSeries, ByVal LineStyle As C1.Win.C1Chart.ChartLineStyle)
        DataSeries.SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.None
        Select Case iNumber
            Case 1
                LineStyle.Color = Color.Blue
                LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Solid
                LineStyle.Thickness = 3
            Case 2
                LineStyle.Color = Color.Red
                LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Dash
                LineStyle.Thickness = 3
            Case 3
                LineStyle.Color = Color.Black
                LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Dot
                LineStyle.Thickness = 3
            Case 4
                LineStyle.Color = Color.Green
                LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.DashDot
                LineStyle.Thickness = 3
            Case 5
                LineStyle.Color = Color.LightBlue
                LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.DashDotDot
                LineStyle.Thickness = 3
        End Select
        DataSeries.LineStyle = LineStyle

    End Sub


    ''' <summary>
    ''' Plots one point per list item in five series: Present and Historical1 to Historical4, all
    ''' against the same x positions.
    ''' </summary>
    Private Shared Sub Setup5YearChart(ByVal ctl As C1.Win.C1Chart.C1Chart, ByVal lst As List(Of clsLinqIncExp5YearChart))

        ' n is the upper bound, and VB's Dim x(n) creates n+1 elements, so each array's length
        ' equals lst.Count. For example, 3 items give n = 2 and x = {1, 2, 3}. An empty list gives
        ' n = -1 and zero-length arrays.
        Dim n As Integer = lst.Count - 1
        Dim x(n) As Decimal
        Dim y1(n) As Decimal
        Dim y2(n) As Decimal
        Dim y3(n) As Decimal
        Dim y4(n) As Decimal
        Dim y5(n) As Decimal

        Dim i As Integer
        Dim lineStyle1 As New C1.Win.C1Chart.ChartLineStyle
        Dim LineStyle2 As New C1.Win.C1Chart.ChartLineStyle
        Dim LineStyle3 As New C1.Win.C1Chart.ChartLineStyle
        Dim LineStyle4 As New C1.Win.C1Chart.ChartLineStyle
        Dim LineStyle5 As New C1.Win.C1Chart.ChartLineStyle

        Dim xyDataSeries1 As New C1.Win.C1Chart.ChartDataSeries
        Dim xyDataSeries2 As New C1.Win.C1Chart.ChartDataSeries
        Dim xyDataSeries3 As New C1.Win.C1Chart.ChartDataSeries
        Dim xyDataSeries4 As New C1.Win.C1Chart.ChartDataSeries
        Dim xyDataSeries5 As New C1.Win.C1Chart.ChartDataSeries


        i = 0
        For Each item In lst
            x(i) = i + 1
            y1(i) = item.Present
            y2(i) = item.Historical1
            y3(i) = item.Historical2
            y4(i) = item.Historical3
            y5(i) = item.Historical4
            ' The label key i+1 equals x(i), so each PeriodDate sits under its own point.
            ctl.ChartArea.AxisX.ValueLabels.Add(i + 1, item.PeriodDate)
            i = i + 1
        Next


        SetLegendOptions(ctl)

        SetChartDataOptions(1, xyDataSeries1, lineStyle1)
        SetChartDataOptions(2, xyDataSeries2, LineStyle2)
        SetChartDataOptions(3, xyDataSeries3, LineStyle3)
        SetChartDataOptions(4, xyDataSeries4, LineStyle4)
        SetChartDataOptions(5, xyDataSeries5, LineStyle5)

        SetXYAxisOptions(ctl)

        ' The series are added in order 1 to 5, and the SeriesList(0..4) indexes below depend on
        ' that order.
        Dim tmpData As C1.Win.C1Chart.ChartData = ctl.ChartGroups.ChartGroupsCollection(0).ChartData
        tmpData.SeriesList.Add(xyDataSeries1)
        tmpData.SeriesList.Add(xyDataSeries2)
        tmpData.SeriesList.Add(xyDataSeries3)
        tmpData.SeriesList.Add(xyDataSeries4)
        tmpData.SeriesList.Add(xyDataSeries5)

        'data
        xyDataSeries1.Label = utlMsg.GetString(-680756832, "", "", "") 'now
        xyDataSeries2.Label = utlMsg.GetString(-2039942541, "", "", "")  'y-1
        xyDataSeries3.Label = utlMsg.GetString(1851740228, "", "", "") 'y-2
        xyDataSeries4.Label = utlMsg.GetString(-877143127, "", "", "")  'y-3
        xyDataSeries5.Label = utlMsg.GetString(-1636658014, "", "", "")  'y-4

        ' Every series gets the same x array, paired with its own y array of equal length, so the
        ' points line up by period.
        tmpData.SeriesList(0).X.CopyDataIn(x)
        tmpData.SeriesList(0).Y.CopyDataIn(y1)
        tmpData.SeriesList(1).X.CopyDataIn(x)
        tmpData.SeriesList(1).Y.CopyDataIn(y2)
        tmpData.SeriesList(2).X.CopyDataIn(x)
        tmpData.SeriesList(2).Y.CopyDataIn(y3)
        tmpData.SeriesList(3).X.CopyDataIn(x)
        tmpData.SeriesList(3).Y.CopyDataIn(y4)
        tmpData.SeriesList(4).X.CopyDataIn(x)
        tmpData.SeriesList(4).Y.CopyDataIn(y5)

    End Sub

    ''' <summary>
    ''' Plots two series, Income and Expense, one point per list item, against shared x positions
    ''' 1..n.
    ''' </summary>
    Private Shared Sub SetupIEChart(ByVal ctl As C1.Win.C1Chart.C1Chart, ByVal lst As List(Of clsLinqIncExpChart))

        Dim n As Integer = lst.Count - 1
        Dim x(n) As Decimal
        Dim y1(n) As Decimal
        Dim y2(n) As Decimal

        Dim i As Integer
        Dim lineStyle1 As New C1.Win.C1Chart.ChartLineStyle
        Dim LineStyle2 As New C1.Win.C1Chart.ChartLineStyle

        Dim xyDataSeries1 As New C1.Win.C1Chart.ChartDataSeries
        Dim xyDataSeries2 As New C1.Win.C1Chart.ChartDataSeries
        Dim bIsLarge As Boolean

        ' With more than 12 items each axis label is cut to its first character; for 13 items,
        ' every PeriodDate is shortened. In that case an empty PeriodDate makes Substring throw
        ' ArgumentOutOfRangeException.
        bIsLarge = (lst.Count > 12)

        i = 0
        Dim strPeriod As String
        For Each item In lst
            x(i) = i + 1
            y1(i) = item.Income
            y2(i) = item.Expense
            strPeriod = item.PeriodDate
            If bIsLarge Then
                strPeriod = strPeriod.Substring(0, 1)
            End If
            ctl.ChartArea.AxisX.ValueLabels.Add(i + 1, strPeriod)
            i = i + 1
        Next


        SetChartDataOptions(1, xyDataSeries1, lineStyle1)
        SetChartDataOptions(2, xyDataSeries2, LineStyle2)

        SetXYAxisOptions(ctl)

        Dim tmpData As C1.Win.C1Chart.ChartData = ctl.ChartGroups.ChartGroupsCollection(0).ChartData
        tmpData.SeriesList.Add(xyDataSeries1)
        tmpData.SeriesList.Add(xyDataSeries2)

        'data
        xyDataSeries1.Label = utlMsg.GetString(-1339069166, "", "", "")   'income
        xyDataSeries2.Label = utlMsg.GetString(91537930, "", "", "")   'expense


        tmpData.SeriesList(0).X.CopyDataIn(x)
        tmpData.SeriesList(0).Y.CopyDataIn(y1)
        tmpData.SeriesList(1).X.CopyDataIn(x)
        tmpData.SeriesList(1).Y.CopyDataIn(y2)

    End Sub


End Class
''' <summary>
''' Both dates start as glbConstants.cndtEmptyDate, which ReturnDateString treats as unset; the
''' amounts start at 0.
''' </summary>
Friend Class clsTaxRemitParams
    Public TaxRemittanceID As String
    Public TaxType As mgrGXStatic.genmTaxRemittanceType
    Public StartDate As Date = glbConstants.cndtEmptyDate
    Public EndDate As Date = glbConstants.cndtEmptyDate
    Public Sales As Decimal = 0
    Public Paid As Decimal = 0
    Public Collected As Decimal = 0
    ''' <summary>
    ''' Collected 500 and Paid 320 give 180; the result is negative when Paid exceeds Collected.
    ''' </summary>
    Public ReadOnly Property Net() As Decimal
        Get
            Return Collected - Paid
        End Get
    End Property
    Public PaidAccountID As String
    Public RecdAccountID As String
    Public PaidContactID As String
    Public RecdContactID As String
    Public RegistrationNumber As String
    ''' <summary>
    ''' If either date is unset, returns a fixed message. If StartDate is after EndDate, returns a
    ''' message chosen by whether TaxType is GST, plus the range for EndDate alone. Otherwise
    ''' returns the StartDate to EndDate range.
    ''' </summary>
    Public ReadOnly Property ReturnDateString() As String
        Get
            ' VB's Or evaluates both comparisons, which is harmless here because neither has side
            ' effects.
            If (StartDate = glbConstants.cndtEmptyDate) Or (EndDate = glbConstants.cndtEmptyDate) Then
                Return utlMsg.GetString(-1403639305, "", "", "")  '[Ambiguous]
            ElseIf StartDate > EndDate Then
                If TaxType = mgrGXStatic.genmTaxRemittanceType.GST Then
                    Return utlMsg.GetString(-1884761190, "", "", "") & " - " & utlReport.DateRange(EndDate, EndDate)
                Else
                    Return utlMsg.GetString(2039112537, "", "", "") & " - " & utlReport.DateRange(EndDate, EndDate)

                End If
            Else
                Return utlReport.DateRange(StartDate, EndDate)
            End If
        End Get
    End Property
End Class
