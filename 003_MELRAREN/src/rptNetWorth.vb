Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
''' <summary>
''' Section report that lists rows in category groups with two amount columns and ends with a net
''' worth figure and a signature block. Data arrives through agxDataSource. ReportStart binds each
''' control to a column and resets the totals, Detail_Format adds each row's Col2 amount to a
''' category total, and ReportFooter_Format prints the difference between the two totals.
''' </summary>
Friend Class rptNetWorth
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    ''' <summary>
    ''' Groups on the Category column, bound in SetDataFields. Rows with the same category need to
    ''' be adjacent, because a category that appears in two separate runs of rows prints as two
    ''' groups.
    ''' </summary>
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' Holds the Col2 subtotal, which is scoped to GroupHeader2 and restarts at each new category,
    ''' and the footer text chosen in GroupHeader2_Format.
    ''' </summary>
    Private WithEvents GroupFooter4 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private txtGroupTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol1Total As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The hidden controls here and below carry bound values, such as class, type, account and
    ''' category, that only the event code reads. They never print.
    ''' </summary>
    Private txtClassNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAcctNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTypeCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtClassCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol2GroupTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGroupFooter As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblNetWorth As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtNetWorthTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtCategory As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Running Col2 sums for the whole run, category 1 here and category 2 in mdecLiabilityTotal.
    ''' Only Detail_Format adds to them, and ReportFooter_Format reads them once after the last row.
    ''' </summary>
    Private mdecAssetTotal As Decimal
    Private mdecLiabilityTotal As Decimal

    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(rptNetWorth))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtCol1Total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtClassNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAcctNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTypeCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtClassCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCategory = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblNetWorth = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtNetWorthTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.txtGroupTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter4 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtCol2GroupTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGroupFooter = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        CType(Me.txtCol1Total, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol2, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClassNo, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcctNo, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTypeCode, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClassCode, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCategory, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetWorth, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetWorthTotal, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGroupTitle, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol2GroupTotal, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGroupFooter, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtCol1Total, Me.txtCol1, Me.txtCol2, Me.txtDescription, Me.txtClassNo, Me.txtAcctNo, Me.txtTypeCode, Me.txtClassCode, Me.txtCategory})
        Me.Detail.Height = 0.1875607!
        Me.Detail.Name = "Detail"
        '
        'txtCol1Total
        '
        Me.txtCol1Total.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCol1Total.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtCol1Total.CanGrow = False
        Me.txtCol1Total.Height = 0.1597222!
        Me.txtCol1Total.Left = 4.836805!
        Me.txtCol1Total.Name = "txtCol1Total"
        Me.txtCol1Total.Style = "font-family: Arial; font-size: 9.75pt; ddo-char-set: 0"
        Me.txtCol1Total.Text = "txtCol1Total"
        Me.txtCol1Total.Top = 0.02777778!
        Me.txtCol1Total.Width = 1.166667!
        '
        'txtCol1
        '
        Me.txtCol1.CanGrow = False
        Me.txtCol1.Height = 0.1895833!
        Me.txtCol1.Left = 4.836805!
        Me.txtCol1.Name = "txtCol1"
        Me.txtCol1.OutputFormat = resources.GetString("txtCol1.OutputFormat")
        Me.txtCol1.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtCol1.Text = "txtCol1"
        Me.txtCol1.Top = 0!
        Me.txtCol1.Width = 1.165354!
        '
        'txtCol2
        '
        Me.txtCol2.CanGrow = False
        Me.txtCol2.Height = 0.1597222!
        Me.txtCol2.Left = 6.25625!
        Me.txtCol2.Name = "txtCol2"
        Me.txtCol2.OutputFormat = resources.GetString("txtCol2.OutputFormat")
        Me.txtCol2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtCol2.Text = "Col2"
        Me.txtCol2.Top = 0!
        Me.txtCol2.Width = 1.190972!
        '
        'txtDescription
        '
        Me.txtDescription.CanGrow = False
        Me.txtDescription.Height = 0.1889764!
        Me.txtDescription.Left = 0.1968504!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-family: Arial; font-size: 9.75pt; ddo-char-set: 0"
        Me.txtDescription.Text = "txtDescription"
        Me.txtDescription.Top = 0!
        Me.txtDescription.Width = 4.582677!
        '
        'txtClassNo
        '
        Me.txtClassNo.CanGrow = False
        Me.txtClassNo.Height = 0.119822!
        Me.txtClassNo.Left = 3.986221!
        Me.txtClassNo.Name = "txtClassNo"
        Me.txtClassNo.Style = "white-space: nowrap"
        Me.txtClassNo.Text = "txtClassNo"
        Me.txtClassNo.Top = 0!
        Me.txtClassNo.Visible = False
        Me.txtClassNo.Width = 0.3937008!
        '
        'txtAcctNo
        '
        Me.txtAcctNo.CanGrow = False
        Me.txtAcctNo.Height = 0.119822!
        Me.txtAcctNo.Left = 3.483679!
        Me.txtAcctNo.Name = "txtAcctNo"
        Me.txtAcctNo.Style = "white-space: nowrap"
        Me.txtAcctNo.Text = "txtAcctNo"
        Me.txtAcctNo.Top = 0!
        Me.txtAcctNo.Visible = False
        Me.txtAcctNo.Width = 0.4586616!
        '
        'txtTypeCode
        '
        Me.txtTypeCode.CanGrow = False
        Me.txtTypeCode.Height = 0.119822!
        Me.txtTypeCode.Left = 2.92815!
        Me.txtTypeCode.Name = "txtTypeCode"
        Me.txtTypeCode.Style = "white-space: nowrap"
        Me.txtTypeCode.Text = "txtTypeCode"
        Me.txtTypeCode.Top = 0!
        Me.txtTypeCode.Visible = False
        Me.txtTypeCode.Width = 0.4586616!
        '
        'txtClassCode
        '
        Me.txtClassCode.CanGrow = False
        Me.txtClassCode.Height = 0.119822!
        Me.txtClassCode.Left = 4.375!
        Me.txtClassCode.Name = "txtClassCode"
        Me.txtClassCode.Style = "white-space: nowrap"
        Me.txtClassCode.Text = "ClassNo1"
        Me.txtClassCode.Top = 0!
        Me.txtClassCode.Visible = False
        Me.txtClassCode.Width = 0.3937008!
        '
        'txtCategory
        '
        Me.txtCategory.CanGrow = False
        Me.txtCategory.Height = 0.119822!
        Me.txtCategory.Left = 2.469!
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Style = "white-space: nowrap"
        Me.txtCategory.Text = "txCategory"
        Me.txtCategory.Top = 0.04000001!
        Me.txtCategory.Visible = False
        Me.txtCategory.Width = 0.4586616!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader.Height = 1.042!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblNetWorth, Me.txtNetWorthTotal, Me.Line1, Me.Label1, Me.Label2})
        Me.ReportFooter.Height = 1.15625!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblNetWorth
        '
        Me.lblNetWorth.Height = 0.1597222!
        Me.lblNetWorth.HyperLink = Nothing
        Me.lblNetWorth.Left = 0!
        Me.lblNetWorth.Name = "lblNetWorth"
        Me.lblNetWorth.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblNetWorth.Text = "NET WORTH"
        Me.lblNetWorth.Top = 0.1666667!
        Me.lblNetWorth.Width = 2.1875!
        '
        'txtNetWorthTotal
        '
        Me.txtNetWorthTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetWorthTotal.CanGrow = False
        Me.txtNetWorthTotal.Height = 0.1597222!
        Me.txtNetWorthTotal.Left = 6.25625!
        Me.txtNetWorthTotal.Name = "txtNetWorthTotal"
        Me.txtNetWorthTotal.OutputFormat = resources.GetString("txtNetWorthTotal.OutputFormat")
        Me.txtNetWorthTotal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtNetWorthTotal.Text = "txtNetWorthTotal"
        Me.txtNetWorthTotal.Top = 0.1895833!
        Me.txtNetWorthTotal.Width = 1.200694!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 6.255906!
        Me.Line1.LineWeight = 1!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.3690945!
        Me.Line1.Width = 1.208664!
        Me.Line1.X1 = 6.255906!
        Me.Line1.X2 = 7.46457!
        Me.Line1.Y1 = 0.3690945!
        Me.Line1.Y2 = 0.3690945!
        '
        'Label1
        '
        Me.Label1.Height = 0.375!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal; ddo-char-set: 0"
        Me.Label1.Text = "I certify that all the information on this report is accurate and is a true repres" &
    "entation of my financial position."
        Me.Label1.Top = 0.4375!
        Me.Label1.Width = 7.4375!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal; ddo-char-set: 0"
        Me.Label2.Text = "Signed: _______________________ Date: ____________________"
        Me.Label2.Top = 0.875!
        Me.Label2.Width = 7.4375!
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.1666667!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter.Height = 0.378!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtGroupTitle})
        Me.GroupHeader2.Height = 0.1979167!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'txtGroupTitle
        '
        Me.txtGroupTitle.CanGrow = False
        Me.txtGroupTitle.Height = 0.188!
        Me.txtGroupTitle.Left = 0!
        Me.txtGroupTitle.Name = "txtGroupTitle"
        Me.txtGroupTitle.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.txtGroupTitle.Text = "txtGroupTitle"
        Me.txtGroupTitle.Top = 0!
        Me.txtGroupTitle.Width = 2.813!
        '
        'GroupFooter4
        '
        Me.GroupFooter4.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtCol2GroupTotal, Me.txtGroupFooter})
        Me.GroupFooter4.Height = 0.3916667!
        Me.GroupFooter4.Name = "GroupFooter4"
        '
        'txtCol2GroupTotal
        '
        Me.txtCol2GroupTotal.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCol2GroupTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtCol2GroupTotal.CanGrow = False
        Me.txtCol2GroupTotal.Height = 0.1597222!
        Me.txtCol2GroupTotal.Left = 6.25625!
        Me.txtCol2GroupTotal.Name = "txtCol2GroupTotal"
        Me.txtCol2GroupTotal.OutputFormat = resources.GetString("txtCol2GroupTotal.OutputFormat")
        Me.txtCol2GroupTotal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtCol2GroupTotal.SummaryGroup = "GroupHeader2"
        Me.txtCol2GroupTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtCol2GroupTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtCol2GroupTotal.Text = "txtCol2GroupTotal"
        Me.txtCol2GroupTotal.Top = 0.06319445!
        Me.txtCol2GroupTotal.Width = 1.208333!
        '
        'txtGroupFooter
        '
        Me.txtGroupFooter.CanGrow = False
        Me.txtGroupFooter.Height = 0.1875!
        Me.txtGroupFooter.Left = 0!
        Me.txtGroupFooter.Name = "txtGroupFooter"
        Me.txtGroupFooter.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.txtGroupFooter.Text = "txtGroupFooter"
        Me.txtGroupFooter.Top = 0!
        Me.txtGroupFooter.Width = 3.0625!
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.042!
        Me.subHeader.Left = 0.0250001!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0!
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
        Me.txtReportDate.Left = 0!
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
        Me.rtfFooter.Left = 0!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0.000000001746231!
        Me.rtfFooter.Width = 2.224!
        '
        'rptNetWorth
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter4)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; fon" &
            "t-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Heading4", "Normal"))
        CType(Me.txtCol1Total, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol1, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol2, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClassNo, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcctNo, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTypeCode, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClassCode, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCategory, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetWorth, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetWorthTotal, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGroupTitle, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol2GroupTotal, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGroupFooter, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, ComponentModel.ISupportInitialize).EndInit()
        CType(Me, ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Designed with no report; ReportHeader_Format assigns a freshly built header subreport each
    ''' time the header formats.
    ''' </summary>
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    ''' <summary>
    ''' These three footer controls are sized and filled by utlReport.SetReportFooter during
    ''' ReportStart, using the report's PrintWidth.
    ''' </summary>
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox

    ''' <summary>
    ''' Builds only the designer layout. The data source, IsSummary and AsAt are all supplied
    ''' separately before the report runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Changing Text alone hides a zero amount while Value keeps the number. For example, a
        ' Col1 of 0 prints blank, and 125.50 prints through the OutputFormat.
        If CDec(txtCol1.Value) = 0 Then
            txtCol1.Text = String.Empty
        End If

        ' S rows are indented twice as far as other rows.
        If txtClassCode.Value.ToString = "S" Then
            ' Eight leading spaces here against four for every other class code.
            txtDescription.Text = "        " & txtDescription.Value.ToString
        Else
            txtDescription.Text = "    " & txtDescription.Value.ToString
        End If

        ' T rows show an empty box whose top border draws a rule under the Col1 column.
        If txtClassCode.Value.ToString = "T" Then
            txtCol1Total.Text = "                    "
            ' Visibility is set on both branches because the same control is reused for every row;
            ' otherwise a T row would leave the rule showing on the rows after it.
            txtCol1Total.Visible = True
        Else
            txtCol1Total.Text = String.Empty
            txtCol1Total.Visible = False
        End If

        If CDec(txtCol2.Value) = 0 Then
            txtCol2.Text = String.Empty
        End If

        ' Only category 1 (assets) and 2 (liabilities) feed the net worth; other categories still
        ' print but are left out of it. Blanking the text above does not change Value, so zero
        ' rows add zero here.
        If CInt(txtCategory.Value) = 1 Then
            'add to total assets
            mdecAssetTotal += CDec(txtCol2.Value)
        ElseIf CInt(txtCategory.Value) = 2 Then
            'add to total liabilities
            mdecLiabilityTotal += CDec(txtCol2.Value)
        End If
    End Sub

    ''' <summary>
    ''' Net worth is assets less liabilities, e.g. 500000 - 200000 = 300000. It relies on the totals
    ''' being reset in ReportStart before any detail row formats.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        'set total
        txtNetWorthTotal.Value = mdecAssetTotal - mdecLiabilityTotal
    End Sub

    ''' <summary>
    ''' Category 1 gets one pair of title and footer strings, and every other category gets the
    ''' other pair. The footer text set here stays on the control until GroupFooter4 prints at the
    ''' end of the same group.
    ''' </summary>
    Private Sub GroupHeader2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader2.Format
        'Set the group header text
        If CInt(txtCategory.Value) = 1 Then
            txtGroupTitle.Text = utlMsg.GetString(-469283645, "", "", "")
            txtGroupFooter.Text = utlMsg.GetString(1379019922, "", "", "")
        Else
            txtGroupTitle.Text = utlMsg.GetString(750996709, "", "", "")
            txtGroupFooter.Text = utlMsg.GetString(-1451426671, "", "", "")
        End If
    End Sub

    ''' <summary>
    ''' Controls are reused for every row, so links are cleared first; otherwise a row with no link
    ''' would keep the previous row's target.
    ''' </summary>
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        txtDescription.HyperLink = String.Empty
        txtCol1.HyperLink = String.Empty
        txtCol2.HyperLink = String.Empty

        ' Rows with class code H or T never get a drill-down link.
        If Not ((txtClassCode.Text = "H") Or (txtClassCode.Text = "T")) Then
            ' Links appear only when drill-downs are switched on globally, and never for type
            ' codes A or C.
            If utlReport.ShowDrillDowns And _
              txtTypeCode.Text <> "A" And
              txtTypeCode.Text <> "C" Then
                ' Accounts at or above 300000 are rebased before linking; lower, non-blank account
                ' numbers are linked exactly as they read.
                If CInt(txtAcctNo.Text) >= 300000 Then
                    If txtAcctNo.Text.Length = 4 Then
                        txtAcctNo.Text = txtAcctNo.Text & "00"
                    End If
                    Dim lngAcctNo As Integer
                    lngAcctNo = CInt(txtAcctNo.Text)
                    ' The link uses the account number less 100000, e.g. 312000 links as 212000.
                    lngAcctNo -= 100000
                    ' Link text is "command;account;as-at date", and all three cells on the row
                    ' open the same balance.
                    txtDescription.HyperLink = CStr(glbConstants.genmDrilldownReportType.GLByDate) & ";" _
                     & lngAcctNo.ToString & ";" & mdteAsAt
                    txtCol1.HyperLink = CStr(glbConstants.genmDrilldownReportType.GLByDate) & ";" _
                       & lngAcctNo.ToString & ";" & mdteAsAt
                    txtCol2.HyperLink = CStr(glbConstants.genmDrilldownReportType.GLByDate) & ";" _
                       & lngAcctNo.ToString & ";" & mdteAsAt
                Else
                    'may be a heading
                    If txtAcctNo.Text.Trim.Length > 0 Then
                        ' No subtraction on this path; for example, account 212000 links as
                        ' 212000, and a blank account leaves all three links empty.
                        txtDescription.HyperLink = CStr(glbConstants.genmDrilldownReportType.GLByDate) & ";" _
                           & txtAcctNo.Text & ";" & mdteAsAt
                        txtCol1.HyperLink = CStr(glbConstants.genmDrilldownReportType.GLByDate) & ";" _
                           & txtAcctNo.Text & ";" & mdteAsAt
                        txtCol2.HyperLink = CStr(glbConstants.genmDrilldownReportType.GLByDate) & ";" _
                           & txtAcctNo.Text & ";" & mdteAsAt
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs before any section formats, so the field bindings and translated labels are in place
    ''' when the first group header and detail row are laid out.
    ''' </summary>
    Private Sub NetWorthReport_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        SetDataFields()
        SetGUIStrings()
        ' Reset so that running the same instance again does not add to the previous run's totals.
        mdecAssetTotal = 0
        mdecLiabilityTotal = 0
    End Sub

    ''' <summary>
    ''' Only the net worth label and the two signature-block labels are translated here. Group
    ''' titles come from utlMsg in GroupHeader2_Format.
    ''' </summary>
    Private Sub SetGUIStrings()
        ' English text comes from the designer, so only French needs to be set here.
        If prxLanguage.IsEnglish = False Then
            lblNetWorth.Text = "VALEUR NETTE"
            Label1.Text = "J'atteste que tous les renseignements à mon sujet dans la présente demande sont exacts et reflètent fidèlement ma situation financiére."
            Label2.Text = "Signature_________________ Date________________"
        End If
    End Sub

    ''' <summary>
    ''' Each control is tied to one column of clsLinqNetWorth.enmCols, and the hidden controls get
    ''' their values only from these bindings.
    ''' </summary>
    Private Sub SetDataFields()

        ' The group breaks whenever the Category value changes between consecutive rows.
        utlReport.SetGroupHeader(GroupHeader2, clsLinqNetWorth.enmCols.Category)

        utlReport.SetField(txtClassCode, clsLinqNetWorth.enmCols.ClassCode, "")
        utlReport.SetField(txtTypeCode, clsLinqNetWorth.enmCols.TypeCode, "")
        utlReport.SetField(txtAcctNo, clsLinqNetWorth.enmCols.AccountNumber, "")
        utlReport.SetField(txtClassNo, clsLinqNetWorth.enmCols.ClassNumber, "")
        utlReport.SetField(txtCol1, clsLinqNetWorth.enmCols.Col1, "")
        utlReport.SetField(txtCol2, clsLinqNetWorth.enmCols.Col2, "")
        ' Bound to the same Col2 column that feeds the category totals, so each group subtotal
        ' matches the amounts added for that group.
        utlReport.SetField(txtCol2GroupTotal, clsLinqNetWorth.enmCols.Col2, "")
        utlReport.SetField(txtDescription, clsLinqNetWorth.enmCols.Description, "")
        utlReport.SetField(txtCategory, clsLinqNetWorth.enmCols.Category, "")

    End Sub

    ''' <summary>
    ''' MemberwiseClone makes a shallow copy, so the clone shares its sections and controls with
    ''' this report.
    ''' </summary>
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        Return DirectCast(Me.MemberwiseClone(), rptNetWorth)
    End Function

    ''' <summary>
    ''' These members pass the base report's Document, State and DataSource through the
    ''' IAEActiveReport interface without change.
    ''' </summary>
    Public ReadOnly Property agxDocument As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Me.Document
        End Get
    End Property

    ''' <summary>
    ''' Starts the run, which raises ReportStart and then the Format events that fill the totals;
    ''' the page footer and totals depend on that sequence.
    ''' </summary>
    Public Sub agxRun() Implements IAEActiveReport.agxRun
        Run()
    End Sub

    Public ReadOnly Property agxState As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return Me.State
        End Get
    End Property

    Public Property agxDataSource As Object Implements IAEActiveReport.agxDataSource
        Get
            Return DataSource
        End Get
        Set(ByVal value As Object)
            ' Has to be assigned before agxRun, since ReportStart and the detail events read rows
            ' from this source.
            DataSource = value
        End Set
    End Property

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        ' A new header subreport is built each time the header formats, using the title and date
        ' from IsSummary and AsAt.
        Dim subRpt As New rptCommonHeaderSubReport
        ' The title built by IsSummary, which is Nothing if that property was never set.
        subRpt.ReportName = mstrReportTitle
        subRpt.PrintWidth = PrintWidth
        ' The header subreport's data is a one-item array holding the date text that AsAt built.
        subRpt.agxDataSource = {New clsLinqStringList(mstrDateString)}
        subHeader.Report = subRpt
    End Sub

    ''' <summary>
    ''' A second ReportStart handler, separate from the one that binds fields; it only configures
    ''' the page footer controls.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, PrintWidth)
    End Sub

#Region "IsSummary"
    ''' <summary>
    ''' Stays at the default Date value if AsAt is never set, and that default then appears in every
    ''' drill-down link.
    ''' </summary>
    Private mdteAsAt As Date
    Private mstrReportTitle As String

    ''' <summary>
    ''' Builds the title used by the header subreport. It must be set before the report runs, or the
    ''' header has no title.
    ''' </summary>
    Public WriteOnly Property IsSummary() As Boolean
        Set(ByVal Value As Boolean)
            ' The title is a common prefix, then " - ", then one of two strings picked by Value.
            ' Each assignment rebuilds the title from scratch rather than appending.
            mstrReportTitle = utlMsg.GetString(1130661496, "", "", "") & " - "
            If Value Then
                mstrReportTitle = mstrReportTitle & utlMsg.GetString(-1111008739, "", "", "")
            Else
                mstrReportTitle = mstrReportTitle & utlMsg.GetString(-1657484176, "", "", "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sets both the date in the header and the date in the drill-down links. It must be set before
    ''' the report runs.
    ''' </summary>
    Public WriteOnly Property AsAt() As Date
        Set(ByVal Value As Date)
            mdteAsAt = Value
            ' Stores the display form separately from the raw date, because the header shows
            ' mstrDateString while the links use mdteAsAt.
            mstrDateString = utlReport.DateAsAt(Value)
        End Set
    End Property

    ''' <summary>
    ''' Set only by AsAt through utlReport.DateAsAt, and passed to the header subreport as its
    ''' single data item.
    ''' </summary>
    Private mstrDateString As String

#End Region
End Class
