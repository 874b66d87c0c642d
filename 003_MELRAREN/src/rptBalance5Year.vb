Imports MELRAREN.Reports

''' <summary>
''' Five-year balance sheet report. The page is landscape letter: 11 inches less two 0.5-inch
''' margins gives the 10-inch print width. The amount columns are 1.125 inches wide and start at
''' 3.875, 5.125, 6.375, 7.625 and 8.875 inches.
''' </summary>
Friend Class rptBalance5Year
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    ''' <summary>
    ''' These section fields are declared WithEvents so that the Handles clauses below can attach to
    ''' their Format and BeforePrint events. InitializeComponent adds them to Sections in this
    ''' order: report header, page header, group header, detail, group footer, page footer, report
    ''' footer.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' lblCol1 to lblCol5 are TextBoxes rather than Labels, so PageHeader_Format can put a numeric
    ''' year into Value. lblCol1 sits rightmost at 8.875 inches and lblCol5 leftmost at 3.875, the
    ''' same order as the amount cells under them.
    ''' </summary>
    Private lblCol1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblCol2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblCol3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblCol4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblCol5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' This is the heavy rule under the page header titles, drawn at 0.317 inches across the full
    ''' 10-inch print width.
    ''' </summary>
    Private Line26 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblGroupTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' These are the detail amount cells, bound to Col1 through Col5 in SetDataFields.
    ''' Detail_Format reads them as decimals for the group sums, and Detail_BeforePrint puts
    ''' drill-down links on the nonzero ones.
    ''' </summary>
    Private txtCol5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblGroupFooter As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReportFooter As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The group footer sums have no data binding. GroupFooter_Format copies the running group
    ''' totals into them.
    ''' </summary>
    Private WithEvents txtSums3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSums2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSums1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSums4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSums5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The report footer totals are filled only in ReportFooter_Format, with liabilities plus
    ''' equity for each column.
    ''' </summary>
    Private WithEvents txtTotal1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTotal2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTotal3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTotal4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTotal5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' These empty labels are 0.025 inches high with a top and a bottom border, so each one draws a
    ''' double rule under a report-footer total, at 0.219 inches.
    ''' </summary>
    Private WithEvents lblTotalLine1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalLine2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalLine3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalLine4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalLine5 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' These draw the same double rule in the group footer, at 0.23 inches. GroupFooter_Format
    ''' hides them for every group except Assets.
    ''' </summary>
    Private WithEvents lblAssetLine1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAssetLine2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAssetLine3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAssetLine4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAssetLine5 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' These draw a single top-border rule, 0.02 inches high, across each detail amount cell.
    ''' Detail_Format shows them only on rows with class code T.
    ''' </summary>
    Private WithEvents lblColLine1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblColLine2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblColLine3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblColLine4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblColLine5 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label4 to Label8 draw single rules above the group-footer sums. No handler changes their
    ''' visibility, so they print on every group footer.
    ''' </summary>
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' SetDataFields creates these hidden fields at ReportStart; InitializeComponent does not. They
    ''' stay Nothing until then, so the group and detail handlers depend on ReportStart running
    ''' first.
    ''' </summary>
    Private mtxtAcctClassCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtAcctCategory As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtAccountNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The constructor sets this once. It feeds both the year headings and the dates built into the
    ''' history drill-down links.
    ''' </summary>
    Private mdteCurrentFiscalYearEnd As Date

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptBalance5Year))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtCol5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtCol4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtCol3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtCol2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtCol1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblColLine1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblColLine2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblColLine3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblColLine4 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblColLine5 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.txtTotal5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtTotal4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtTotal3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtTotal2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtTotal1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblReportFooter = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalLine1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalLine2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalLine3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalLine4 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalLine5 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCol1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblCol2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblCol3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblCol4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblCol5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Line26 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox
        Me.GroupHeader = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader
        Me.lblGroupTitle = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.GroupFooter = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter
        Me.txtSums5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtSums4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtSums3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtSums2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtSums1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblGroupFooter = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblAssetLine1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblAssetLine2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblAssetLine3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblAssetLine4 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblAssetLine5 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblColLine1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblColLine2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblColLine3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblColLine4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblColLine5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReportFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalLine1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalLine2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalLine3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalLine4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalLine5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSums5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSums4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSums3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSums2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSums1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAssetLine1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAssetLine2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAssetLine3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAssetLine4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAssetLine5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDescription, Me.txtCol5, Me.txtCol4, Me.txtCol3, Me.txtCol2, Me.txtCol1, Me.lblColLine1, Me.lblColLine2, Me.lblColLine3, Me.lblColLine4, Me.lblColLine5})
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.2!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 9.536743E-07!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-size: 9.75pt; vertical-align: middle"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Top = 0.0!
        Me.lblDescription.Width = 3.808!
        '
        'txtCol5
        '
        Me.txtCol5.CanGrow = False
        Me.txtCol5.Height = 0.2!
        Me.txtCol5.Left = 3.875001!
        Me.txtCol5.Name = "txtCol5"
        Me.txtCol5.OutputFormat = resources.GetString("txtCol5.OutputFormat")
        Me.txtCol5.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" & _
            " ddo-char-set: 0"
        Me.txtCol5.Text = "txtCol5"
        Me.txtCol5.Top = 3.72529E-09!
        Me.txtCol5.Width = 1.125!
        '
        'txtCol4
        '
        Me.txtCol4.CanGrow = False
        Me.txtCol4.Height = 0.2!
        Me.txtCol4.Left = 5.125001!
        Me.txtCol4.Name = "txtCol4"
        Me.txtCol4.OutputFormat = resources.GetString("txtCol4.OutputFormat")
        Me.txtCol4.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" & _
            " ddo-char-set: 0"
        Me.txtCol4.Text = "txtCol4"
        Me.txtCol4.Top = 3.72529E-09!
        Me.txtCol4.Width = 1.125!
        '
        'txtCol3
        '
        Me.txtCol3.CanGrow = False
        Me.txtCol3.Height = 0.2!
        Me.txtCol3.Left = 6.375001!
        Me.txtCol3.Name = "txtCol3"
        Me.txtCol3.OutputFormat = resources.GetString("txtCol3.OutputFormat")
        Me.txtCol3.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" & _
            " ddo-char-set: 0"
        Me.txtCol3.Text = "txtCol3"
        Me.txtCol3.Top = 3.72529E-09!
        Me.txtCol3.Width = 1.125!
        '
        'txtCol2
        '
        Me.txtCol2.CanGrow = False
        Me.txtCol2.Height = 0.2!
        Me.txtCol2.Left = 7.624001!
        Me.txtCol2.Name = "txtCol2"
        Me.txtCol2.OutputFormat = resources.GetString("txtCol2.OutputFormat")
        Me.txtCol2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" & _
            " ddo-char-set: 0"
        Me.txtCol2.Text = "txtCol2"
        Me.txtCol2.Top = 3.72529E-09!
        Me.txtCol2.Width = 1.125!
        '
        'txtCol1
        '
        Me.txtCol1.CanGrow = False
        Me.txtCol1.Height = 0.2!
        Me.txtCol1.Left = 8.874001!
        Me.txtCol1.Name = "txtCol1"
        Me.txtCol1.OutputFormat = resources.GetString("txtCol1.OutputFormat")
        Me.txtCol1.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" & _
            " ddo-char-set: 0"
        Me.txtCol1.Text = "txtCol1"
        Me.txtCol1.Top = 3.72529E-09!
        Me.txtCol1.Width = 1.125!
        '
        'lblColLine1
        '
        Me.lblColLine1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblColLine1.Height = 0.02!
        Me.lblColLine1.HyperLink = Nothing
        Me.lblColLine1.Left = 8.874001!
        Me.lblColLine1.Name = "lblColLine1"
        Me.lblColLine1.Style = ""
        Me.lblColLine1.Text = ""
        Me.lblColLine1.Top = 3.72529E-09!
        Me.lblColLine1.Width = 1.125!
        '
        'lblColLine2
        '
        Me.lblColLine2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblColLine2.Height = 0.02!
        Me.lblColLine2.HyperLink = Nothing
        Me.lblColLine2.Left = 7.624001!
        Me.lblColLine2.Name = "lblColLine2"
        Me.lblColLine2.Style = ""
        Me.lblColLine2.Text = ""
        Me.lblColLine2.Top = 3.72529E-09!
        Me.lblColLine2.Width = 1.125!
        '
        'lblColLine3
        '
        Me.lblColLine3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblColLine3.Height = 0.02!
        Me.lblColLine3.HyperLink = Nothing
        Me.lblColLine3.Left = 6.375!
        Me.lblColLine3.Name = "lblColLine3"
        Me.lblColLine3.Style = ""
        Me.lblColLine3.Text = ""
        Me.lblColLine3.Top = 3.72529E-09!
        Me.lblColLine3.Width = 1.125!
        '
        'lblColLine4
        '
        Me.lblColLine4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblColLine4.Height = 0.02!
        Me.lblColLine4.HyperLink = Nothing
        Me.lblColLine4.Left = 5.125!
        Me.lblColLine4.Name = "lblColLine4"
        Me.lblColLine4.Style = ""
        Me.lblColLine4.Text = ""
        Me.lblColLine4.Top = 3.72529E-09!
        Me.lblColLine4.Width = 1.125!
        '
        'lblColLine5
        '
        Me.lblColLine5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblColLine5.Height = 0.02!
        Me.lblColLine5.HyperLink = Nothing
        Me.lblColLine5.Left = 3.875001!
        Me.lblColLine5.Name = "lblColLine5"
        Me.lblColLine5.Style = ""
        Me.lblColLine5.Text = ""
        Me.lblColLine5.Top = 3.72529E-09!
        Me.lblColLine5.Width = 1.125!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader.Height = 1.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.0!
        Me.subHeader.Left = 0.0!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0.0!
        Me.subHeader.Width = 10.0!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTotal5, Me.txtTotal4, Me.txtTotal3, Me.txtTotal2, Me.txtTotal1, Me.lblReportFooter, Me.Label2, Me.Label3, Me.lblTotalLine1, Me.lblTotalLine2, Me.lblTotalLine3, Me.lblTotalLine4, Me.lblTotalLine5})
        Me.ReportFooter.Height = 1.125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'txtTotal5
        '
        Me.txtTotal5.Height = 0.2!
        Me.txtTotal5.Left = 3.875!
        Me.txtTotal5.Name = "txtTotal5"
        Me.txtTotal5.Style = "font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle"
        Me.txtTotal5.Text = "txtTotal5"
        Me.txtTotal5.Top = 3.72529E-09!
        Me.txtTotal5.Width = 1.125!
        '
        'txtTotal4
        '
        Me.txtTotal4.Height = 0.2!
        Me.txtTotal4.Left = 5.125!
        Me.txtTotal4.Name = "txtTotal4"
        Me.txtTotal4.Style = "font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle"
        Me.txtTotal4.Text = "txtTotal4"
        Me.txtTotal4.Top = 3.72529E-09!
        Me.txtTotal4.Width = 1.125!
        '
        'txtTotal3
        '
        Me.txtTotal3.Height = 0.2!
        Me.txtTotal3.Left = 6.376!
        Me.txtTotal3.Name = "txtTotal3"
        Me.txtTotal3.Style = "font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle"
        Me.txtTotal3.Text = "txtTotal3"
        Me.txtTotal3.Top = 3.72529E-09!
        Me.txtTotal3.Width = 1.125!
        '
        'txtTotal2
        '
        Me.txtTotal2.Height = 0.2!
        Me.txtTotal2.Left = 7.624!
        Me.txtTotal2.Name = "txtTotal2"
        Me.txtTotal2.Style = "font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle"
        Me.txtTotal2.Text = "txtTotal2"
        Me.txtTotal2.Top = 3.72529E-09!
        Me.txtTotal2.Width = 1.125!
        '
        'txtTotal1
        '
        Me.txtTotal1.Height = 0.2!
        Me.txtTotal1.Left = 8.875!
        Me.txtTotal1.Name = "txtTotal1"
        Me.txtTotal1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle"
        Me.txtTotal1.Text = "txtTotal1"
        Me.txtTotal1.Top = 3.72529E-09!
        Me.txtTotal1.Width = 1.125!
        '
        'lblReportFooter
        '
        Me.lblReportFooter.Height = 0.2!
        Me.lblReportFooter.HyperLink = Nothing
        Me.lblReportFooter.Left = 0.0!
        Me.lblReportFooter.Name = "lblReportFooter"
        Me.lblReportFooter.Style = "font-size: 9.75pt; font-weight: bold; vertical-align: middle"
        Me.lblReportFooter.Text = "TOTAL LIABILITIES AND EQUITY"
        Me.lblReportFooter.Top = 0.0!
        Me.lblReportFooter.Width = 3.808!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.0!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-family: Arial; font-size: 8pt; font-weight: normal; ddo-char-set: 1"
        Me.Label2.Text = "I certify that all the information on this report is accurate and is a true repres" & _
            "entation of my financial position."
        Me.Label2.Top = 0.625!
        Me.Label2.Width = 9.999001!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.0!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-family: Arial; font-size: 8pt; font-weight: normal; ddo-char-set: 1"
        Me.Label3.Text = "Signed: _______________________ Date: ____________________"
        Me.Label3.Top = 0.875!
        Me.Label3.Width = 9.999001!
        '
        'lblTotalLine1
        '
        Me.lblTotalLine1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalLine1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalLine1.Height = 0.025!
        Me.lblTotalLine1.HyperLink = Nothing
        Me.lblTotalLine1.Left = 8.875!
        Me.lblTotalLine1.Name = "lblTotalLine1"
        Me.lblTotalLine1.Style = ""
        Me.lblTotalLine1.Text = ""
        Me.lblTotalLine1.Top = 0.219!
        Me.lblTotalLine1.Width = 1.125!
        '
        'lblTotalLine2
        '
        Me.lblTotalLine2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalLine2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalLine2.Height = 0.025!
        Me.lblTotalLine2.HyperLink = Nothing
        Me.lblTotalLine2.Left = 7.625!
        Me.lblTotalLine2.Name = "lblTotalLine2"
        Me.lblTotalLine2.Style = ""
        Me.lblTotalLine2.Text = ""
        Me.lblTotalLine2.Top = 0.219!
        Me.lblTotalLine2.Width = 1.125!
        '
        'lblTotalLine3
        '
        Me.lblTotalLine3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalLine3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalLine3.Height = 0.025!
        Me.lblTotalLine3.HyperLink = Nothing
        Me.lblTotalLine3.Left = 6.376!
        Me.lblTotalLine3.Name = "lblTotalLine3"
        Me.lblTotalLine3.Style = ""
        Me.lblTotalLine3.Text = ""
        Me.lblTotalLine3.Top = 0.219!
        Me.lblTotalLine3.Width = 1.125!
        '
        'lblTotalLine4
        '
        Me.lblTotalLine4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalLine4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalLine4.Height = 0.025!
        Me.lblTotalLine4.HyperLink = Nothing
        Me.lblTotalLine4.Left = 5.126!
        Me.lblTotalLine4.Name = "lblTotalLine4"
        Me.lblTotalLine4.Style = ""
        Me.lblTotalLine4.Text = ""
        Me.lblTotalLine4.Top = 0.219!
        Me.lblTotalLine4.Width = 1.125!
        '
        'lblTotalLine5
        '
        Me.lblTotalLine5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalLine5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalLine5.Height = 0.025!
        Me.lblTotalLine5.HyperLink = Nothing
        Me.lblTotalLine5.Left = 3.875!
        Me.lblTotalLine5.Name = "lblTotalLine5"
        Me.lblTotalLine5.Style = ""
        Me.lblTotalLine5.Text = ""
        Me.lblTotalLine5.Top = 0.219!
        Me.lblTotalLine5.Width = 1.125!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.lblCol1, Me.lblCol2, Me.lblCol3, Me.lblCol4, Me.lblCol5, Me.Line26})
        Me.PageHeader.Height = 0.3854167!
        Me.PageHeader.Name = "PageHeader"
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; vertical-align: middle; " & _
            "ddo-char-set: 0"
        Me.Label1.Text = "Description"
        Me.Label1.Top = 0.0625!
        Me.Label1.Width = 3.812!
        '
        'lblCol1
        '
        Me.lblCol1.CanGrow = False
        Me.lblCol1.Height = 0.2!
        Me.lblCol1.Left = 8.875!
        Me.lblCol1.Name = "lblCol1"
        Me.lblCol1.OutputFormat = resources.GetString("lblCol1.OutputFormat")
        Me.lblCol1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; verti" & _
            "cal-align: middle; ddo-char-set: 0"
        Me.lblCol1.Text = "Col1"
        Me.lblCol1.Top = 0.062!
        Me.lblCol1.Width = 1.125!
        '
        'lblCol2
        '
        Me.lblCol2.CanGrow = False
        Me.lblCol2.Height = 0.2!
        Me.lblCol2.Left = 7.625!
        Me.lblCol2.Name = "lblCol2"
        Me.lblCol2.OutputFormat = resources.GetString("lblCol2.OutputFormat")
        Me.lblCol2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; verti" & _
            "cal-align: middle; ddo-char-set: 0"
        Me.lblCol2.Text = "Col2"
        Me.lblCol2.Top = 0.062!
        Me.lblCol2.Width = 1.125!
        '
        'lblCol3
        '
        Me.lblCol3.CanGrow = False
        Me.lblCol3.Height = 0.2!
        Me.lblCol3.Left = 6.375!
        Me.lblCol3.Name = "lblCol3"
        Me.lblCol3.OutputFormat = resources.GetString("lblCol3.OutputFormat")
        Me.lblCol3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; verti" & _
            "cal-align: middle; ddo-char-set: 0"
        Me.lblCol3.Text = "Col3"
        Me.lblCol3.Top = 0.062!
        Me.lblCol3.Width = 1.125!
        '
        'lblCol4
        '
        Me.lblCol4.CanGrow = False
        Me.lblCol4.Height = 0.2!
        Me.lblCol4.Left = 5.125!
        Me.lblCol4.Name = "lblCol4"
        Me.lblCol4.OutputFormat = resources.GetString("lblCol4.OutputFormat")
        Me.lblCol4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; verti" & _
            "cal-align: middle; ddo-char-set: 0"
        Me.lblCol4.Text = "Col4"
        Me.lblCol4.Top = 0.06300001!
        Me.lblCol4.Width = 1.125!
        '
        'lblCol5
        '
        Me.lblCol5.CanGrow = False
        Me.lblCol5.Height = 0.2!
        Me.lblCol5.Left = 3.875!
        Me.lblCol5.Name = "lblCol5"
        Me.lblCol5.OutputFormat = resources.GetString("lblCol5.OutputFormat")
        Me.lblCol5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; verti" & _
            "cal-align: middle; ddo-char-set: 0"
        Me.lblCol5.Text = "Col5"
        Me.lblCol5.Top = 0.06300001!
        Me.lblCol5.Width = 1.125!
        '
        'Line26
        '
        Me.Line26.Height = 0.0!
        Me.Line26.Left = 0.0!
        Me.Line26.LineColor = System.Drawing.Color.DimGray
        Me.Line26.LineWeight = 3.0!
        Me.Line26.Name = "Line26"
        Me.Line26.Top = 0.317!
        Me.Line26.Width = 10.0!
        Me.Line26.X1 = 0.0!
        Me.Line26.X2 = 10.0!
        Me.Line26.Y1 = 0.317!
        Me.Line26.Y2 = 0.317!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter.Height = 0.378!
        Me.PageFooter.Name = "PageFooter"
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Height = 0.188!
        Me.ReportInfo1.Left = 1.243!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9pt"
        Me.ReportInfo1.Top = 0.19!
        Me.ReportInfo1.Width = 1.0!
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875!
        Me.txtReportDate.Left = 0.003999949!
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
        Me.rtfFooter.Left = 0.003999949!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0.0!
        Me.rtfFooter.Width = 2.224!
        '
        'GroupHeader
        '
        Me.GroupHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGroupTitle})
        Me.GroupHeader.Height = 0.2!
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
        Me.lblGroupTitle.Width = 3.812!
        '
        'GroupFooter
        '
        Me.GroupFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtSums5, Me.txtSums4, Me.txtSums3, Me.txtSums2, Me.txtSums1, Me.lblGroupFooter, Me.lblAssetLine1, Me.lblAssetLine2, Me.lblAssetLine3, Me.lblAssetLine4, Me.lblAssetLine5, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8})
        Me.GroupFooter.Height = 0.2708333!
        Me.GroupFooter.Name = "GroupFooter"
        '
        'txtSums5
        '
        Me.txtSums5.Height = 0.2!
        Me.txtSums5.Left = 3.875!
        Me.txtSums5.Name = "txtSums5"
        Me.txtSums5.Style = "font-weight: bold; text-align: right; vertical-align: middle"
        Me.txtSums5.Text = "txtSums5"
        Me.txtSums5.Top = 0.01!
        Me.txtSums5.Width = 1.125!
        '
        'txtSums4
        '
        Me.txtSums4.Height = 0.2!
        Me.txtSums4.Left = 5.126!
        Me.txtSums4.Name = "txtSums4"
        Me.txtSums4.Style = "font-weight: bold; text-align: right; vertical-align: middle"
        Me.txtSums4.Text = "txtSums4"
        Me.txtSums4.Top = 0.01!
        Me.txtSums4.Width = 1.125!
        '
        'txtSums3
        '
        Me.txtSums3.Height = 0.2!
        Me.txtSums3.Left = 6.375!
        Me.txtSums3.Name = "txtSums3"
        Me.txtSums3.Style = "font-weight: bold; text-align: right; vertical-align: middle"
        Me.txtSums3.Text = "txtSums3"
        Me.txtSums3.Top = 0.01!
        Me.txtSums3.Width = 1.125!
        '
        'txtSums2
        '
        Me.txtSums2.Height = 0.2!
        Me.txtSums2.Left = 7.625!
        Me.txtSums2.Name = "txtSums2"
        Me.txtSums2.Style = "font-weight: bold; text-align: right; vertical-align: middle"
        Me.txtSums2.Text = "txtSums1"
        Me.txtSums2.Top = 0.01!
        Me.txtSums2.Width = 1.125!
        '
        'txtSums1
        '
        Me.txtSums1.Height = 0.2!
        Me.txtSums1.Left = 8.875!
        Me.txtSums1.Name = "txtSums1"
        Me.txtSums1.Style = "font-weight: bold; text-align: right; vertical-align: middle"
        Me.txtSums1.Text = "txtSums1"
        Me.txtSums1.Top = 0.01!
        Me.txtSums1.Width = 1.125!
        '
        'lblGroupFooter
        '
        Me.lblGroupFooter.Height = 0.2!
        Me.lblGroupFooter.HyperLink = Nothing
        Me.lblGroupFooter.Left = 2.384186E-07!
        Me.lblGroupFooter.Name = "lblGroupFooter"
        Me.lblGroupFooter.Style = "font-size: 9.75pt; font-weight: bold; vertical-align: middle"
        Me.lblGroupFooter.Text = "Group Footer"
        Me.lblGroupFooter.Top = 0.009999997!
        Me.lblGroupFooter.Width = 3.808!
        '
        'lblAssetLine1
        '
        Me.lblAssetLine1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAssetLine1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAssetLine1.Height = 0.025!
        Me.lblAssetLine1.HyperLink = Nothing
        Me.lblAssetLine1.Left = 8.875!
        Me.lblAssetLine1.Name = "lblAssetLine1"
        Me.lblAssetLine1.Style = ""
        Me.lblAssetLine1.Text = ""
        Me.lblAssetLine1.Top = 0.23!
        Me.lblAssetLine1.Width = 1.125!
        '
        'lblAssetLine2
        '
        Me.lblAssetLine2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAssetLine2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAssetLine2.Height = 0.025!
        Me.lblAssetLine2.HyperLink = Nothing
        Me.lblAssetLine2.Left = 7.625!
        Me.lblAssetLine2.Name = "lblAssetLine2"
        Me.lblAssetLine2.Style = ""
        Me.lblAssetLine2.Text = ""
        Me.lblAssetLine2.Top = 0.23!
        Me.lblAssetLine2.Width = 1.125!
        '
        'lblAssetLine3
        '
        Me.lblAssetLine3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAssetLine3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAssetLine3.Height = 0.025!
        Me.lblAssetLine3.HyperLink = Nothing
        Me.lblAssetLine3.Left = 6.375!
        Me.lblAssetLine3.Name = "lblAssetLine3"
        Me.lblAssetLine3.Style = ""
        Me.lblAssetLine3.Text = ""
        Me.lblAssetLine3.Top = 0.23!
        Me.lblAssetLine3.Width = 1.125!
        '
        'lblAssetLine4
        '
        Me.lblAssetLine4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAssetLine4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAssetLine4.Height = 0.025!
        Me.lblAssetLine4.HyperLink = Nothing
        Me.lblAssetLine4.Left = 5.125!
        Me.lblAssetLine4.Name = "lblAssetLine4"
        Me.lblAssetLine4.Style = ""
        Me.lblAssetLine4.Text = ""
        Me.lblAssetLine4.Top = 0.23!
        Me.lblAssetLine4.Width = 1.125!
        '
        'lblAssetLine5
        '
        Me.lblAssetLine5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAssetLine5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAssetLine5.Height = 0.025!
        Me.lblAssetLine5.HyperLink = Nothing
        Me.lblAssetLine5.Left = 3.875!
        Me.lblAssetLine5.Name = "lblAssetLine5"
        Me.lblAssetLine5.Style = ""
        Me.lblAssetLine5.Text = ""
        Me.lblAssetLine5.Top = 0.23!
        Me.lblAssetLine5.Width = 1.125!
        '
        'Label4
        '
        Me.Label4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Height = 0.02!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 8.875!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = ""
        Me.Label4.Text = ""
        Me.Label4.Top = 3.72529E-09!
        Me.Label4.Width = 1.125!
        '
        'Label5
        '
        Me.Label5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Height = 0.02!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 7.624!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = ""
        Me.Label5.Text = ""
        Me.Label5.Top = 3.72529E-09!
        Me.Label5.Width = 1.125!
        '
        'Label6
        '
        Me.Label6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Height = 0.02!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 6.375!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = ""
        Me.Label6.Text = ""
        Me.Label6.Top = 3.72529E-09!
        Me.Label6.Width = 1.125!
        '
        'Label7
        '
        Me.Label7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Height = 0.02!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 5.125!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = ""
        Me.Label7.Text = ""
        Me.Label7.Top = 3.72529E-09!
        Me.Label7.Width = 1.125!
        '
        'Label8
        '
        Me.Label8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label8.Height = 0.02!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 3.875!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = ""
        Me.Label8.Top = 3.72529E-09!
        Me.Label8.Width = 1.125!
        '
        'rptBalance5Year
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.0!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" & _
                    "ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; fo" & _
                    "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" & _
                    "ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblColLine1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblColLine2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblColLine3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblColLine4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblColLine5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReportFooter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalLine1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalLine2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalLine3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalLine4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalLine5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSums5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSums4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSums3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSums2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSums1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupFooter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAssetLine1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAssetLine2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAssetLine3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAssetLine4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAssetLine5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' This hosts the shared header subreport. Its Report stays Nothing until ReportHeader_Format
    ''' assigns one.
    ''' </summary>
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    ''' <summary>
    ''' These page-footer controls are sized and placed by utlReport.SetReportFooter in
    ''' FooterSetup_ReportStart.
    ''' </summary>
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox

#Region "MEMBER VARIABLES"
    ''' <summary>
    ''' Running per-column totals for the group being printed. They are reset in GroupHeader_Format
    ''' and added to in Detail_Format.
    ''' </summary>
    Private mdecCol5GroupTotal As Decimal
    Private mdecCol4GroupTotal As Decimal
    Private mdecCol3GroupTotal As Decimal
    Private mdecCol2GroupTotal As Decimal
    Private mdecCol1GroupTotal As Decimal

    ''' <summary>
    ''' Liability totals captured in the Liabilities group footer and used only in
    ''' ReportFooter_Format.
    ''' </summary>
    Private mdecLiabilityTotal5 As Decimal
    Private mdecLiabilityTotal4 As Decimal
    Private mdecLiabilityTotal3 As Decimal
    Private mdecLiabilityTotal2 As Decimal
    Private mdecLiabilityTotal1 As Decimal

    ''' <summary>
    ''' Equity totals captured in the footer of any non-asset, non-liability group.
    ''' </summary>
    Private mdecEquityTotal5 As Decimal
    Private mdecEquityTotal4 As Decimal
    Private mdecEquityTotal3 As Decimal
    Private mdecEquityTotal2 As Decimal
    Private mdecEquityTotal1 As Decimal
    ''' <summary>
    ''' This is the report name handed to the header subreport. It is set through IsSummary.
    ''' </summary>
    Private mstrTitle As String
    ''' <summary>
    ''' This is the subtitle passed to the header subreport as its single data row. It is set
    ''' through RateType.
    ''' </summary>
    Private mstrTitleDepreciation As String
#End Region

#Region "PUBLIC PROPERTIES"
    ''' <summary>
    ''' Set this before the report runs. ReportHeader_Format reads the title it chooses, and the
    ''' title stays Nothing if this is never set.
    ''' </summary>
    Public WriteOnly Property IsSummary As Boolean
        Set(value As Boolean)
            ' The flag only chooses between two message ids. Both are read through
            ' utlMsg.GetString with empty extra arguments.
            If value Then
                mstrTitle = utlMsg.GetString(utlMsgBase.Reports.RptBalanceSummary, "", "", "")
            Else
                mstrTitle = utlMsg.GetString(utlMsgBase.Reports.RptBalanceDetail, "", "", "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like IsSummary, this must be set before ReportHeader_Format runs; otherwise the subtitle row
    ''' carries Nothing.
    ''' </summary>
    Public WriteOnly Property RateType As String
        Set(value As String)
            ' Only "M" and "U" pick their own subtitle. Any other value, including Nothing, gets
            ' the government-departments subtitle.
            Select Case value
                Case "M"
                    mstrTitleDepreciation = utlMsg.GetString(utlMsgBase.Reports.RptMaxCRA, "", "", "")
                Case "U"
                    mstrTitleDepreciation = utlMsg.GetString(utlMsgBase.Reports.RptUserDep, "", "", "")
                Case Else
                    mstrTitleDepreciation = utlMsg.GetString(utlMsgBase.Reports.RptNoDepCalc, "", "", "")
            End Select
        End Set
    End Property
#End Region

#Region "CONSTRUCTOR"
    ''' <summary>
    ''' The fiscal year lookup runs before InitializeComponent. The designer code never reads
    ''' mdteCurrentFiscalYearEnd, so swapping the two steps would not change the layout.
    ''' </summary>
    Public Sub New()

        ' The fiscal year end is read once, when the report is built. It drives both the column
        ' headings and the history links, so a later change to the current fiscal year does not
        ' reach an existing instance.
        mdteCurrentFiscalYearEnd = mgrGXBusinessInformation.Settings().GetCurrentFiscalYear().FiscalYearEnd

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' This runs at ReportStart, before any section formats, so the replaced texts apply from the
    ''' first page onward. Note that the Description label gets the same word in both languages.
    ''' </summary>
    Private Sub SetGuiStrings()
        ' The English text comes from the designer defaults, so only the non-English case needs
        ' replacing.
        If Not prxLanguage.IsEnglish() Then
            lblReportFooter.Text = "TOTAL PASSIF ET AVOIR"
            lblDescription.Text = "Description"
            Label2.Text = "J'atteste que tous les renseignements à mon sujet dans la présente demande sont exacts et reflètent fidèlement ma situation financiére."
            Label3.Text = "Signature_________________ Date________________"
        End If
    End Sub

    ''' <summary>
    ''' The hidden fields are created at report start so the group header, detail and footer
    ''' handlers can read category, class code and account number for each row.
    ''' </summary>
    Private Sub SetDataFields()
        ' This groups the rows by the Category column. A new group header and footer pair starts
        ' whenever the category changes from one row to the next, so the data should arrive
        ' ordered by category.
        utlReport.SetGroupHeader(GroupHeader, clsLinqBalanceSheet.enmCols.Category)
        ' The category field lives in the group header. GroupFooter_Format still reads it to
        ' choose the footer text and to decide which totals to keep.
        mtxtAcctCategory = utlReport.CreateHiddenField(GroupHeader, clsLinqBalanceSheet.enmCols.Category, "")
        utlReport.SetField(lblDescription, clsLinqBalanceSheet.enmCols.Description, "")
        mtxtAccountNumber = utlReport.CreateHiddenField(Detail, clsLinqBalanceSheet.enmCols.AccountNumber, "")
        mtxtAcctClassCode = utlReport.CreateHiddenField(Detail, clsLinqBalanceSheet.enmCols.ClassCode, "")
        ' The bound detail cells pass True as the last argument, while the unbound sums and totals
        ' below pass False.
        utlReport.SetFieldCurrency(txtCol5, clsLinqBalanceSheet.enmCols.Col5, True, True)
        utlReport.SetFieldCurrency(txtCol4, clsLinqBalanceSheet.enmCols.Col4, True, True)
        utlReport.SetFieldCurrency(txtCol3, clsLinqBalanceSheet.enmCols.Col3, True, True)
        utlReport.SetFieldCurrency(txtCol2, clsLinqBalanceSheet.enmCols.Col2, True, True)
        utlReport.SetFieldCurrency(txtCol1, clsLinqBalanceSheet.enmCols.Col1, True, True)
        ' Sums and totals have no bound field. Their values are set in code in the footer
        ' handlers.
        utlReport.SetFieldCurrency(txtSums5, Nothing, True, False)
        utlReport.SetFieldCurrency(txtSums4, Nothing, True, False)
        utlReport.SetFieldCurrency(txtSums3, Nothing, True, False)
        utlReport.SetFieldCurrency(txtSums2, Nothing, True, False)
        utlReport.SetFieldCurrency(txtSums1, Nothing, True, False)
        utlReport.SetFieldCurrency(txtTotal5, Nothing, True, False)
        utlReport.SetFieldCurrency(txtTotal4, Nothing, True, False)
        utlReport.SetFieldCurrency(txtTotal3, Nothing, True, False)
        utlReport.SetFieldCurrency(txtTotal2, Nothing, True, False)
        utlReport.SetFieldCurrency(txtTotal1, Nothing, True, False)
    End Sub

    ''' <summary>
    ''' Labels are translated first, then the fields are bound. Both steps must finish before the
    ''' first Format event, because the group and detail handlers read the hidden fields created
    ''' here.
    ''' </summary>
    Private Sub BalanceReport_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        SetGuiStrings()
        SetDataFields()
    End Sub

    ''' <summary>
    ''' Col5 is the current fiscal year and Col1 is four years earlier. For a fiscal year end in
    ''' 2024, the headings read 2024, 2023, 2022, 2021, 2020 from left to right.
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' The page header formats on every page, so every page repeats the same headings. For a
        ' fiscal year end in year Y, Col5 shows Y and Col1 shows Y-4.
        With mdteCurrentFiscalYearEnd
            lblCol5.Value = .Year
            lblCol4.Value = .Year - 1
            lblCol3.Value = .Year - 2
            lblCol2.Value = .Year - 3
            lblCol1.Value = .Year - 4
        End With
    End Sub

    ''' <summary>
    ''' Runs before each group's detail rows. It picks the title from the category and zeroes the
    ''' running column totals, so each group's sum starts fresh.
    ''' </summary>
    Private Sub GroupHeader_Format(sender As Object, e As EventArgs) Handles GroupHeader.Format
        ' Any category other than Assets or Liabilities gets the equity title. GroupFooter_Format
        ' uses the same rule to store equity totals, so the two Select blocks must be kept in
        ' step.
        Select Case CType(mtxtAcctCategory.AsInteger(3), mgrGXStatic.genmAccountCategory)
            Case mgrGXStatic.genmAccountCategory.Assets
                lblGroupTitle.Text = utlMsg.GetString(utlMsgBase.Reports.RptAssets1, "", "", "")
            Case mgrGXStatic.genmAccountCategory.Liabilities
                lblGroupTitle.Text = utlMsg.GetString(utlMsgBase.Reports.RptLiabilities1, "", "", "")
            Case Else
                lblGroupTitle.Text = utlMsg.GetString(utlMsgBase.Reports.RptEquity1, "", "", "")
        End Select

        ' Initialize totals
        mdecCol5GroupTotal = 0
        mdecCol4GroupTotal = 0
        mdecCol3GroupTotal = 0
        mdecCol2GroupTotal = 0
        mdecCol1GroupTotal = 0
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' The description is indented by class code: 4 spaces for H and T, 8 for D and P, and 12
        ' for every other code.
        Select Case mtxtAcctClassCode.AsString()
            ' For example, a D row with description Cash prints with 8 leading spaces. An S row
            ' falls to Case Else and gets 12.
            Case "H", "T"
                lblDescription.Text = "    " & lblDescription.Text
            Case "D", "P"
                lblDescription.Text = "        " & lblDescription.Text
            Case Else
                lblDescription.Text = "            " & lblDescription.Text
        End Select

        ' The rule above the amounts appears only on T rows.
        lblColLine5.Visible = (mtxtAcctClassCode.AsString() = "T")
        lblColLine4.Visible = (mtxtAcctClassCode.AsString() = "T")
        lblColLine3.Visible = (mtxtAcctClassCode.AsString() = "T")
        lblColLine2.Visible = (mtxtAcctClassCode.AsString() = "T")
        lblColLine1.Visible = (mtxtAcctClassCode.AsString() = "T")

        ' Only D, S and P rows add into the group totals. H, T and any other class code are shown
        ' but never summed.
        Select Case mtxtAcctClassCode.AsString()
            ' For example, rows H, D 100, S 250 and T 350 in Col5 leave the Col5 group total at
            ' 350, because only the D and S amounts are added.
            Case "D", "S", "P"
                mdecCol5GroupTotal += txtCol5.AsDecimal(0D)
                mdecCol4GroupTotal += txtCol4.AsDecimal(0D)
                mdecCol3GroupTotal += txtCol3.AsDecimal(0D)
                mdecCol2GroupTotal += txtCol2.AsDecimal(0D)
                mdecCol1GroupTotal += txtCol1.AsDecimal(0D)
        End Select

    End Sub
    Private Sub GroupFooter_Format(sender As Object, e As EventArgs) Handles GroupFooter.Format
        ' The footer controls are reused for every group, so all five rules are hidden first.
        ' Without this, the Assets rules would stay visible on the next group's footer.
        lblAssetLine5.Visible = False
        lblAssetLine4.Visible = False
        lblAssetLine3.Visible = False
        lblAssetLine2.Visible = False
        lblAssetLine1.Visible = False

        ' Assets get the double rule under their totals. Liabilities and every other category are
        ' copied into the member totals for the report footer instead.
        Select Case CType(mtxtAcctCategory.AsInteger(3), mgrGXStatic.genmAccountCategory)
            Case mgrGXStatic.genmAccountCategory.Assets
                lblGroupFooter.Text = utlMsg.GetString(utlMsgBase.Reports.RptTotalAssets2, "", "", "")

                lblAssetLine5.Visible = True
                lblAssetLine4.Visible = True
                lblAssetLine3.Visible = True
                lblAssetLine2.Visible = True
                lblAssetLine1.Visible = True
            Case mgrGXStatic.genmAccountCategory.Liabilities
                lblGroupFooter.Text = utlMsg.GetString(utlMsgBase.Reports.RptTotalLiab, "", "", "")

                ' If more than one Liabilities group appears, each footer overwrites these values,
                ' so the report footer sees only the last group's totals.
                mdecLiabilityTotal5 = mdecCol5GroupTotal
                mdecLiabilityTotal4 = mdecCol4GroupTotal
                mdecLiabilityTotal3 = mdecCol3GroupTotal
                mdecLiabilityTotal2 = mdecCol2GroupTotal
                mdecLiabilityTotal1 = mdecCol1GroupTotal
            ' Any category other than Assets or Liabilities is stored as equity. If several such
            ' groups appear, the last one's totals are the ones kept.
            Case Else
                lblGroupFooter.Text = utlMsg.GetString(utlMsgBase.Reports.RptTotalEquity, "", "", "")

                mdecEquityTotal5 = mdecCol5GroupTotal
                mdecEquityTotal4 = mdecCol4GroupTotal
                mdecEquityTotal3 = mdecCol3GroupTotal
                mdecEquityTotal2 = mdecCol2GroupTotal
                mdecEquityTotal1 = mdecCol1GroupTotal
        End Select

        ' The sums print for every group, including Assets, even though the Assets totals are
        ' never kept for the report footer.
        txtSums5.Value = mdecCol5GroupTotal
        txtSums4.Value = mdecCol4GroupTotal
        txtSums3.Value = mdecCol3GroupTotal
        txtSums2.Value = mdecCol2GroupTotal
        txtSums1.Value = mdecCol1GroupTotal

    End Sub

    ''' <summary>
    ''' The combined line is liabilities plus equity; assets are not included. For example,
    ''' liabilities of 120,000 and equity of 80,000 print 200,000. A group that never appears leaves
    ''' its totals at 0.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' The report footer formats after every group footer, so the captured liability and equity
        ' values are final when this runs. The addition is done in Decimal, so no float rounding
        ' enters.
        txtTotal5.Value = mdecLiabilityTotal5 + mdecEquityTotal5
        txtTotal4.Value = mdecLiabilityTotal4 + mdecEquityTotal4
        txtTotal3.Value = mdecLiabilityTotal3 + mdecEquityTotal3
        txtTotal2.Value = mdecLiabilityTotal2 + mdecEquityTotal2
        txtTotal1.Value = mdecLiabilityTotal1 + mdecEquityTotal1
    End Sub

    ''' <summary>
    ''' This runs before each detail row prints, after Detail_Format has run. Each link is the
    ''' drill-down type converted to its numeric string, then ";" and the account number as an
    ''' integer, with a date added for prior years.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        ' Any row with an empty account number, or any run with drill-downs off, clears every
        ' link. The controls are reused for each row, so a link left from the previous row would
        ' otherwise carry over.
        If mtxtAccountNumber.Text.Trim.Length > 0 And utlReport.ShowDrillDowns Then
            ' Only nonzero cells get a link. The current-year cell and the description link to the
            ' balance sheet report type with just the account number.
            If CDec(txtCol5.Value) <> 0 Then
                ' The description and the current-year cell share one link. When Col5 is zero,
                ' both lose their link even if other years hold amounts.
                lblDescription.HyperLink = CType(glbConstants.genmDrilldownReportType.GL, String) _
                                            & ";" & CType(mtxtAccountNumber.AsInteger(0), String)
                txtCol5.HyperLink = CType(glbConstants.genmDrilldownReportType.GL, String) _
                                            & ";" & CType(mtxtAccountNumber.AsInteger(0), String)
            Else
                lblDescription.HyperLink = String.Empty
                txtCol5.HyperLink = String.Empty
            End If

            ' Prior-year cells link to account history. The link adds the current fiscal year end
            ' shifted back one year per column: Col4 is -1 year, down to Col1 at -4 years.
            If CDec(txtCol4.Value) <> 0 Then
                ' The date part uses ToString with the current culture, so the link text follows
                ' the machine's date format. AddYears moves a Feb 29 year end to Feb 28 in
                ' non-leap years.
                txtCol4.HyperLink = CType(glbConstants.genmDrilldownReportType.GLByDate, String) _
                                        & ";" & CType(mtxtAccountNumber.AsInteger(0), String) _
                                        & ";" & mdteCurrentFiscalYearEnd.AddYears(-1).ToString()
            Else
                txtCol4.HyperLink = String.Empty
            End If

            If CDec(txtCol3.Value) <> 0 Then
                txtCol3.HyperLink = CType(glbConstants.genmDrilldownReportType.GLByDate, String) _
                                        & ";" & CType(mtxtAccountNumber.AsInteger(0), String) _
                                        & ";" & mdteCurrentFiscalYearEnd.AddYears(-2).ToString()
            Else
                txtCol3.HyperLink = String.Empty
            End If

            If CDec(txtCol2.Value) <> 0 Then
                txtCol2.HyperLink = CType(glbConstants.genmDrilldownReportType.GLByDate, String) _
                                        & ";" & CType(mtxtAccountNumber.AsInteger(0), String) _
                                        & ";" & mdteCurrentFiscalYearEnd.AddYears(-3).ToString()
            Else
                txtCol2.HyperLink = String.Empty
            End If

            If CDec(txtCol1.Value) <> 0 Then
                txtCol1.HyperLink = CType(glbConstants.genmDrilldownReportType.GLByDate, String) _
                                        & ";" & CType(mtxtAccountNumber.AsInteger(0), String) _
                                        & ";" & mdteCurrentFiscalYearEnd.AddYears(-4).ToString()
            Else
                txtCol1.HyperLink = String.Empty
            End If
        Else
            ' This branch clears all six links in one pass, including cells whose amounts are
            ' nonzero.
            lblDescription.HyperLink = String.Empty
            txtCol5.HyperLink = String.Empty
            txtCol4.HyperLink = String.Empty
            txtCol3.HyperLink = String.Empty
            txtCol2.HyperLink = String.Empty
            txtCol1.HyperLink = String.Empty
        End If


    End Sub

#Region "Interface Methods"
    ''' <summary>
    ''' MemberwiseClone is a shallow copy, so the clone shares this instance's sections and
    ''' controls.
    ''' </summary>
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' Value fields such as the running totals, titles and fiscal year end are copied as they
        ' stand when the clone is made.
        Return CType(Me.MemberwiseClone, rptBalance5Year)
    End Function
    ''' <summary>
    ''' This is the page document the report produces when it runs.
    ''' </summary>
    Public ReadOnly Property agxDocument As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Me.Document
        End Get
    End Property
    ''' <summary>
    ''' Running the report fires ReportStart and then the Format and BeforePrint handlers above,
    ''' section by section.
    ''' </summary>
    Public Sub agxRun() Implements IAEActiveReport.agxRun
        Me.Run()
    End Sub
    Public ReadOnly Property agxState As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return Me.State
        End Get
    End Property
    ''' <summary>
    ''' The source is expected to supply the clsLinqBalanceSheet columns bound in SetDataFields. It
    ''' must be set before agxRun.
    ''' </summary>
    Public Property agxDataSource As Object Implements IAEActiveReport.agxDataSource
        Set(value As Object)
            Me.DataSource = value
        End Set
        Get
            Return Me.DataSource
        End Get
    End Property
#End Region

#End Region

    ''' <summary>
    ''' A report header formats once per run, so each run builds one fresh subreport rather than
    ''' reusing the one from the last run.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        ' A new header subreport is built each time the header formats. Its width follows this
        ' report's print width so the header spans the same 10 inches.
        Dim subRPT As New rptCommonHeaderSubReport
        subRPT.ReportName = mstrTitle
        ' MyBase.PrintWidth is the 10 inches set in InitializeComponent.
        subRPT.PrintWidth = MyBase.PrintWidth
        ' The subtitle chosen by RateType is passed as the subreport's only data row.
        subRPT.agxDataSource = New clsLinqStringList() {New clsLinqStringList(mstrTitleDepreciation)}

        subHeader.Report = subRPT
    End Sub

    ''' <summary>
    ''' This is a second ReportStart handler, separate from BalanceReport_ReportStart. It hands the
    ''' page-footer controls and the 10-inch print width to utlReport.SetReportFooter.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        utlReport.SetReportFooter(Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter, MyBase.PrintWidth)
    End Sub

End Class
