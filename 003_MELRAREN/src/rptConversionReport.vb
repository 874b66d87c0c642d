''' <summary>
''' Builds a conversion result report on an ActiveReports section report, listing module, ID and
''' error rows under a pass or fail banner. Callers set ConversionSuccessful, FileLocation and
''' ErrorExpMessage to fill the banner and footer text. ReportStart loads the label text and
''' margins, FetchData fills each detail row, and the footer's Format handler uses the explanation
''' text to decide on a page break.
''' </summary>
Public Class rptConversionReport
    Public WriteOnly Property ConversionSuccessful As Boolean
        Set(value As Boolean)
            ' Success paints the banner green and shows the output file location; any other value
            ' paints it red and hides the location.
            If value = True Then
                txtPassOrFail.Text = utlMsg.GetString(-1983879578, "", "", "")
                txtPassOrFail.BackColor = Drawing.Color.GreenYellow
                txtFileLocation.Visible = True
            Else
                Dim sTemp As String = utlMsg.GetString(-2146453863, "", "", "")
                txtPassOrFail.Text = utlMsg.GetString(-2146453863, "", "", "")
                txtPassOrFail.BackColor = Drawing.Color.Red
                txtFileLocation.Visible = False
            End If
        End Set
    End Property
    Public WriteOnly Property ErrorExpMessage As String
        Set(value As String)
            txtErrorExpMessage.Text = value
        End Set
    End Property
    Public WriteOnly Property FileLocation As String
        Set(value As String)
            txtFileLocation.Text = value
        End Set
    End Property
    Private Sub SetGUIStrings()
        lblReportHeader.Text = utlMsg.GetString(-774874683, "", "", "")
        lblModule.Text = utlMsg.GetString(1795697066, "", "", "")
        lblID.Text = utlMsg.GetString(724445493, "", "", "")
        lblError.Text = utlMsg.GetString(295428744, "", "", "")
        lblErrorExp.Text = utlMsg.GetString(1996987165, "", "", "")
    End Sub
    Private Sub rptConversionReport_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        SetGUIStrings()
        ' Each margin gets the same 0.5 value in the report's page units.
        Me.PageSettings.Margins.Top = 0.5
        Me.PageSettings.Margins.Bottom = 0.5
        Me.PageSettings.Margins.Left = 0.5
        Me.PageSettings.Margins.Right = 0.5
    End Sub

    Private Sub rptConversionReport_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Runs once per data row, so the data source must supply fields named Module, ID and
        ' Error.
        txtModule.Text = Fields("Module").Value
        txtID.Text = Fields("ID").Value
        txtError.Text = Fields("Error").Value
    End Sub

    Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format
        ' Any non-empty explanation shows its label and moves the footer to a fresh page; an empty
        ' one hides the label and keeps the footer on the current page.
        If txtErrorExpMessage.Text.Length > 0 Then
            lblErrorExp.Visible = True
            ReportFooter1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
        Else
            lblErrorExp.Visible = False
            ReportFooter1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.None
        End If
    End Sub
End Class
