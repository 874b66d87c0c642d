Option Strict Off
Option Explicit On 

Partial Class rptBalance
	Inherits GrapeCity.ActiveReports.SectionReport

	'Required by the Active Reports Designer
	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Private WithEvents GroupHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents GroupFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
	
	Private lblGroupTitle As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
	Private txtCol1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtCol2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lneCol1Total As GrapeCity.ActiveReports.SectionReportModel.Line
	Private txtAcctNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblGroupFooter As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lneAssetLine1 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lneAssetLine2 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lblReportFooter As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents txtSums As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents txtTotalLiabilitiesAndEquity As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private mtxtAcctClassCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtAcctCategory As GrapeCity.ActiveReports.SectionReportModel.TextBox

	'Note: The following procedure is required by the Active Reports Designer
	'It can be modified using the Active Reports Designer.
	'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptBalance))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCol1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lneCol1Total = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtAcctNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.txtTotalLiabilitiesAndEquity = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblReportFooter = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblGroupTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtSums = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblGroupFooter = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lneAssetLine1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lneAssetLine2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcctNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalLiabilitiesAndEquity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReportFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSums, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDescription, Me.txtCol1, Me.txtCol2, Me.lneCol1Total, Me.txtAcctNo})
        Me.Detail.Height = 0.1763889!
        Me.Detail.Name = "Detail"
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.17!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 0.0!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-size: 9.75pt"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Top = 0.0!
        Me.lblDescription.Width = 4.0!
        '
        'txtCol1
        '
        Me.txtCol1.Height = 0.17!
        Me.txtCol1.Left = 4.9375!
        Me.txtCol1.Name = "txtCol1"
        Me.txtCol1.Style = "text-align: right"
        Me.txtCol1.Text = "Col1"
        Me.txtCol1.Top = 0.0!
        Me.txtCol1.Width = 1.0!
        '
        'txtCol2
        '
        Me.txtCol2.Height = 0.17!
        Me.txtCol2.Left = 6.4375!
        Me.txtCol2.Name = "txtCol2"
        Me.txtCol2.Style = "text-align: right"
        Me.txtCol2.Text = "Col2"
        Me.txtCol2.Top = 0.0!
        Me.txtCol2.Width = 1.0!
        '
        'lneCol1Total
        '
        Me.lneCol1Total.Height = 0.0!
        Me.lneCol1Total.Left = 4.9375!
        Me.lneCol1Total.LineWeight = 1.0!
        Me.lneCol1Total.Name = "lneCol1Total"
        Me.lneCol1Total.Top = 0.0!
        Me.lneCol1Total.Width = 1.0!
        Me.lneCol1Total.X1 = 4.9375!
        Me.lneCol1Total.X2 = 5.9375!
        Me.lneCol1Total.Y1 = 0.0!
        Me.lneCol1Total.Y2 = 0.0!
        '
        'txtAcctNo
        '
        Me.txtAcctNo.CanGrow = False
        Me.txtAcctNo.Height = 0.2!
        Me.txtAcctNo.Left = 4.109253!
        Me.txtAcctNo.Name = "txtAcctNo"
        Me.txtAcctNo.Style = "white-space: nowrap"
        Me.txtAcctNo.Text = "txtAcctNo"
        Me.txtAcctNo.Top = 0.0!
        Me.txtAcctNo.Visible = False
        Me.txtAcctNo.Width = 0.3937011!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader.Height = 1.072222!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTotalLiabilitiesAndEquity, Me.lblReportFooter, Me.Line1, Me.Line2, Me.Label2, Me.Label3})
        Me.ReportFooter.Height = 1.020833!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'txtTotalLiabilitiesAndEquity
        '
        Me.txtTotalLiabilitiesAndEquity.Height = 0.2!
        Me.txtTotalLiabilitiesAndEquity.Left = 6.275!
        Me.txtTotalLiabilitiesAndEquity.Name = "txtTotalLiabilitiesAndEquity"
        Me.txtTotalLiabilitiesAndEquity.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.txtTotalLiabilitiesAndEquity.Text = "txtTotalLiabilitiesAndEquity"
        Me.txtTotalLiabilitiesAndEquity.Top = 0.0!
        Me.txtTotalLiabilitiesAndEquity.Width = 1.163!
        '
        'lblReportFooter
        '
        Me.lblReportFooter.Height = 0.2!
        Me.lblReportFooter.HyperLink = Nothing
        Me.lblReportFooter.Left = 0.0!
        Me.lblReportFooter.Name = "lblReportFooter"
        Me.lblReportFooter.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lblReportFooter.Text = "TOTAL LIABILITIES AND EQUITY"
        Me.lblReportFooter.Top = 0.0!
        Me.lblReportFooter.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 6.311024!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.25!
        Me.Line1.Width = 1.125983!
        Me.Line1.X1 = 6.311024!
        Me.Line1.X2 = 7.437007!
        Me.Line1.Y1 = 0.25!
        Me.Line1.Y2 = 0.25!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 6.311024!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.2777778!
        Me.Line2.Width = 1.125983!
        Me.Line2.X1 = 6.311024!
        Me.Line2.X2 = 7.437007!
        Me.Line2.Y1 = 0.2777778!
        Me.Line2.Y2 = 0.2777778!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.0!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-family: Arial; font-size: 8pt; font-weight: normal; ddo-char-set: 1"
        Me.Label2.Text = "I certify that all the information on this report is accurate and is a true repre" &
    "sentation of my financial position."
        Me.Label2.Top = 0.5!
        Me.Label2.Width = 7.4375!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.0!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-family: Arial; font-size: 8pt; font-weight: normal; ddo-char-set: 1"
        Me.Label3.Text = "Signed: _______________________ Date: ____________________"
        Me.Label3.Top = 0.75!
        Me.Label3.Width = 7.4375!
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter.Height = 0.379!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader
        '
        Me.GroupHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGroupTitle})
        Me.GroupHeader.Height = 0.2076389!
        Me.GroupHeader.Name = "GroupHeader"
        '
        'lblGroupTitle
        '
        Me.lblGroupTitle.Height = 0.2!
        Me.lblGroupTitle.HyperLink = Nothing
        Me.lblGroupTitle.Left = 0.0!
        Me.lblGroupTitle.Name = "lblGroupTitle"
        Me.lblGroupTitle.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lblGroupTitle.Text = "GroupTitle"
        Me.lblGroupTitle.Top = 0.0!
        Me.lblGroupTitle.Width = 4.0!
        '
        'GroupFooter
        '
        Me.GroupFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtSums, Me.lblGroupFooter, Me.lneAssetLine1, Me.lneAssetLine2, Me.Line5})
        Me.GroupFooter.Height = 0.3958333!
        Me.GroupFooter.Name = "GroupFooter"
        '
        'txtSums
        '
        Me.txtSums.Height = 0.17!
        Me.txtSums.Left = 6.374!
        Me.txtSums.Name = "txtSums"
        Me.txtSums.Style = "font-weight: bold; text-align: right"
        Me.txtSums.Text = "txtSums"
        Me.txtSums.Top = 0.045!
        Me.txtSums.Width = 1.063!
        '
        'lblGroupFooter
        '
        Me.lblGroupFooter.Height = 0.2!
        Me.lblGroupFooter.HyperLink = Nothing
        Me.lblGroupFooter.Left = 0.003936887!
        Me.lblGroupFooter.Name = "lblGroupFooter"
        Me.lblGroupFooter.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lblGroupFooter.Text = "Group Footer"
        Me.lblGroupFooter.Top = 0.0!
        Me.lblGroupFooter.Width = 4.0!
        '
        'lneAssetLine1
        '
        Me.lneAssetLine1.Height = 0.0!
        Me.lneAssetLine1.Left = 6.3125!
        Me.lneAssetLine1.LineWeight = 1.0!
        Me.lneAssetLine1.Name = "lneAssetLine1"
        Me.lneAssetLine1.Top = 0.2272727!
        Me.lneAssetLine1.Width = 1.125!
        Me.lneAssetLine1.X1 = 6.3125!
        Me.lneAssetLine1.X2 = 7.4375!
        Me.lneAssetLine1.Y1 = 0.2272727!
        Me.lneAssetLine1.Y2 = 0.2272727!
        '
        'lneAssetLine2
        '
        Me.lneAssetLine2.Height = 0.0!
        Me.lneAssetLine2.Left = 6.3125!
        Me.lneAssetLine2.LineWeight = 1.0!
        Me.lneAssetLine2.Name = "lneAssetLine2"
        Me.lneAssetLine2.Top = 0.2727273!
        Me.lneAssetLine2.Width = 1.125!
        Me.lneAssetLine2.X1 = 6.3125!
        Me.lneAssetLine2.X2 = 7.4375!
        Me.lneAssetLine2.Y1 = 0.2727273!
        Me.lneAssetLine2.Y2 = 0.2727273!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 6.3125!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.0!
        Me.Line5.Width = 1.125!
        Me.Line5.X1 = 6.3125!
        Me.Line5.X2 = 7.4375!
        Me.Line5.Y1 = 0.0!
        Me.Line5.Y2 = 0.0!
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.042!
        Me.subHeader.Left = 0.004!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0.0!
        Me.subHeader.Width = 7.501!
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Height = 0.188!
        Me.ReportInfo1.Left = 1.243!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9pt"
        Me.ReportInfo1.Top = 0.191!
        Me.ReportInfo1.Width = 1.0!
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875!
        Me.txtReportDate.Left = 0.003999949!
        Me.txtReportDate.Name = "txtReportDate"
        Me.txtReportDate.Style = "font-size: 9pt; text-align: right"
        Me.txtReportDate.Text = "Date"
        Me.txtReportDate.Top = 0.191!
        Me.txtReportDate.Width = 1.0!
        '
        'rtfFooter
        '
        Me.rtfFooter.AutoReplaceFields = True
        Me.rtfFooter.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rtfFooter.Height = 0.1800001!
        Me.rtfFooter.Left = 0.003999949!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0.001!
        Me.rtfFooter.Width = 2.224!
        '
        'rptBalance
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5277778!
        Me.PageSettings.Margins.Left = 0.5277778!
        Me.PageSettings.Margins.Right = 0.4277778!
        Me.PageSettings.Margins.Top = 0.5277778!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.505001!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcctNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalLiabilitiesAndEquity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReportFooter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSums, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupFooter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
End Class
