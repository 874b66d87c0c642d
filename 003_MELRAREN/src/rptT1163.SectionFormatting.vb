' Builds a section report that lists account balances grouped by account type and report section,
' then works out a farming income summary in the report footer. Data fields and group keys are
' bound at report start. As detail rows format, the last section and account type are remembered,
' so each group footer can choose its title and store its section total in one of five running
' totals. The type-group footer shows those totals, and the report footer combines them with the
' fiscal year's optional and mandatory inventory adjustments. Callers must set the fiscal year
' before running, because the header, hyperlinks and adjustment lookups all read it.
Imports System.ComponentModel
Imports MELRAREN.Reports
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Partial Friend Class rptT1163
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport


    Public WriteOnly Property ReportTitle() As String
        Set(AValue As String)
            mstrReportTitle = AValue
        End Set
    End Property

    ''' <summary>
    ''' Read only in Detail_BeforePrint, where it chooses between the cash and non-cash drilldown
    ''' type written into each hyperlink.
    ''' </summary>
    Public WriteOnly Property IsCash() As Boolean
        Set(AValue As Boolean)
            mblnIsCash = AValue
        End Set
    End Property

    Public WriteOnly Property Rate() As String
        Set(AValue As String)
            mstrRate = AValue
        End Set
    End Property
    ''' <summary>
    ''' Must be set before the report runs: ReportHeader_Format, Detail_BeforePrint and both
    ''' adjustment lookups read its members with no Nothing check.
    ''' </summary>
    Public WriteOnly Property FiscalYear() As clsGXFiscalYears
        Set(AValue As clsGXFiscalYears)
            mobjFiscalYear = AValue
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' A zero balance prints as a blank cell instead of 0.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        If txtAmount.AsDecimal = 0 Then txtAmount.Text = String.Empty
        ' GroupFooter1 and GroupFooter4 read these remembered values rather than the bound text
        ' boxes, so each footer sees the section and type of the last row in its group.
        mstrLastSection = txtSection.Text
        mstrLastAccountType = txtTypeCode.Text
    End Sub
    ''' <summary>
    ''' Sets every footer label, then derives the summary lines from the totals captured by
    ''' GroupFooter1.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        txtSummaryIncomeAndExpense.Text = utlMsg.GetString(390976460)
        lblGrossFarmingIncome.Text = utlMsg.GetString(708802207)
        lblMinus1.Text = utlMsg.GetString(-2043884991)
        lblMinusExpenses.Text = utlMsg.GetString(-1239685263)
        lblNetIncomeBeforeAdj.Text = utlMsg.GetString(-368389510)
        lblLine9959.Text = utlMsg.GetString(-290224752)
        lblMinus2.Text = utlMsg.GetString(-401245130)
        lblLine9968.Text = utlMsg.GetString(1275859192)
        lblSubTotal1.Text = utlMsg.GetString(-664359853)
        lblSubTotal2.Text = utlMsg.GetString(-664359853)
        lblMinus3.Text = utlMsg.GetString(-2043884991) + ":"
        lblOtherDeductions.Text = utlMsg.GetString(2127249424)
        lblAdd1.Text = utlMsg.GetString(890311832) + ":"
        lblOptInvAdj.Text = utlMsg.GetString(-1380120691)
        lblMandInvAdj.Text = utlMsg.GetString(401089128)
        lblTotal1.Text = utlMsg.GetString(452827451)
        lblPartnershipInfo.Text = utlMsg.GetString(-783414154)
        lblYourShare.Text = utlMsg.GetString(82848628)
        lblNetIncomeOrLoss.Text = utlMsg.GetString(-1321343036)
        lblAfterAdjA.Text = utlMsg.GetString(-869625904)
        lblOr1.Text = utlMsg.GetString(-1754416641)
        lblAfterAdjB.Text = utlMsg.GetString(-869625901)
        lblAdd2.Text = utlMsg.GetString(890311832) + ":"
        lblAdjustmentT1175.Text = utlMsg.GetString(-1262066201)
        lblNetFarmingIncomeOrLoss.Text = utlMsg.GetString(-671201106)
        lblSeeNote.Text = utlMsg.GetString(299714922)
        lblEnterAmount141.Text = utlMsg.GetString(-516144648)

        ' Income (A+B) less expenses (C+D+E). For example, A=50000 and B=2000 give 52000; C=30000,
        ' D=1000 and E=500 give 31500; so 9969 is 20500.
        txtAmount9959.Value = mdecTotalA + mdecTotalB
        txtAmount9968.Value = mdecTotalC + mdecTotalD + mdecTotalE
        txtAmount9969.Value = txtAmount9959.AsDecimal - txtAmount9968.AsDecimal
        txtSubTotal1.Value = txtAmount9969.Value

        'ADD LINE 9940
        txtAmount9940.Value = 0D
        txtSubtotal2.Value = txtSubTotal1.AsDecimal - txtAmount9940.AsDecimal

        ' Each call runs its own lookup of the same adjustment record.
        txtAmount9941.Value = Calc9941()
        txtAmount9942.Value = Calc9942()
        txtSubtotal3.Value = txtAmount9941.AsDecimal + txtAmount9942.AsDecimal
        txtSubtotal4.Value = txtSubtotal3.Value
        ' Continuing the example, optional 1000 plus mandatory 500 gives 1500, so subtotal A is
        ' 20500 + 1500 = 22000.
        txtSubtotalA.Value = txtSubtotal2.AsDecimal + txtSubtotal4.AsDecimal

        txtAmount9934.Value = 0D

        txtAmount9944.Value = txtSubtotalA.Value
        txtAmount9946.Value = txtAmount9944.AsDecimal + txtAmount9934.AsDecimal
    End Sub
    ''' <summary>
    ''' Returns the optional inventory adjustment for the set fiscal year, or 0 when no record
    ''' exists.
    ''' </summary>
    Private Function Calc9941() As Decimal
        Dim obj = mgrGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(mobjFiscalYear.FiscalYearID)

        If obj IsNot Nothing Then
            Return obj.OptionalInventoryAdjustmentAmount
        End If

        Return 0
    End Function

    ''' <summary>
    ''' Same lookup as Calc9941, but returns the mandatory adjustment, or 0 when no record exists.
    ''' </summary>
    Private Function Calc9942() As Decimal
        Dim obj = mgrGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(mobjFiscalYear.FiscalYearID)

        If obj IsNot Nothing Then
            Return obj.MandatoryInventoryAdjustmentAmount
        End If

        Return 0
    End Function

    ''' <summary>
    ''' Type code "I" gets one title; every other type code gets the other.
    ''' </summary>
    Private Sub GroupHeader2_Format(sender As Object, e As EventArgs) Handles GroupHeader2.Format
        If txtTypeCode.Text = "I" Then
            txtGroupTitle.Text = utlMsg.GetString(-1339069166)
        Else
            txtGroupTitle.Text = utlMsg.GetString(91537992)
        End If
    End Sub

    ''' <summary>
    ''' Income type shows two amounts (A, B) and their sum in the third box, and hides the fourth.
    ''' Any other type shows C, D and E in three boxes and their sum in the fourth, with the
    ''' matching title and text boxes swapped in visibility.
    ''' </summary>
    Private Sub GroupFooter4_Format(sender As Object, e As EventArgs) Handles GroupFooter4.Format
        If mstrLastAccountType = "I" Then
            txtSummaryOfFooter.Text = " " & utlMsg.GetString(283955971)
            txtSummaryAmount4.Visible = False
            txtSummaryTotalTitle3.Visible = False
            txtSummaryTotalText1.Visible = True
            txtSummaryTotalText2.Visible = False
            txtSummaryTotalTitle1.Text = utlMsg.GetString(158328572)
            txtSummaryTotalTitle2.Text = utlMsg.GetString(158328573)
            txtSummaryTotalText1.Text = utlMsg.GetString(-249539819)
            txtSummaryAmount1.Value = mdecTotalA
            txtSummaryAmount2.Value = mdecTotalB
            txtSummaryAmount3.Value = mdecTotalA + mdecTotalB
        Else
            txtSummaryOfFooter.Text = " " & utlMsg.GetString(2098591016)
            txtSummaryAmount4.Visible = True
            txtSummaryTotalText1.Visible = False
            txtSummaryTotalText2.Visible = True
            txtSummaryTotalTitle3.Visible = True
            txtSummaryTotalTitle1.Text = utlMsg.GetString(158328574)
            txtSummaryTotalTitle2.Text = utlMsg.GetString(158328575)
            txtSummaryTotalTitle3.Text = utlMsg.GetString(158328576)
            txtSummaryTotalText2.Text = utlMsg.GetString(1431862952)
            txtSummaryAmount1.Value = mdecTotalC
            txtSummaryAmount2.Value = mdecTotalD
            txtSummaryAmount3.Value = mdecTotalE
            txtSummaryAmount4.Value = mdecTotalC + mdecTotalD + mdecTotalE
        End If

    End Sub
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        Dim intSection As Integer
        If mblnIsCash Then
            intSection = glbConstants.genmDrilldownReportType.AccountReferenceCash
        Else
            intSection = glbConstants.genmDrilldownReportType.AccountReference
        End If
        Dim strLineCode As String = txtLineCode.Value.ToString()
        Select Case strLineCode
            Case "9937", "9938"
                txtDescription.HyperLink = String.Empty
                txtLineCode.HyperLink = String.Empty
                txtAmount.HyperLink = String.Empty
            Case Else
                If utlReport.ShowDrillDowns Then
                    txtDescription.HyperLink = intSection & ";" & strLineCode & ";" & mobjFiscalYear.FiscalYearID
                    txtLineCode.HyperLink = intSection & ";" & strLineCode & ";" & mobjFiscalYear.FiscalYearID
                    txtAmount.HyperLink = intSection & ";" & strLineCode & ";" & mobjFiscalYear.FiscalYearID
                Else
                    txtDescription.HyperLink = String.Empty
                    txtLineCode.HyperLink = String.Empty
                    txtAmount.HyperLink = String.Empty
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Fields and group keys must be bound here, before any data is read. FooterSetup_ReportStart
    ''' handles the same event separately.
    ''' </summary>
    Private Sub NetWorthReport_ReportStart(sender As Object, ReportStartEventArgs As EventArgs) Handles MyBase.ReportStart
        SetDataFields()
        SetGuiStrings()
    End Sub

    ''' <summary>
    ''' Sections CM, OI, EL and NL each get a title, and CM also splits on income type. An unknown
    ''' code leaves the title blank. The line-code column heading differs only for CM.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        If txtSection.Text = "CM" Then
            If txtTypeCode.Text = "I" Then
                txtSectionTitle.Text = utlMsg.GetString(1673648357)
            Else
                txtSectionTitle.Text = utlMsg.GetString(121334508)
            End If
        ElseIf txtSection.Text = "OI" Then
            txtSectionTitle.Text = utlMsg.GetString(-111493086)
        ElseIf txtSection.Text = "EL" Then
            txtSectionTitle.Text = utlMsg.GetString(-5238295)
        ElseIf txtSection.Text = "NL" Then
            txtSectionTitle.Text = utlMsg.GetString(-58096670)
        Else
            txtSectionTitle.Text = String.Empty
        End If
        If txtSection.Text = "CM" Then
            txtLineCodeTitle.Text = utlMsg.GetString(1444512886)
        Else
            txtLineCodeTitle.Text = utlMsg.GetString(312859691)
        End If
        txtAmountTitle.Text = utlMsg.GetString(11695477)
    End Sub

    ''' <summary>
    ''' Maps each finished section to a running total: CM income goes to A (code 9950), CM other
    ''' goes to C (code 9960), and OI, EL and NL go to B, D and E. The totals are assigned, not
    ''' added, so if a section appears in more than one group, the later group's total replaces the
    ''' earlier one. GroupFooter4 and ReportFooter_Format read these totals afterwards.
    ''' </summary>
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        If mstrLastSection = "CM" Then
            If mstrLastAccountType = "I" Then
                txtSubTotalTitle.Text = utlMsg.GetString(1159341400)
                txtSubTotalCode.Text = "9950"
                mdecTotalA = txtSectionTotal.AsDecimal
            Else
                txtSubTotalTitle.Text = utlMsg.GetString(-3458014)
                txtSubTotalCode.Text = "9960"
                mdecTotalC = txtSectionTotal.AsDecimal
            End If
        ElseIf mstrLastSection = "OI" Then
            txtSubTotalTitle.Text = utlMsg.GetString(-1569541955)
            txtSubTotalCode.Text = ""
            mdecTotalB = txtSectionTotal.AsDecimal
        ElseIf mstrLastSection = "EL" Then
            txtSubTotalTitle.Text = utlMsg.GetString(1918856287)
            txtSubTotalCode.Text = ""
            mdecTotalD = txtSectionTotal.AsDecimal
        ElseIf mstrLastSection = "NL" Then
            txtSubTotalTitle.Text = utlMsg.GetString(-810027068)
            txtSubTotalCode.Text = ""
            mdecTotalE = txtSectionTotal.AsDecimal
        Else
            txtSubTotalTitle.Text = String.Empty
            ' An unrecognised section stores no total and shows the code as the text of decimal
            ' zero.
            txtSubTotalCode.Text = 0D.ToString
        End If


    End Sub

    ''' <summary>
    ''' Intentionally empty; called from ReportStart alongside SetDataFields.
    ''' </summary>
    Private Sub SetGuiStrings()
        'NO STRINGS TO SET FOR NOW 
        Return

    End Sub
    ''' <summary>
    ''' Account type and report section are the two group keys. ActiveReports starts a new group
    ''' whenever the key value changes, so the data source must be ordered by type, then by section,
    ''' for each group to appear once.
    ''' </summary>
    Private Sub SetDataFields()
        utlReport.SetGroupHeader(GroupHeader2, clsLinqT1163.menmCols.AccountType)
        utlReport.SetGroupHeader(GroupHeader1, clsLinqT1163.menmCols.ReportSection)

        utlReport.SetField(txtSectionTotal, clsLinqT1163.menmCols.Balance)
        utlReport.SetField(txtTypeCode, clsLinqT1163.menmCols.AccountType)
        utlReport.SetField(txtSection, clsLinqT1163.menmCols.ReportSection)
        utlReport.SetField(txtAmount, clsLinqT1163.menmCols.Balance)
        utlReport.SetField(txtDescription, clsLinqT1163.menmCols.Description)
        utlReport.SetField(txtLineCode, clsLinqT1163.menmCols.LineCode)
    End Sub

    ''' <summary>
    ''' MemberwiseClone makes a shallow copy, so the clone shares its controls and reference fields
    ''' with this report.
    ''' </summary>
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        Return CType(Me.MemberwiseClone(), rptT1163)
    End Function

    Public ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return MyBase.Document
        End Get
    End Property
    Public Sub agxRun() Implements IAEActiveReport.agxRun
        MyBase.Run()
    End Sub

    Public ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return MyBase.State
        End Get
    End Property

    Public Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return MyBase.DataSource
        End Get
        Set(value As Object)
            MyBase.DataSource = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a new header subreport on each format of the report header, passing the title, the
    ''' page width and the fiscal-year date range. The subreport's data source is a one-element
    ''' array that holds that range.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        Dim rptHead As New MELRAREN.rptCommonHeaderSubReport
        rptHead.ReportName = mstrReportTitle
        rptHead.PrintWidth = Me.PrintWidth
        Dim lst1 As New clsLinqStringList(utlReport.DateRange(mobjFiscalYear.FiscalYearBegin, mobjFiscalYear.FiscalYearEnd))

        rptHead.agxDataSource = {lst1}
        subHeader.Report = rptHead
    End Sub

    ''' <summary>
    ''' Configures the footer controls to match the report's print width at start.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, MyBase.PrintWidth)
    End Sub
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox

End Class
