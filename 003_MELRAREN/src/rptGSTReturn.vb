''' <summary>
''' Fills a GST return report from values the caller assigns through write-only properties, each of
''' which writes into one label. Most amounts pass through ConvertForForm, which turns commas and
''' periods into spaces so the digits sit in the form's boxes. The 109, 113a and 113c amounts use
''' ConvertForFormNegative instead and show any sign in a separate minus label. The dates and the
''' 113b, 114 and 115 values are copied unchanged, while the report header reads the GST number and
''' company name from the business settings.
''' </summary>
Friend Class rptGSTReturn

    Public WriteOnly Property ReturnDateFrom As String
        Set(value As String)
            lblReportingPeriodDateFrom.Text = value
        End Set
    End Property

    Public WriteOnly Property ReturnDateTo As String
        Set(value As String)
            lblReportingPeriodDateTo.Text = value
        End Set
    End Property

    Public WriteOnly Property line101Value As String
        Set(value As String)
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
            lbl109Value.Text = ConvertForFormNegative(value)
            ' InStr returns 0 when the text is absent, so a minus anywhere in the text sets the
            ' sign label. Without one, the label keeps whatever text it already had. For example,
            ' "-1,250.00" shows "1 250 00" beside "-".
            If InStr(value, "-") > 0 Then
                lbl109Minus.Text = "-"
            End If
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

    Public WriteOnly Property line113aValue As String
        Set(value As String)
            lbl113aValue.Text = ConvertForFormNegative(value)
            If InStr(value, "-") > 0 Then
                lbl113aMinus.Text = "-"
            End If
        End Set
    End Property

    Public WriteOnly Property line205Value As String
        Set(value As String)
            lbl205Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line405Value As String
        Set(value As String)
            lbl405Value.Text = ConvertForForm(value)
        End Set
    End Property

    Public WriteOnly Property line113bValue As String
        Set(value As String)
            ' No separators are replaced here, so the caller's formatting appears exactly as
            ' given.
            lbl113bValue.Text = value
        End Set
    End Property

    Public WriteOnly Property line113cValue As String
        Set(value As String)
            lbl113cValue.Text = ConvertForFormNegative(value)
            If InStr(value, "-") > 0 Then
                lbl113cMinus.Text = "-"
            End If
        End Set
    End Property

    Public WriteOnly Property line114Value As String
        Set(value As String)
            lbl114Value.Text = value
        End Set
    End Property

    Public WriteOnly Property line115Value As String
        Set(value As String)
            lbl115Value.Text = value
        End Set
    End Property

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        ' The settings are read each time the header formats, so the header shows the business
        ' information current at render time rather than when the properties were set.
        Dim businessInfo As clsGXBusinessInformation = mgrGXBusinessInformation.Settings()
        lblGstRegNo.Text = businessInfo.GSTRegistrationNumber
        lblCompanyInfo1.Text = businessInfo.CompanyName
    End Sub

    Private Function ConvertForForm(ByVal sLine As String) As String
        ' For example, "12,345.67" becomes "12 345 67". An empty string stays empty, and a minus
        ' sign is kept.
        Return Replace(Replace(sLine, ",", " "), ".", " ")
    End Function

    Private Function ConvertForFormNegative(ByVal sLine As String) As String
        ' The minus is dropped so that only digits and spaces reach the value label, and the
        ' calling setter shows the sign separately. For example, "-80.50" becomes "80 50".
        Return Replace(Replace(Replace(sLine, ",", " "), "-", ""), ".", " ")
    End Function


End Class
