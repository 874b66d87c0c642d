' Fills a report from values the caller sets through properties before it runs, since each format
' handler reads those fields when its section is laid out. At report start the category and page
' captions are set according to the language. The header shows company, title, category and
' options, and then either up to five fiscal-year column headings ending at the current fiscal
' year or one combined heading. The detail and footer sections hide the four earlier balance
' columns unless five-year mode is on, and the footer also places the supplied chart image.
Partial Friend Class CostOfProductionReport
	Private mblnShowFiveYear As Boolean
	Private mstrTitle As String
	Private mstrQuantityLabel As String
	Private mstrOptions As String
	Private mstrCategory As String
	Private mpicChart As Image
	Private mintYears As Integer

	Public Sub New()
		InitializeComponent()
	End Sub

	Public Property Options() As String
		Get
			Return mstrOptions
		End Get
		Set(ByVal Value As String)
			mstrOptions = Value
		End Set
	End Property

    Public WriteOnly Property ShowFiveYear() As Boolean
        Set(ByVal Value As Boolean)
            mblnShowFiveYear = Value
        End Set
    End Property

    Public WriteOnly Property Category() As String
        Set(ByVal Value As String)
            mstrCategory = Value
        End Set
    End Property

    Public WriteOnly Property Title() As String
        Set(ByVal Value As String)
            mstrTitle = Value
        End Set
    End Property

    Public WriteOnly Property QuantityLabel() As String
        Set(ByVal Value As String)
            mstrQuantityLabel = Value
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

    Private Sub CostOfProductionReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        FillFrenchCaptions()


    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format

        txtName.Text = mgrGXBusinessInformation.Settings.CompanyName
        lblTitle.Text = mstrTitle
        txtCategory.Text = mstrCategory
        txtOptions.Text = mstrOptions

        ' In five-year mode a column is shown only if mintYears reaches it: with an end year of Y,
        ' mintYears = 3 fills Y-2, Y-1 and Y and hides the Y-3 and Y-4 headings.
        If mblnShowFiveYear Then

            ' Years are counted back from the calendar year in which the current fiscal year ends.
            Dim intFiscalEndYear As Integer = mgrGXFiscalYears.GetCurrentFiscalYear().FiscalYearEnd.Year

            If mintYears > 4 Then
                txtYearMinus4.Text = CStr(intFiscalEndYear - 4)
            Else
                txtYearMinus4.Visible = False
            End If

            If mintYears > 3 Then
                txtYearMinus3.Text = CStr(intFiscalEndYear - 3)
            Else
                txtYearMinus3.Visible = False
            End If

            If mintYears > 2 Then
                txtYearMinus2.Text = CStr(intFiscalEndYear - 2)
            Else
                txtYearMinus2.Visible = False
            End If

            If mintYears > 1 Then
                txtYearMinus1.Text = CStr(intFiscalEndYear - 1)
            Else
                txtYearMinus1.Visible = False
            End If

            ' The current-year heading is filled in five-year mode whatever mintYears holds,
            ' including zero or a negative value.
            txtYear.Text = CStr(intFiscalEndYear)
        Else
            ' In single-column mode the one heading joins a message caption and the quantity label
            ' with a slash, and all earlier year headings are hidden.
            txtYear.Text = utlMsg.GetString(1503063552) & "/" & mstrQuantityLabel
            txtYearMinus1.Visible = False
            txtYearMinus2.Visible = False
            txtYearMinus3.Visible = False
            txtYearMinus4.Visible = False
        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        ' The detail height is reset to 0.2 each time a row is formatted.
        Me.Detail.Height = 0.2

        ' The flag is checked on every detail row, so hiding the earlier balances here matches the
        ' hidden headings in single-column mode.
        If Not mblnShowFiveYear Then

            txtBalanceMinus4.Visible = False
            txtBalanceMinus3.Visible = False
            txtBalanceMinus2.Visible = False
            txtBalanceMinus1.Visible = False

        End If

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

        lblPrintDateTime.Text = utlReport.ReportDate

    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format

        picChart.Image = mpicChart

        ' The totals row hides the same four earlier columns as the detail rows, keeping the
        ' totals aligned with the headings.
        If Not mblnShowFiveYear Then

            txtBalanceMinus4Total.Visible = False
            txtBalanceMinus3Total.Visible = False
            txtBalanceMinus2Total.Visible = False
            txtBalanceMinus1Total.Visible = False

        End If

    End Sub

    Private Sub FillFrenchCaptions()

        lblCategory.Text = utlMsg.GetString(575714109)

        ' The page labels are replaced only when the language is not English; otherwise they keep
        ' the text they already have.
        If Not prxLanguage.IsEnglish Then

            lblPage.Text = "Page"
            lblPageOf.Text = "de"

        End If

    End Sub

End Class
