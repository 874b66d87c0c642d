' Lays out an ActiveReports section report of account balances grouped by account type, then
' computes net income in the report footer. ReportStart binds the text boxes to data columns. Each
' detail line records its account type, shows zero amounts as blank and gets a drilldown
' hyperlink. Each group footer stores its section total as income (type "I") or expenses. The
' report footer then combines those totals with the fiscal year's inventory adjustments, so
' FiscalYear must be set before Run, and group footers must format before the report footer.
#Region "Imports List"
Imports System
Imports System.Collections.Generic
Imports System.Text
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports MELRAREN.Reports
#End Region

Partial Class rptT2042
    Implements IAEActiveReport

#Region "Member Variables"
    Private mstrReportTitle As String
    Private mblnIsCash As Boolean
    Private mstrRate As String
    ''' <summary>
    ''' The header date range, the detail hyperlinks and both adjustment lookups read this, so it
    ''' must be assigned before the report runs.
    ''' </summary>
    Private mobjFiscalYear As clsGXFiscalYears

    'Variables used in formatting
    Dim mstrLastAccountType As String
    ''' <summary>
    ''' Filled only by the footer of the "I" group and stays zero if that group never prints.
    ''' </summary>
    Dim mdecTotalIncome As decimal
#End Region

#Region "Public Properties"
    Public WriteOnly Property ReportTitle() As String
        Set(ByVal Value As String)
            mstrReportTitle = Value
        End Set
    End Property

    Public WriteOnly Property IsCash() As Boolean
        Set(ByVal value As Boolean)
            mblnIsCash = value
        End Set
    End Property

    Public WriteOnly Property Rate() As String
        Set(ByVal value As String)
            mstrRate = value
        End Set
    End Property

    Public WriteOnly Property FiscalYear() As clsGXFiscalYears
        Set(ByVal value As clsGXFiscalYears)
            mobjFiscalYear = value
        End Set
    End Property

#End Region

#Region "Constructor"
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "Base Events"
    ''' <summary>
    ''' Blanks zero balances and remembers the current line's account type for the group footer that
    ''' follows.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        'streamline number formatting
        Dim decAmount As Decimal = txtAmount.AsDecimal(Decimal.Zero)
        If decAmount = 0 Then
            txtAmount.Text = String.Empty
        End If

        'no special cases for detail lines; use only to keep track of last account
        mstrLastAccountType = txtTypeCode.Text
    End Sub

#Region "Footer Adjustments"
    ''' <summary>
    ''' Each footer of a non-"I" group overwrites this, so it holds the total of the last such group
    ''' formatted.
    ''' </summary>
    Private mdecTotalExpenses As Decimal

    ''' <summary>
    ''' Builds the totals from group totals captured earlier. For example, income 1000 and expenses
    ''' 400 give 9899 = 600; with adjustments 50 and -20, 9946 = 630.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        txtSummaryIncomeAndExpense.Text = utlMsg.GetString(390976460, "", "", "")

        lblNetIncomeBeforeAdj.Text = utlMsg.GetString(312035873, "", "", "")             ' "Net income or (loss) before adjustments"
        lblOptInvAdj.Text = utlMsg.GetString(341221944, "", "", "")                      ' "Optional inventory adjustment - current year (if applicable)"
        lblMandInvAdj.Text = utlMsg.GetString(271635261, "", "", "")                     ' "Mandatory inventory adjustment - current year (if applicable)"
        lblNetFarmingIncomeOrLoss.Text = utlMsg.GetString(-1204026608, "", "", "")        ' "Your net income (loss)"

        'Calculations
        txtAmount9899.Value = mdecTotalIncome - mdecTotalExpenses
        ' Each of these helpers runs its own lookup of the fiscal year's adjustment record.
        txtAmount9941.Value = Calc9941()
        txtAmount9942.Value = Calc9942()

        ' Reads the adjustments back from the text boxes, with zero as the fallback, rather than
        ' calling the helpers again.
        txtAmount9946.Value = (mdecTotalIncome - mdecTotalExpenses) + txtAmount9941.AsDecimal(Decimal.Zero) + txtAmount9942.AsDecimal(Decimal.Zero)

    End Sub

    ''' <summary>
    ''' Returns the optional adjustment for the report's fiscal year, or zero when that year has no
    ''' adjustment record.
    ''' </summary>
    Private Function Calc9941() As Decimal
        Dim objOptMandAdj As clsGXOptionalMandatoryInventoryAdjustments = _
            mgrGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(mobjFiscalYear.FiscalYearID)

        If Not objOptMandAdj Is Nothing Then
            Return objOptMandAdj.OptionalInventoryAdjustmentAmount
        End If

        Return decimal.Zero
    End Function

    ''' <summary>
    ''' Same lookup as Calc9941, but returns the mandatory adjustment, or zero when there is no
    ''' record.
    ''' </summary>
    Private Function Calc9942() As Decimal
        Dim objOptMandAdj As clsGXOptionalMandatoryInventoryAdjustments = _
            mgrGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(mobjFiscalYear.FiscalYearID)

        If Not objOptMandAdj Is Nothing Then
            Return objOptMandAdj.MandatoryInventoryAdjustmentAmount
        End If

        Return decimal.Zero
    End Function

#End Region

    ''' <summary>
    ''' Sets the same drilldown link on the description, code and amount of each line, in the form
    ''' "workpaper;accounts;fiscal year ID".
    ''' </summary>
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        'calculate workpaper code
        Dim intWorkpaper As Integer

        ' The cash flag chooses between the cash and the regular general-ledger drilldown type.
        If mblnIsCash Then
            intWorkpaper = glbConstants.genmDrilldownReportType.GlByListCash
        Else
            intWorkpaper = glbConstants.genmDrilldownReportType.GLByList
        End If

        Dim strLineCode As String = txtLineCode.Value.ToString()

        If strLineCode = "9936" Or _
           strLineCode = "9937" Or _
           strLineCode = "9938" Then

            txtDescription.HyperLink = ""
            txtLineCode.HyperLink = ""
            txtAmount.HyperLink = ""

        Else

            ' The line code is turned into its list of accounts, which becomes the middle part of
            ' the link.
            Dim strAccount As String = utlRptLinq.GetAccountsStringByID(strLineCode)

            Dim strHyperLink As String = intWorkpaper & ";" & strAccount & ";" & mobjFiscalYear.FiscalYearID

            txtDescription.HyperLink = strHyperLink
            txtLineCode.HyperLink = strHyperLink
            txtAmount.HyperLink = strHyperLink

        End If

    End Sub

    ''' <summary>
    ''' Binds the fields before any section formats, so every format handler reads bound values.
    ''' </summary>
    Private Sub NetWorthReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        SetDataFields()
        SetGuiStrings()
    End Sub
