''' <summary>
''' Report that shows a caller-supplied title and options text with the company name from the
''' business settings. Both properties must be set before the report runs, because ReportStart
''' copies them into the labels once. Captions switch to French unless English is selected, and each
''' detail format adds the current record's ratio category to the ratio title.
''' </summary>
Friend Class FinancialRatioReport

    Private msTitle As String
    Private msOptions As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property Title() As String
        Get
            Return msTitle
        End Get

        Set(value As String)
            msTitle = value
        End Set
    End Property

    Public Property Options() As String
        Get
            Return msOptions
        End Get
        Set(value As String)
            msOptions = value
        End Set
    End Property

    Private Sub FinancialRatioReport_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' Runs before the header text is filled, so the French captions are in place before any
        ' page is laid out.
        FillFrenchCaptions()
        'Set title
        lblTitle.Text = msTitle

        'Populate company profile textboxes
        txtName.Text = mgrGXBusinessInformation.Settings.CompanyName

        'Populate options textbox
        txtOptions.Text = msOptions
    End Sub

    Private Sub FillFrenchCaptions()
        'Renvoie les textes des étiquettes dans la langue désirée (Français par defaut)

        If prxLanguage.IsEnglish Then Exit Sub

        lblRatioLabel1.Text = "Ratio = "
        lblPage.Text = "Page"
        lblPageOf.Text = "de"
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Adds to the label's current text rather than replacing it, so each formatted record's
        ' category follows whatever the label already holds.
        lblRatioTitle.Text &= " - " & CStr(Fields("RatioCategory").Value)
    End Sub

End Class
