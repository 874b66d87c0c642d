' Prints a report whose rows are grouped by account category, with each row's description indented
' by its class code and a footer showing the Col2 amounts of the Liabilities and Equity categories
' added together. At ReportStart the labels, field bindings and two hidden fields are set up, and
' both running totals are reset. The group and detail Format handlers read the hidden category and
' class-code fields to pick titles, lines and the indent, and they add to the totals that
' ReportFooter_Format prints. IsSummary, RateType and AsAtDate only store title text and the date,
' so callers set them before running, because ReportHeader_Format and the drill-down links read
' that stored state.
Imports GrapeCity.ActiveReports.SectionReportModel
Imports MELRAREN.Reports
Friend Class rptBalance
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    ''' <summary>
    ''' Running Col2 sums that Detail_Format builds row by row; ReportFooter_Format adds them
    ''' together for the grand total.
    ''' </summary>
    Private mdecLiabilityTotal As Decimal
    Private mdecEquityTotal As Decimal

    Public WriteOnly Property IsSummary As Boolean
        Set(ByVal value As Boolean)

            If value Then
                ' The flag only picks which title string is stored; ReportHeader_Format passes it
                ' to the header subreport as its report name.
                mstrTitle = utlMsg.GetString(-106725701, "", "", "")
            Else
                mstrTitle = utlMsg.GetString(-1393671482, "", "", "")
            End If
        End Set
    End Property

    Private mdteAsAtDate As Date
    Private mstrTitle As String
    Private mstrTitleAsAt As String
    Private mstrTitleDepreciation As String
    Public WriteOnly Property RateType As String
        Set(ByVal value As String)
            ' "M" and "U" each get their own subtitle, and any other value, including Nothing,
            ' falls to the Case Else string.
            Select Case value
                Case "M"
                    mstrTitleDepreciation = utlMsg.GetString(-611774511, "", "", "")
                Case "U"
                    mstrTitleDepreciation = utlMsg.GetString(2060441133, "", "", "")
                Case Else
                    mstrTitleDepreciation = utlMsg.GetString(-1201354126, "", "", "")

            End Select
        End Set
    End Property
    Public WriteOnly Property AsAtDate As Date
        Set(ByVal value As Date)
            mdteAsAtDate = value
            ' The raw date is also kept, because Detail_BeforePrint puts it in each drill-down
            ' link.
            mstrTitleAsAt = utlReport.DateAsAt(value)
        End Set
    End Property
    Public Sub New()

        ' This call is required by the Active Reports Designer
        InitializeComponent()

    End Sub
    Private Sub SetGuiStrings()
        ' For a non-English language these label texts are replaced with fixed French strings, so
        ' they are never looked up.
        If Not prxLanguage.IsEnglish Then
            lblReportFooter.Text = "TOTAL PASSIF ET AVOIR"
            lblDescription.Text = "Description"
            Label2.Text = "J'atteste que tous les renseignements à mon sujet dans la présente demande sont exacts et reflètent fidèlement ma situation financiére."
            Label3.Text = "Signature_________________ Date________________"
        End If
    End Sub
    Private Sub SetDataFields()
        utlReport.SetGroupHeader(GroupHeader, clsLinqBalanceSheet.enmCols.Category)
        ' Hidden fields carry the category and class code of the current row, so the Format
        ' handlers can branch on values that are not printed.
        mtxtAcctCategory = utlReport.CreateHiddenField(GroupHeader, clsLinqBalanceSheet.enmCols.Category, "")

        utlReport.SetField(txtAcctNo, clsLinqBalanceSheet.enmCols.AccountNumber, "")
        mtxtAcctClassCode = utlReport.CreateHiddenField(Detail, clsLinqBalanceSheet.enmCols.ClassCode, "")

        utlReport.SetField(lblDescription, clsLinqBalanceSheet.enmCols.Description, "")
        utlReport.SetFieldCurrency(txtCol1, clsLinqBalanceSheet.enmCols.Col1, True, True)
        utlReport.SetFieldCurrency(txtCol2, clsLinqBalanceSheet.enmCols.Col2, True, True)
        ' txtSums is bound to the same Col2 column as txtCol2 and is then registered as a subtotal
        ' for the group.
        utlReport.SetFieldCurrency(txtSums, clsLinqBalanceSheet.enmCols.Col2, True, False)
        utlReport.SetSummarySubTotal(txtSums, GroupHeader, False)
        ' The grand total is bound to no column; ReportFooter_Format assigns its value.
        utlReport.SetFieldCurrency(txtTotalLiabilitiesAndEquity, Nothing, True, False)
    End Sub
    Private Sub BalanceReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        SetGuiStrings()
        SetDataFields()
        ' Resetting here means a second run of the same instance does not add onto the previous
        ' run's totals.
        mdecEquityTotal = 0
        mdecLiabilityTotal = 0
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader.Format
        Select Case CType(mtxtAcctCategory.AsInteger(3), mgrGXStatic.genmAccountCategory)
            Case mgrGXStatic.genmAccountCategory.Assets
                lblGroupTitle.Text = utlMsg.GetString(-469283645, "", "", "")

            Case mgrGXStatic.genmAccountCategory.Liabilities
                lblGroupTitle.Text = utlMsg.GetString(750996709, "", "", "")

            Case Else
                lblGroupTitle.Text = utlMsg.GetString(1479914485, "", "", "")
        End Select
    End Sub


    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        Select Case mtxtAcctClassCode.AsString
            Case "H", "T", "D", "P"
                ' Classes H, T, D and P are indented by four spaces and all other classes by
                ' eight, so "Cash" on an S row prints as eight spaces followed by "Cash".
                lblDescription.Text = "    " & lblDescription.Text
            Case Else
                lblDescription.Text = "        " & lblDescription.Text
        End Select

        ' The line under Col1 appears only on T rows and is hidden again on every other row.
        lneCol1Total.Visible = mtxtAcctClassCode.AsString = "T"

        Select Case CType(mtxtAcctCategory.AsInteger(3), mgrGXStatic.genmAccountCategory)
            Case mgrGXStatic.genmAccountCategory.Liabilities
                ' Only Liabilities and Equity rows add to the totals, so Assets rows never reach
                ' the footer figure.
                mdecLiabilityTotal += txtCol2.AsDecimal(0D)

            Case mgrGXStatic.genmAccountCategory.Equity
                mdecEquityTotal += txtCol2.AsDecimal(0D)
        End Select

    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter.Format

        ' Both lines are hidden first, so they show only in the Assets footer and do not carry
        ' over from a previous group.
        lneAssetLine1.Visible = False
        lneAssetLine2.Visible = False

        Select Case CType(mtxtAcctCategory.AsInteger(3), mgrGXStatic.genmAccountCategory)
            Case mgrGXStatic.genmAccountCategory.Assets
                lblGroupFooter.Text = utlMsg.GetString(1379019922, "", "", "")
                lneAssetLine1.Visible = True
                lneAssetLine2.Visible = True

            Case mgrGXStatic.genmAccountCategory.Liabilities
                lblGroupFooter.Text = utlMsg.GetString(-1451426671, "", "", "")
            Case Else
                lblGroupFooter.Text = utlMsg.GetString(1145314998, "", "", "")
        End Select

    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format

        ' The sum is read here after the detail rows have added to the totals; for example,
        ' Liabilities rows of 100 and 50 with an Equity row of 25 print 175.
        txtTotalLiabilitiesAndEquity.Value = mdecLiabilityTotal + mdecEquityTotal
    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint

        Dim bHasDrilldown As Boolean = False

        ' Only D and S rows can get a link, even though D rows take the short indent and S rows
        ' take the long one.
        If mtxtAcctClassCode.AsString = "D" Or mtxtAcctClassCode.AsString = "S" Then
            bHasDrilldown = True
        End If

        If txtAcctNo.Text.Trim.Length > 0 And bHasDrilldown And utlReport.ShowDrillDowns Then

            ' The link text is "2;", then the account number, then ";" and the as-at date, for
            ' example "2;1000;" followed by the date as a string.
            Dim strURL As String = String.Format("{0};{1};{2}", 2, txtAcctNo.Value, mdteAsAtDate)
            lblDescription.HyperLink = strURL
            txtCol1.HyperLink = strURL
            txtCol2.HyperLink = strURL
        Else
            ' The links are cleared on every row that does not qualify, so a link from an earlier
            ' row is not left on these controls.
            lblDescription.HyperLink = String.Empty
            txtCol1.HyperLink = String.Empty
            txtCol2.HyperLink = String.Empty
        End If
    End Sub

    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone makes a shallow copy, so the clone refers to the same control objects
        ' and hidden fields as this report.
        Return DirectCast(MemberwiseClone(), rptBalance)
    End Function

    Public ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Document
        End Get
    End Property

    Public Sub agxRun() Implements IAEActiveReport.agxRun
        'we add this sub, ONLY so the private mtd here, 'run' is available, cannot happen natively
        'so we do not need to have a separate function "run" in the containing form having to alter
        'references to the rpt in the form, to call ' rpt.agxRun" instead of "rpt.Run", which we
        'would have to do when old reports are swapped out for new 'managed code' ones again.
        Me.Run()
    End Sub

    Public ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return State
        End Get
    End Property

    Public Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return DataSource
        End Get
        Set(value As Object)
            DataSource = value
        End Set
    End Property

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        ' A new header subreport is built on each format of the report header, with the as-at text
        ' and the subtitle as its two data rows.
        Dim newreport = New rptCommonHeaderSubReport()
        newreport.ReportName = mstrTitle
        newreport.PrintWidth = PrintWidth
        newreport.agxDataSource = {New clsLinqStringList(mstrTitleAsAt), New clsLinqStringList(mstrTitleDepreciation)}
        Me.subHeader.Report = newreport
    End Sub

    ''' <summary>
    ''' A second ReportStart handler sets up the footer separately from the label and field setup
    ''' done in BalanceReport_ReportStart.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, PrintWidth)
    End Sub
End Class