#End Region

#Region "Group Events"
    ''' <summary>
    ''' Titles the group as income when its type code is "I" and with the other title for any other
    ''' code.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        If txtTypeCode.Text = "I" Then
            txtAccountTypeTitle.Text = utlMsg.GetString(-1339069166, "", "", "")
        Else
            txtAccountTypeTitle.Text = utlMsg.GetString(91537992, "", "", "")
        End If

        ' These column titles are set on every group header, whatever the type.
        txtLineCodeTitle.Text = utlMsg.GetString(1444512886, "", "", "")
        txtAmountTitle.Text = utlMsg.GetString(11695477, "", "", "")
    End Sub

    ''' <summary>
    ''' Runs after the group's detail lines, so the account type kept from the last detail line
    ''' identifies the group. It labels the subtotal 9659 for income or 9898 otherwise, and stores
    ''' the section total for the report footer.
    ''' </summary>
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        If mstrLastAccountType = "I" Then
            txtSubTotalTitle.Text = utlMsg.GetString(552919033, "", "", "")
            txtSubTotalCode.Text = "9659"
            mdecTotalIncome = txtSectionTotal.AsDecimal(Decimal.Zero)

        Else
            txtSubTotalTitle.Text = utlMsg.GetString(-569844923, "", "", "")
            txtSubTotalCode.Text = "9898"
            mdecTotalExpenses = txtSectionTotal.AsDecimal(Decimal.Zero)
        End If
    End Sub
#End Region

#Region "Methods"
    Private Sub SetGuiStrings()

    End Sub

    ''' <summary>
    ''' The group header breaks on AccountType. The section total and the line amount are both bound
    ''' to Balance.
    ''' </summary>
    Private Sub SetDataFields()
        utlReport.SetGroupHeader(GroupHeader1, clsLinqT2042.menmCols.AccountType)

        utlReport.SetField(txtSectionTotal, clsLinqT2042.menmCols.Balance, "")

        utlReport.SetField(txtTypeCode, clsLinqT2042.menmCols.AccountType, "")
        utlReport.SetField(txtAmount, clsLinqT2042.menmCols.Balance, "")
        utlReport.SetField(txtDescription, clsLinqT2042.menmCols.Description, "")
        utlReport.SetField(txtLineCode, clsLinqT2042.menmCols.T2042Code, "")

    End Sub
#End Region

#Region "IAEActiveReport Implementation"
    ''' <summary>
    ''' MemberwiseClone makes a shallow copy, so the clone shares reference-type fields such as the
    ''' fiscal year object.
    ''' </summary>
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        Return CType(Me.MemberwiseClone, rptT2042)
    End Function

    Public ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Document
        End Get
    End Property

    Public Sub agxRun() Implements IAEActiveReport.agxRun
        Run()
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
        Set(ByVal value As Object)
            DataSource = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new header subreport each time this section formats. The subreport gets the title,
    ''' the print width and one string row for the fiscal year's date range.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        Dim srptHeader As rptCommonHeaderSubReport = New rptCommonHeaderSubReport

        'datasource
        srptHeader.ReportName = mstrReportTitle

        srptHeader.PrintWidth = PrintWidth

        srptHeader.agxDataSource = New clsLinqStringList() {New clsLinqStringList(utlReport.DateRange(mobjFiscalYear.FiscalYearBegin, mobjFiscalYear.FiscalYearEnd))}

        'link subreport
        subHeader.Report = srptHeader
    End Sub

#End Region

#Region "REPORT FOOTER SETUP"
    ''' <summary>
    ''' A second ReportStart handler that fills the standard footer controls.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        'report info
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, PrintWidth)
    End Sub
#End Region
End Class
