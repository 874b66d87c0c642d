' Lays out a record-style ActiveReports section report from a clsLinqROE object supplied through
' the write-only ROE property. At report start, detail textboxes are bound to period columns,
' label captions are filled from message lookups and the shared footer is set up. The report
' header embeds a common header subreport. Each page header format fills numbered box subreports
' from the ROE object's block values. The page header reads mobjROE with no null check, so ROE
' must be set before the report runs.
Imports GrapeCity.ActiveReports

Friend Class rptROE
    Implements IAEActiveReport

    Private mobjROE As clsLinqROE

    Public WriteOnly Property ROE As clsLinqROE
        Set(value As clsLinqROE)
            mobjROE = value
        End Set

    End Property

    Private Sub FillFrenchCaptions()
        ' Replace removes every colon from the looked-up caption before it is shown on the label.
        lblBlock15C.Text = Replace(utlMsg.GetString(-1208817999, "", "", ""), ":", "")

        ' All four pay period labels take text from one message id, so the repeated columns show
        ' identical captions; the same holds for the earnings labels below.
        lblPayPeriod1.Text = utlMsg.GetString(-2138761413, "", "", "")
        lblPayPeriod2.Text = utlMsg.GetString(-2138761413, "", "", "")
        lblPayPeriod3.Text = utlMsg.GetString(-2138761413, "", "", "")
        lblPayPeriod4.Text = utlMsg.GetString(-2138761413, "", "", "")

        lblInsurableEarnings1.Text = utlMsg.GetString(871887942, "", "", "")
        lblInsurableEarnings2.Text = utlMsg.GetString(871887942, "", "", "")
        lblInsurableEarnings3.Text = utlMsg.GetString(871887942, "", "", "")
        lblInsurableEarnings4.Text = utlMsg.GetString(871887942, "", "", "")
    End Sub

    Private Sub SetDataFields()
        ' Binds detail textboxes by clsLinqROE15CPeriod column, so rows given through
        ' agxDataSource must expose those columns.
        utlReport.SetField(txtPayPeriodNumber, clsLinqROE15CPeriod.menmCols.PayPeriodNumber, "")
        utlReport.SetFieldCurrency(txtAmount, clsLinqROE15CPeriod.menmCols.Amount, True, True)

    End Sub

#Region " IAEActiveReport "

    Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone makes a shallow copy, so the clone shares mobjROE and the control
        ' references with this instance.
        Return CType(Me.MemberwiseClone(), rptROE)
    End Function

    ReadOnly Property agxDocument As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Me.Document
        End Get
    End Property

    Sub agxRun() Implements IAEActiveReport.agxRun
        Me.Run()
    End Sub

    ReadOnly Property agxState As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return MyBase.State
        End Get
    End Property

    Property agxDataSource As Object Implements IAEActiveReport.agxDataSource
        Get
            Return Me.DataSource
        End Get
        Set(value As Object)
            Me.DataSource = value
        End Set
    End Property

    Private Sub EarningsDeductionsDetailsReport_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        SetDataFields()
        FillFrenchCaptions()
    End Sub


#End Region

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

        ' Each call builds a new rptROEBox for its subreport control, and this runs again on every
        ' page header format.
        LoadNumberSub("3", utlMsg.GetString(1716038130, "", "", ""), mobjROE.Block3, SubReport1)

        LoadNumberSub("4", utlMsg.GetString(-345440415, "", "", ""), mobjROE.Block4, SubReport2)

        LoadNumberSub("5", utlMsg.GetString(-1709494596, "", "", ""), mobjROE.Block5, SubReport3)

        LoadNumberSub("6", utlMsg.GetString(1270281003, "", "", ""), mobjROE.Block6, SubReport4)

        LoadNumberSub("7", utlMsg.GetString(-93773178, "", "", ""), mobjROE.Block7, SubReport5)

        LoadNumberSub("8", utlMsg.GetString(-1442791003, "", "", ""), mobjROE.Block8, SubReport6)

        LoadNumberSub("9", utlMsg.GetString(1488122112, "", "", ""), mobjROE.Block9, SubReport7)

        LoadNumberSub("10", utlMsg.GetString(-1629061988, "", "", ""), Format(mobjROE.Block10, "d"), SubReport8)

        LoadNumberSub("11", utlMsg.GetString(-1629054499, "", "", ""), Format(mobjROE.Block11, "d"), SubReport9)

        LoadNumberSub("12", utlMsg.GetString(-1629059942, "", "", ""), Format(mobjROE.Block12, "d"), SubReport10)

        LoadNumberSub("13", utlMsg.GetString(-1629060901, "", "", ""), mobjROE.Block13, SubReport11)

        ' This three-section format prints positives as 1,234.50, negatives as (1,234.50), and
        ' zero through the lone "#" section, which leaves the box blank.
        LoadNumberSub("15A", utlMsg.GetString(-1994476798, "", "", ""), Format(mobjROE.Block15A, "##,###,###.00;(##,###,###.00);#"), SubReport12)

        LoadNumberSub("15B", utlMsg.GetString(-2035141081, "", "", ""), Format(mobjROE.Block15B, "##,###,###.00;(##,###,###.00);#"), SubReport13)

    End Sub

    ''' <summary>
    ''' strValue is a String, so block values passed without Format are converted implicitly before
    ''' they reach rptROEBox.
    ''' </summary>
    Private Sub LoadNumberSub(ByVal strNumber As String, strLabel As String, strValue As String, ByVal rpt As GrapeCity.ActiveReports.SectionReportModel.SubReport)

        rpt.Report = New rptROEBox(strNumber, strLabel, strValue, rpt)

    End Sub


    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

        Dim objRpt As New rptCommonHeaderSubReport
        objRpt.ReportName = utlMsg.GetString(1111237558, "", "", "")
        ' Matches the header's width to this report so the embedded header spans the same
        ' printable area.
        objRpt.PrintWidth = Me.PrintWidth
        ' A one-element array gives the header subreport a single-row data source.
        objRpt.agxDataSource = {New clsLinqStringList("")}
        subHeader.Report = objRpt
    End Sub

    Private Sub FooterSetup_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Hands the footer controls and print width to the shared helper, which sets up the footer
        ' content.
        utlReport.SetReportFooter(Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter, Me.PrintWidth)

    End Sub

End Class
