Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Class rptGSTReturnF

    Public WriteOnly Property ReturnDateFrom() As String
        Set(ByVal Value As String)
            lblReportingPeriodDateFrom.Text = Value
        End Set
    End Property

    Public WriteOnly Property ReturnDateTo() As String
        Set(ByVal Value As String)
            lblReportingPeriodDateTo.Text = Value
        End Set
    End Property

    Public WriteOnly Property line101Value() As String
        Set(ByVal Value As String)
            lbl101Value.Text = ConvertForForm(Value)
        End Set
    End Property

    Public WriteOnly Property line103Value() As String
        Set(ByVal Value As String)
            lbl103Value.Text = ConvertForForm(Value)
        End Set
    End Property

    Public WriteOnly Property line104Value() As String
        Set(ByVal Value As String)
            lbl104Value.Text = ConvertForForm(Value)
        End Set
    End Property

    Public WriteOnly Property line105Value() As String
        Set(ByVal Value As String)
            lbl105Value.Text = ConvertForForm(Value)
        End Set
    End Property

    Public WriteOnly Property line106Value() As String
        Set(ByVal Value As String)
            lbl106Value.Text = ConvertForForm(Value)
        End Set
    End Property

    Public WriteOnly Property line107Value() As String
        Set(ByVal Value As String)
            lbl107Value.Text = ConvertForForm(Value)
        End Set
    End Property

    Public WriteOnly Property line108Value() As String
        Set(ByVal Value As String)
            lbl108Value.Text = ConvertForForm(Value)
        End Set
    End Property

    Public WriteOnly Property line109Value() As String
        Set(ByVal Value As String)
            ' The digits go in without the minus. The sign goes in lbl109Minus only when the input
            ' contains "-", so a positive value leaves that label as it was.
            lbl109Value.Text = ConvertForFormNegative(Value)
            ' InStr returns a 1-based position, so any "-" anywhere in the text counts, not only a
            ' leading one.
            If InStr(Value, "-") > 0 Then
                lbl109Minus.Text = "-"
            End If
        End Set
    End Property

    Public WriteOnly Property line110Value() As String
        Set(ByVal Value As String)
            lbl110Value.Text = ConvertForForm(Value)
        End Set
    End Property

    Public WriteOnly Property line111Value() As String
        Set(ByVal Value As String)
            lbl111Value.Text = ConvertForForm(Value)
        End Set
    End Property

    Public WriteOnly Property line112Value() As String
        Set(ByVal Value As String)
            lbl112Value.Text = ConvertForForm(Value)
        End Set
    End Property

    Public WriteOnly Property line113aValue() As String
        Set(ByVal Value As String)
            lbl113aValue.Text = ConvertForFormNegative(Value)
            If InStr(Value, "-") > 0 Then
                lbl113aMinus.Text = "-"
            End If
        End Set
    End Property

    Public WriteOnly Property line205Value() As String
        Set(ByVal Value As String)
            lbl205Value.Text = ConvertForForm(Value)
        End Set
    End Property

    Public WriteOnly Property line405Value() As String
        Set(ByVal Value As String)
            lbl405Value.Text = ConvertForForm(Value)
        End Set
    End Property

    Public WriteOnly Property line113bValue() As String
        Set(ByVal Value As String)
            ' This value goes in unchanged, so any commas and decimal point stay as passed in,
            ' unlike the converted lines.
            lbl113bValue.Text = (Value)
        End Set
    End Property

    Public WriteOnly Property line113cValue() As String
        Set(ByVal Value As String)
            lbl113cValue.Text = ConvertForFormNegative(Value)
            If InStr(Value, "-") > 0 Then
                lbl113cMinus.Text = "-"
            End If
        End Set
    End Property

    Public WriteOnly Property line114Value() As String
        Set(ByVal Value As String)
            ' Like 113b and 115, this is shown exactly as given.
            lbl114Value.Text = (Value)
        End Set
    End Property

    Public WriteOnly Property line115Value() As String
        Set(ByVal Value As String)
            lbl115Value.Text = (Value)
        End Set
    End Property

    ''' <summary>
    ''' The settings are read each time the header formats, so the header shows the values current
    ''' at render time.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        Dim businessInfo As clsGXBusinessInformation
        businessInfo = mgrGXBusinessInformation.Settings
        lblGstRegNo.Text = businessInfo.GSTRegistrationNumber
        lblCompanyInfo1.Text = businessInfo.CompanyName
    End Sub

    Private Function ConvertForForm(ByVal sLine As String) As String
        ' The separators become spaces and are not removed, so the text keeps its length, e.g.
        ' "12.00" becomes "12 00".
        ConvertForForm = Replace(Replace((sLine), ",", " "), ".", " ")
    End Function

    Private Function ConvertForFormNegative(ByVal sLine As String) As String
        ' Every "-" is removed before the decimal point is replaced, e.g. "-5.25" becomes "5 25".
        ' The callers, not this function, record the sign.
        ConvertForFormNegative = Replace(Replace(Replace((sLine), ",", " "), "-", ""), ".", " ")
    End Function


End Class
