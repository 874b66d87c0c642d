' Fills a printed return form from values the caller supplies and from the stored business
' settings. The caller pushes each form amount through a write-only property, and each property
' writes straight into its matching label on the form. Amount lines pass through ConvertForForm
' before they are shown, while the two reporting-period dates are copied unchanged. When the
' report header formats, it reads the business settings and fills in the registration numbers and
' the company address block. Nothing is read back from the labels, so the caller must set every
' value before the report is run.
Partial Class rptQSTReturnF

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Public Properties"

    Public WriteOnly Property ReturnDateGST As String
        Set(value As String)
            ' Dates are shown as given; only the line amounts are reformatted.
            lblGstReportingPeriodDate.Text = value
        End Set
    End Property

    Public WriteOnly Property ReturnDateQST As String
        Set(value As String)
            lblPstReportingPeriodDate.Text = value
        End Set
    End Property

    Public WriteOnly Property line101Value As String
        Set(value As String)
            ' Every lineNNNValue setter follows this pattern: the caller's text is reformatted and
            ' put in one label, and the value is not stored anywhere else.
            lbl101Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line103Value As String
        Set(value As String)
            lbl103Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line104Value As String
        Set(value As String)
            lbl104Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line105Value As String
        Set(value As String)
            lbl105Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line106Value As String
        Set(value As String)
            lbl106Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line107Value As String
        Set(value As String)
            lbl107Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line108Value As String
        Set(value As String)
            lbl108Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line109Value As String
        Set(value As String)
            lbl109Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line110Value As String
        Set(value As String)
            lbl110Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line111Value As String
        Set(value As String)
            lbl111Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line112Value As String
        Set(value As String)
            lbl112Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line113Value As String
        Set(value As String)
            lbl113Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line203Value As String
        Set(value As String)
            ' The 2xx amounts use the same conversion as the 1xx amounts, so both sections print
            ' in the same format.
            lbl203Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line204Value As String
        Set(value As String)
            lbl204Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line205Value As String
        Set(value As String)
            lbl205Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line206Value As String
        Set(value As String)
            lbl206Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line207Value As String
        Set(value As String)
            lbl207Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line208Value As String
        Set(value As String)
            lbl208Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line209Value As String
        Set(value As String)
            lbl209Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line210Value As String
        Set(value As String)
            lbl210Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line211Value As String
        Set(value As String)
            lbl211Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line212Value As String
        Set(value As String)
            lbl212Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line213Value As String
        Set(value As String)
            lbl213Value.Text = ConvertForForm(value)
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Runs each time the header is laid out, so the header always shows the settings current at
    ''' print time rather than at construction.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format

        Dim g As clsGXBusinessInformation

        g = mgrGXBusinessInformation.Settings()

        lblGstRegNo.Text = g.GSTRegistrationNumber
        lblQstRegNo.Text = g.QuebecEnterpriseNumber

        lblCompanyInfo1.Text = g.CompanyName
        lblCompanyInfo2.Text = g.Address1

        ' A blank second address line moves the city, province and postal code up into the third
        ' label and clears the fourth, so the printed block has no gap; otherwise they go in the
        ' fourth label.
        If g.Address2 = "" Then
            lblCompanyInfo3.Text = g.City & "  " & g.Province & "  " & g.PostalCode
            lblCompanyInfo4.Text = ""
        Else
            lblCompanyInfo3.Text = g.Address2
            lblCompanyInfo4.Text = g.City & "  " & g.Province & "  " & g.PostalCode
        End If

    End Sub

    ''' <summary>
    ''' Each replacement swaps one character for one character, so the length stays the same:
    ''' "1,234.56" becomes "1 234 56" and keeps the cents digits in place.
    ''' </summary>
    Private Function ConvertForForm(ByVal sLine As String) As String

        'Remove commas and replace period with space for printed form
        Return Replace(Replace(sLine, ",", " "), ".", " ")

    End Function

End Class
