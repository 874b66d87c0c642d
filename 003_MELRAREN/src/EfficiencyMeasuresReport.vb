' Builds a printable efficiency-measures report whose header, detail rows and footer are filled
' from values the caller sets through the properties before the report runs. ReportStart localizes
' a few captions and centres the print area. The header then labels the year columns, the detail
' section shows or hides the matching balance columns, and the footer places the supplied chart.
' The header and detail handlers read the same ShowFiveYear and Years values, so header labels and
' balance columns stay in step.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Friend Class EfficiencyMeasuresReport
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Set only through the properties below and read by the format handlers, so each must be
    ''' assigned before the report is run.
    ''' </summary>
    Private mblnShowFiveYear As Boolean
    Private mstrTitle As String
    Private msOptions As String
    Private mpicChart As Image
    Private mintYears As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property Options As String
        Get
            Return msOptions
        End Get
        Set(ByVal Value As String)
            msOptions = Value
        End Set
    End Property

    Public WriteOnly Property ShowFiveYear As Boolean
        Set(ByVal Value As Boolean)
            mblnShowFiveYear = Value
        End Set
    End Property
    Public WriteOnly Property Title As String
        Set(ByVal strValue As String)
            mstrTitle = strValue
        End Set
    End Property
    Public WriteOnly Property Chart As Image
        Set(ByVal pic As Image)
            mpicChart = pic
        End Set
    End Property
    Public WriteOnly Property Years As Integer
        Set(ByVal intValue As Integer)
            mintYears = intValue
        End Set
    End Property
    Private Sub EfficiencyMeasuresReport_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart

        FillFrenchCaptions()

        ' Splits the unused paper width evenly between the side margins; a paper width of 8.5 and
        ' a print width of 7.5 gives 0.5 on each side.
        Me.PageSettings.Margins.Left = (Document.Printer.PaperWidth - PrintWidth) / 2.0F
        Me.PageSettings.Margins.Right = (Document.Printer.PaperWidth - PrintWidth) / 2.0F
    End Sub
    
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        'fill the report header info

        Me.txtName.Text = mgrGXBusinessInformation.Settings().CompanyName
        Me.lblTitle.Text = mstrTitle
        Me.txtOptions.Text = msOptions
        If mblnShowFiveYear = True Then
            Dim intYearEnd As Integer
            ' Column years count back from the end of the current fiscal year.
            intYearEnd = mgrGXFiscalYears.GetCurrentFiscalYear().FiscalYearEnd.Year

            ' Years is the number of prior-year columns to show. With Years = 2, the columns for
            ' year end minus 1 and minus 2 are filled, and minus 3 and minus 4 are hidden.
            If mintYears > 3 Then
                txtYearMinus4.Text = intYearEnd - 4
            Else
                txtYearMinus4.Visible = False
            End If
            If mintYears > 2 Then
                txtYearMinus3.Text = intYearEnd - 3
            Else
                txtYearMinus3.Visible = False
            End If
            If mintYears > 1 Then
                txtYearMinus2.Text = intYearEnd - 2
            Else
                txtYearMinus2.Visible = False
            End If
            If mintYears > 0 Then
                txtYearMinus1.Text = intYearEnd - 1
            Else
                txtYearMinus1.Visible = False
            End If

            txtYear.Text = intYearEnd
        Else
            ' Without the five-year layout, three columns take fixed message captions instead of
            ' year numbers, and the last two columns are hidden.
            txtYear.Text = utlMsg.GetString(-579757854, "", "", "")
            txtYearMinus1.Text = utlMsg.GetString(1314591404, "", "", "")
            txtYearMinus2.Text = utlMsg.GetString(91537992, "", "", "")
            txtYearMinus3.Visible = False
            txtYearMinus4.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format

        ' Resets the row height on every detail pass before the visibility of its columns is
        ' decided.
        Me.Detail.Height = 0.2
        If mblnShowFiveYear = True Then
            ' Uses the same thresholds as the header, so each balance column appears only under a
            ' visible year label.
            Me.txtBalanceMinus1.Visible = (mintYears > 0)
            Me.txtBalanceMinus2.Visible = (mintYears > 1)
            Me.txtBalanceMinus3.Visible = (mintYears > 2)
            Me.txtBalanceMinus4.Visible = (mintYears > 3)
        Else
            Me.txtBalanceMinus4.Visible = False
            Me.txtBalanceMinus3.Visible = False
            Me.txtBalanceMinus2.Visible = False
            Me.txtBalanceMinus1.Visible = False
            ' Moves these four controls to the top of the row.
            Me.txtExpense.Location = New PointF(Me.txtExpense.Location.X, 0)
            Me.txtDiv.Location = New PointF(Me.txtDiv.Location.X, 0)
            Me.txtIncome.Location = New PointF(Me.txtIncome.Location.X, 0)
            Me.txtEquals.Location = New PointF(Me.txtEquals.Location.X, 0)
        End If
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        lblPrintDateTime.Text = utlReport.ReportDate
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        picChart.Image = mpicChart
    End Sub

    Private Sub FillFrenchCaptions()
        ' Only non-English output replaces the designed captions.
        If prxLanguage.IsEnglish() = False Then
            Me.lblCategory.Text = utlMsg.GetString(575714109, "", "", "")
            Me.lblPage.Text = "Page"
            Me.lblPageOf.Text = "de"
        End If
    End Sub

End Class
