' ActiveReports section report listing financial ratios across up to five year columns ending at a
' chosen date. The caller sets the write-only properties before running it, and the format events
' read their backing fields. ReportStart applies French captions when needed and centres the
' printable area on the page. The header labels the year columns and the detail rows show or hide
' their balance columns using the same Years thresholds, so the two stay aligned. The footer then
' shows the supplied chart image.
Imports GrapeCity.ActiveReports

Partial Class FinancialRatio5YearReport

    ''' <summary>
    ''' Backing fields for the write-only properties; they are read only during the report's format
    ''' events, so they must be assigned before the report runs.
    ''' </summary>
    Dim mstrTitle As String
    Dim mstrOptions As String
    Dim mpicChart As Image
    Dim mintYears As Integer
    Dim mdtmEndDate As Date

#Region "Public Properties"

    Public WriteOnly Property Title() As String
        Set(ByVal Value As String)
            mstrTitle = Value
        End Set
    End Property

    Public WriteOnly Property Options() As String
        Set(ByVal Value As String)
            mstrOptions = Value
        End Set
    End Property

    Public WriteOnly Property Chart() As Image
        Set(ByVal Value As Image)
            mpicChart = Value
        End Set
    End Property

    Public WriteOnly Property Years() As Integer
        Set(ByVal Value As Integer)
            mintYears = Value
        End Set
    End Property

    Public WriteOnly Property EndDate() As Date
        Set(ByVal Value As Date)
            mdtmEndDate = Value
        End Set
    End Property

#End Region

    Private Sub FinancialRatio5YearReport_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        FillFrenchCaptions()

        ' Splits the unused paper width evenly between the margins, e.g. a paper width of 8.5 and
        ' print width of 7.5 give 0.5 on each side.
        Me.PageSettings.Margins.Left = (Me.Document.Printer.PaperWidth - Me.PrintWidth) / 2
        Me.PageSettings.Margins.Right = (Me.Document.Printer.PaperWidth - Me.PrintWidth) / 2
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        Dim intEndYear As Integer

        'load company name.
        Me.txtName.Text = mgrGXBusinessInformation.Settings().CompanyName

        Me.lblTitle.Text = Me.mstrTitle

        'Character Options
        Me.txtOptions.Text = Me.mstrOptions

        'clear titles
        Me.txtYearMinus4.Visible = False
        Me.txtYearMinus3.Visible = False
        Me.txtYearMinus2.Visible = False
        Me.txtYearMinus1.Visible = False

        intEndYear = CInt(Me.mdtmEndDate.Year)

        ' The end year column is always shown, and Years counts the earlier columns added, e.g.
        ' Years = 2 shows end year minus 2, minus 1 and the end year itself.
        If Me.mintYears > 3 Then
            Me.txtYearMinus4.Text = CStr(intEndYear - 4)
            Me.txtYearMinus4.Visible = True
        End If

        If Me.mintYears > 2 Then
            Me.txtYearMinus3.Text = CStr(intEndYear - 3)
            Me.txtYearMinus3.Visible = True
        End If

        If Me.mintYears > 1 Then
            Me.txtYearMinus2.Text = CStr(intEndYear - 2)
            Me.txtYearMinus2.Visible = True
        End If

        If Me.mintYears > 0 Then
            Me.txtYearMinus1.Text = CStr(intEndYear - 1)
            Me.txtYearMinus1.Visible = True
        End If

        Me.txtYear.Text = CStr(intEndYear)

    End Sub
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format

        Me.txtDetailLabel.Text = CStr(Fields.Item("RatioName").Value) & " - " & CStr(Fields.Item("RatioCategory").Value)

        ' These thresholds match the header's, so each visible balance sits under a visible year
        ' heading.
        Me.txtBalanceMinus4.Visible = Me.mintYears > 3
        Me.txtBalanceMinus3.Visible = Me.mintYears > 2
        Me.txtBalanceMinus2.Visible = Me.mintYears > 1
        Me.txtBalanceMinus1.Visible = Me.mintYears > 0

    End Sub
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        Me.lblPrintDateTime.Text = utlReport.ReportDate
    End Sub
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        Me.picChart.Image = Me.mpicChart
    End Sub

    Private Sub FillFrenchCaptions()
        ' English uses the captions from the report design, and only other languages replace them
        ' here.
        If Not prxLanguage.IsEnglish() Then
            Me.lblRatio.Text = utlMsg.GetString(1640276768, "", "", "")

            Me.lblPage.Text = "Page"
            Me.lblPageOf.Text = "de"
        End If

    End Sub
End Class
