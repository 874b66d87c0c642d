Imports MELRAREN.Reports.modActiveReportsExtensions

''' <summary>
''' Builds an inventory summary report. Each detail row shows one account's number, description,
''' ending quantity, quantity label, average unit value and ending balance, and the report footer
''' shows a grand total of the balances. At ReportStart the column labels are localized, the text
''' boxes are bound to inventory columns, a hidden account id box is created, and the page footer is
''' set up. During rendering, ReportHeader_Format fills the header subreport with the as-at date,
''' Detail_Format reformats the account number, and Detail_BeforePrint links each row to a
''' drill-down built from the hidden id and AsAtDate. AsAtDate and the data source must be set
''' before agxRun, since the header and the links read them while the report runs.
''' </summary>
Class rptInventorySummaryReport
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblAcctNoLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQuantity As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAveValue As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalValue As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtEndQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtQuantityLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAvgUnitValue As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtEndBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblReportTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtAccountNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private txtAmountChangeSum As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' If AsAtDate is never set, this stays Date.MinValue, and that value reaches both the
    ''' drill-down link and the header date.
    ''' </summary>
    Private mdteAsAtDate As Date
    ''' <summary>
    ''' Hidden detail box created by SetDataFields. It stays Nothing until ReportStart, and
    ''' Detail_BeforePrint reads its text as the account id in each row's link.
    ''' </summary>
    Private mtxtAccountId As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Only builds the designer layout. Labels and field bindings are applied later, at
    ''' ReportStart.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptInventorySummaryReport))
    Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
    Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtEndQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtQuantityLabel = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtAvgUnitValue = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtEndBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtAccountNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
    Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
    Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.lblReportTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtAmountChangeSum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
    Me.lblAcctNoLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblQuantity = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblAveValue = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTotalValue = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
    Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
    Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
    Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
    CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtEndQty, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtQuantityLabel, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAvgUnitValue, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtEndBal, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblReportTotal, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAmountChangeSum, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblAcctNoLabel, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblAveValue, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTotalValue, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Detail
    '
    Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDescription, Me.txtEndQty, Me.txtQuantityLabel, Me.txtAvgUnitValue, Me.txtEndBal, Me.txtAccountNumber})
    Me.Detail.Height = 0.2291667!
    Me.Detail.Name = "Detail"
    '
    'txtDescription
    '
    Me.txtDescription.Height = 0.2!
    Me.txtDescription.Left = 0.78!
    Me.txtDescription.Name = "txtDescription"
    Me.txtDescription.Text = "Description"
    Me.txtDescription.Top = 0.0!
    Me.txtDescription.Width = 2.417!
    '
    'txtEndQty
    '
    Me.txtEndQty.Height = 0.2!
    Me.txtEndQty.Left = 3.23!
    Me.txtEndQty.Name = "txtEndQty"
    Me.txtEndQty.OutputFormat = resources.GetString("txtEndQty.OutputFormat")
    Me.txtEndQty.Style = "text-align: right"
    Me.txtEndQty.Text = "Quantity"
    Me.txtEndQty.Top = 0.0!
    Me.txtEndQty.Width = 1.071!
    '
    'txtQuantityLabel
    '
    Me.txtQuantityLabel.Height = 0.2!
    Me.txtQuantityLabel.Left = 4.33!
    Me.txtQuantityLabel.Name = "txtQuantityLabel"
    Me.txtQuantityLabel.Text = "QuantityLabel"
    Me.txtQuantityLabel.Top = 0.0!
    Me.txtQuantityLabel.Width = 0.6739998!
    '
    'txtAvgUnitValue
    '
    Me.txtAvgUnitValue.Height = 0.2!
    Me.txtAvgUnitValue.Left = 5.0625!
    Me.txtAvgUnitValue.Name = "txtAvgUnitValue"
    Me.txtAvgUnitValue.OutputFormat = resources.GetString("txtAvgUnitValue.OutputFormat")
    Me.txtAvgUnitValue.Style = "text-align: right"
    Me.txtAvgUnitValue.Text = "AvgUnitValue"
    Me.txtAvgUnitValue.Top = 0.0!
    Me.txtAvgUnitValue.Width = 1.25!
    '
    'txtEndBal
    '
    Me.txtEndBal.Height = 0.2!
    Me.txtEndBal.Left = 6.4!
    Me.txtEndBal.Name = "txtEndBal"
    Me.txtEndBal.OutputFormat = resources.GetString("txtEndBal.OutputFormat")
    Me.txtEndBal.Style = "text-align: right"
    Me.txtEndBal.Text = "Balance"
    Me.txtEndBal.Top = 0.0!
    Me.txtEndBal.Width = 1.02!
    '
    'txtAccountNumber
    '
    Me.txtAccountNumber.Height = 0.2!
    Me.txtAccountNumber.Left = 0.01099992!
    Me.txtAccountNumber.Name = "txtAccountNumber"
    Me.txtAccountNumber.Text = "Account"
    Me.txtAccountNumber.Top = 0.0!
    Me.txtAccountNumber.Width = 0.7390001!
    '
    'ReportHeader
    '
    Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
    Me.ReportHeader.Height = 1.042!
    Me.ReportHeader.Name = "ReportHeader"
    '
    'ReportFooter
    '
    Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line2, Me.Line3, Me.lblReportTotal, Me.txtAmountChangeSum})
    Me.ReportFooter.Height = 0.5!
    Me.ReportFooter.Name = "ReportFooter"
    '
    'Line2
    '
    Me.Line2.Height = 0.0!
    Me.Line2.Left = 0.0!
    Me.Line2.LineWeight = 1.0!
    Me.Line2.Name = "Line2"
    Me.Line2.Top = 0.04545454!
    Me.Line2.Width = 7.4375!
    Me.Line2.X1 = 0.0!
    Me.Line2.X2 = 7.4375!
    Me.Line2.Y1 = 0.04545454!
    Me.Line2.Y2 = 0.04545454!
    '
    'Line3
    '
    Me.Line3.Height = 0.0!
    Me.Line3.Left = 0.0!
    Me.Line3.LineWeight = 1.0!
    Me.Line3.Name = "Line3"
    Me.Line3.Top = 0.3636364!
    Me.Line3.Width = 7.4375!
    Me.Line3.X1 = 0.0!
    Me.Line3.X2 = 7.4375!
    Me.Line3.Y1 = 0.3636364!
    Me.Line3.Y2 = 0.3636364!
    '
    'lblReportTotal
    '
    Me.lblReportTotal.Height = 0.2!
    Me.lblReportTotal.HyperLink = Nothing
    Me.lblReportTotal.Left = 0.0!
    Me.lblReportTotal.Name = "lblReportTotal"
    Me.lblReportTotal.Style = "font-weight: bold"
    Me.lblReportTotal.Text = "Report Total"
    Me.lblReportTotal.Top = 0.0909091!
    Me.lblReportTotal.Width = 1.625!
    '
    'txtAmountChangeSum
    '
    Me.txtAmountChangeSum.Height = 0.2!
    Me.txtAmountChangeSum.Left = 6.4!
    Me.txtAmountChangeSum.Name = "txtAmountChangeSum"
    Me.txtAmountChangeSum.OutputFormat = resources.GetString("txtAmountChangeSum.OutputFormat")
    Me.txtAmountChangeSum.Style = "font-weight: bold; text-align: right"
    Me.txtAmountChangeSum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
    Me.txtAmountChangeSum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
    Me.txtAmountChangeSum.Text = "txtAmountChangeSum"
    Me.txtAmountChangeSum.Top = 0.09842521!
    Me.txtAmountChangeSum.Width = 1.02!
    '
    'PageHeader
    '
    Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAcctNoLabel, Me.lblDescription, Me.lblQuantity, Me.lblAveValue, Me.lblTotalValue, Me.Line1})
    Me.PageHeader.Height = 0.4472222!
    Me.PageHeader.Name = "PageHeader"
    '
    'lblAcctNoLabel
    '
    Me.lblAcctNoLabel.Height = 0.2!
    Me.lblAcctNoLabel.HyperLink = Nothing
    Me.lblAcctNoLabel.Left = 0.01123689!
    Me.lblAcctNoLabel.Name = "lblAcctNoLabel"
    Me.lblAcctNoLabel.Style = "font-weight: bold"
    Me.lblAcctNoLabel.Text = "Account"
    Me.lblAcctNoLabel.Top = 0.18!
    Me.lblAcctNoLabel.Width = 0.7387632!
    '
    'lblDescription
    '
    Me.lblDescription.Height = 0.2!
    Me.lblDescription.HyperLink = Nothing
    Me.lblDescription.Left = 0.78!
    Me.lblDescription.Name = "lblDescription"
    Me.lblDescription.Style = "font-weight: bold"
    Me.lblDescription.Text = "Description"
    Me.lblDescription.Top = 0.18!
    Me.lblDescription.Width = 0.9375!
    '
    'lblQuantity
    '
    Me.lblQuantity.Height = 0.38!
    Me.lblQuantity.HyperLink = Nothing
    Me.lblQuantity.Left = 3.69!
    Me.lblQuantity.Name = "lblQuantity"
    Me.lblQuantity.Style = "font-weight: bold; text-align: right"
    Me.lblQuantity.Text = "Quantity"
    Me.lblQuantity.Top = 0.0!
    Me.lblQuantity.Width = 0.8849998!
    '
    'lblAveValue
    '
    Me.lblAveValue.Height = 0.2!
    Me.lblAveValue.HyperLink = Nothing
    Me.lblAveValue.Left = 5.0625!
    Me.lblAveValue.Name = "lblAveValue"
    Me.lblAveValue.Style = "font-weight: bold; text-align: right"
    Me.lblAveValue.Text = "Average Value"
    Me.lblAveValue.Top = 0.18!
    Me.lblAveValue.Width = 1.25!
    '
    'lblTotalValue
    '
    Me.lblTotalValue.Height = 0.38!
    Me.lblTotalValue.HyperLink = Nothing
    Me.lblTotalValue.Left = 6.375!
    Me.lblTotalValue.Name = "lblTotalValue"
    Me.lblTotalValue.Style = "font-weight: bold; text-align: right"
    Me.lblTotalValue.Text = "Total Value"
    Me.lblTotalValue.Top = 0.0!
    Me.lblTotalValue.Width = 1.017!
    '
    'Line1
    '
    Me.Line1.Height = 0.0!
    Me.Line1.Left = 4.346745E-12!
    Me.Line1.LineWeight = 1.0!
    Me.Line1.Name = "Line1"
    Me.Line1.Top = 0.3768503!
    Me.Line1.Width = 7.414701!
    Me.Line1.X1 = 4.346745E-12!
    Me.Line1.X2 = 7.414701!
    Me.Line1.Y1 = 0.3768503!
    Me.Line1.Y2 = 0.3768503!
    '
    'PageFooter
    '
    Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
    Me.PageFooter.Height = 0.378!
    Me.PageFooter.Name = "PageFooter"
    '
    'subHeader
    '
    Me.subHeader.CloseBorder = False
    Me.subHeader.Height = 1.042!
    Me.subHeader.Left = 0.0!
    Me.subHeader.Name = "subHeader"
    Me.subHeader.Report = Nothing
    Me.subHeader.ReportName = "SubReport1"
    Me.subHeader.Top = 0.0!
    Me.subHeader.Width = 7.45!
    '
    'ReportInfo1
    '
    Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
    Me.ReportInfo1.Height = 0.188!
    Me.ReportInfo1.Left = 1.224!
    Me.ReportInfo1.Name = "ReportInfo1"
    Me.ReportInfo1.Style = "font-size: 9pt"
    Me.ReportInfo1.Top = 0.19!
    Me.ReportInfo1.Width = 1.0!
    '
    'txtReportDate
    '
    Me.txtReportDate.Height = 0.1875!
    Me.txtReportDate.Left = 0.0!
    Me.txtReportDate.Name = "txtReportDate"
    Me.txtReportDate.Style = "font-size: 9pt; text-align: right"
    Me.txtReportDate.Text = "Date"
    Me.txtReportDate.Top = 0.19!
    Me.txtReportDate.Width = 1.0!
    '
    'rtfFooter
    '
    Me.rtfFooter.AutoReplaceFields = True
    Me.rtfFooter.Font = New System.Drawing.Font("Arial", 10.0!)
    Me.rtfFooter.Height = 0.1800001!
    Me.rtfFooter.Left = 0.0!
    Me.rtfFooter.Name = "rtfFooter"
    Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
    Me.rtfFooter.Top = -1.97906E-09!
    Me.rtfFooter.Width = 2.224!
    '
    'rptInventorySummaryReport
    '
    Me.MasterReport = False
    Me.PageSettings.Margins.Bottom = 0.4881944!
    Me.PageSettings.Margins.Left = 0.4881944!
    Me.PageSettings.Margins.Right = 0.4881944!
    Me.PageSettings.Margins.Top = 0.4881944!
    Me.PageSettings.PaperHeight = 11.0!
    Me.PageSettings.PaperWidth = 8.5!
    Me.PrintWidth = 7.458333!
    Me.Sections.Add(Me.ReportHeader)
    Me.Sections.Add(Me.PageHeader)
    Me.Sections.Add(Me.Detail)
    Me.Sections.Add(Me.PageFooter)
    Me.Sections.Add(Me.ReportFooter)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" & _
                "size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size:" & _
                " 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" & _
                "size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
    CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtEndQty, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtQuantityLabel, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAvgUnitValue, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtEndBal, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblReportTotal, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAmountChangeSum, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblAcctNoLabel, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblQuantity, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblAveValue, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTotalValue, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#Region "Accessibility Properties"

    ''' <summary>
    ''' The header subreport and every row link read this value during the run, so set it before
    ''' agxRun to keep them consistent.
    ''' </summary>
    Public Property AsAtDate() As Date
        Get
            Return mdteAsAtDate
        End Get
        Set(ByVal value As Date)
            mdteAsAtDate = value
        End Set
    End Property

#End Region

#Region "Setup Code"
    ''' <summary>
    ''' Runs once per detail row, after Detail_Format has replaced the account number text.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        ' Section controls are reused for every record, so the Else branch must clear the links or
        ' a row would keep the previous row's link. Rows with a blank account number get no link.
        If txtAccountNumber.Text.Trim() <> "" And utlReport.ShowDrillDowns Then 'work around for total line!
            ' Link format is drill-down id;account id;year;month;day. Month and day are not
            ' zero-padded, so the 5th of March gives "...;3;5". The account id comes from the
            ' hidden field created in SetDataFields, which must run at ReportStart before any
            ' detail prints.
            Dim strHyperLink As String = CStr(glbConstants.genmDrilldownReportType.InventoryDetail) & ";" & mtxtAccountId.Text & ";" & mdteAsAtDate.Year & ";" & mdteAsAtDate.Month & ";" & mdteAsAtDate.Day

            ' Every visible box in the row gets the same link, so clicking anywhere on the row
            ' opens the same drill-down.
            txtAccountNumber.HyperLink = strHyperLink
            txtDescription.HyperLink = strHyperLink
            txtEndQty.HyperLink = strHyperLink
            txtQuantityLabel.HyperLink = strHyperLink
            txtAvgUnitValue.HyperLink = strHyperLink
            txtEndBal.HyperLink = strHyperLink
        Else
            ' Clearing uses empty strings, which resets all six boxes together on rows without an
            ' account number.
            txtAccountNumber.HyperLink = ""
            txtDescription.HyperLink = ""
            txtEndQty.HyperLink = ""
            txtQuantityLabel.HyperLink = ""
            txtAvgUnitValue.HyperLink = ""
            txtEndBal.HyperLink = ""
        End If
    End Sub
    ''' <summary>
    ''' Overwrites the designer captions. It runs from ReportStart, before any page header prints.
    ''' </summary>
    Private Sub SetGuiStrings()
        lblAveValue.Text = utlMsg.GetString(1571476175, "", "", "") ' "Average Value"
        lblTotalValue.Text = utlMsg.GetString(-161302251, "", "", "") ' "Total Value"
        ' The text after each lookup gives the expected English caption.
        lblQuantity.Text = utlMsg.GetString(-354329214, "", "", "") ' "Quantity"

        ' Only these three labels are translated here. The other three come from the message
        ' lookup above in every language.
        If Not (prxLanguage.IsEnglish()) Then
            lblReportTotal.Text = "Total du rapport"
            lblDescription.Text = "Description"
            lblAcctNoLabel.Text = "Compte"
        End If
    End Sub

    ''' <summary>
    ''' Each utlReport helper ties a control to a clsLinqInventory column. Binding happens once per
    ''' run, from the ReportStart handler below.
    ''' </summary>
    Private Sub SetDataFields()
        utlReport.SetField(txtAccountNumber, clsLinqInventory.enmCols.AccountNumber, "")
        utlReport.SetField(txtDescription, clsLinqInventory.enmCols.AccountDescription, "")
        utlReport.SetFieldQuantity(txtEndQty, clsLinqInventory.enmCols.EndQty, True)
        utlReport.SetFieldCurrency(txtEndBal, clsLinqInventory.enmCols.EndBal, True, False)
        ' The quantity label is bound as plain text and sits between the quantity and average
        ' value columns.
        utlReport.SetField(txtQuantityLabel, clsLinqInventory.enmCols.QuantityLabel, "")
        utlReport.SetFieldCurrency(txtAvgUnitValue, clsLinqInventory.enmCols.AverageUnitValue, True, False)

        ' Sums EndBal over every row as a grand total, because of the summary settings in
        ' InitializeComponent. It must stay bound to the same column as txtEndBal, or the total
        ' will not match the rows.
        utlReport.SetFieldCurrency(txtAmountChangeSum, clsLinqInventory.enmCols.EndBal, True, True)

        ''Hidden fields
        mtxtAccountId = utlReport.CreateHiddenField(Me.Detail, clsLinqInventory.enmCols.AccountID, "")
    End Sub

    ''' <summary>
    ''' SetGuiStrings and SetDataFields both finish here, before the first section formats.
    ''' </summary>
    Private Sub InventorySummaryReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        SetGuiStrings()
        SetDataFields()
    End Sub

#End Region

#Region "IAEActiveReport Interface"

    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone is shallow, so the clone shares every control and section object with
        ' this report.
        Return DirectCast(Me.MemberwiseClone(), rptInventorySummaryReport)
    End Function

    ''' <summary>
    ''' The pages in this document are produced by agxRun.
    ''' </summary>
    Public ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return MyBase.Document
        End Get
    End Property

    Public Sub agxRun() Implements IAEActiveReport.agxRun
        ' Run fires ReportStart, then the Format and BeforePrint events of each section in turn,
        ' which is when the handlers in this class do their work.
        MyBase.Run()
    End Sub

    Public ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return MyBase.State
        End Get
    End Property

    ''' <summary>
    ''' The rows supplied here must carry the clsLinqInventory columns that SetDataFields binds,
    ''' including AccountID for the hidden field.
    ''' </summary>
    Public Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return MyBase.DataSource
        End Get
        Set(ByVal value As Object)
            MyBase.DataSource = value
        End Set
    End Property

#End Region

#Region "Events code"

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Format fires before BeforePrint, so the blank check in Detail_BeforePrint sees the
        ' reformatted account number.
        txtAccountNumber.Text = AsAccountNumberString(txtAccountNumber)
    End Sub
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        ' A new header subreport is built each time the report header formats, and it shows the
        ' as-at date as its only data row.
        Dim subRpt As New rptCommonHeaderSubReport()
        ' The title comes from a message lookup, so the header follows the current language just
        ' as the column labels do.
        subRpt.ReportName = utlMsg.GetString(-627574330, "", "", "") ' "InventorySummaryReport"

        ' Keeps the header the same width as the body columns.
        subRpt.PrintWidth = Me.PrintWidth
        subRpt.agxDataSource = New clsLinqStringList() {New clsLinqStringList(utlReport.DateAsAt(mdteAsAtDate))}
        subHeader.Report = subRpt
    End Sub

#End Region

    ''' <summary>
    ''' A second ReportStart handler. It sets up only the page footer controls and does not depend
    ''' on the field bindings.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' The page number, date and rich-text footer controls are passed along with PrintWidth,
        ' the same width the header subreport copies, so header and footer share one width.
        utlReport.SetReportFooter(Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter, Me.PrintWidth)
    End Sub
End Class
