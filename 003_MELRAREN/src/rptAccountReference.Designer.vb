Partial Class rptAccountReference
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAccountReference))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtCol3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol2Detail = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol1Detail = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblCol1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCol2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCol3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCol4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSection = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.txtCol3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol2Detail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol1Detail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtCol3, Me.txtCol4, Me.txtCol2Detail, Me.txtCol1Detail})
        Me.Detail.Height = 0.1666667!
        Me.Detail.Name = "Detail"
        '
        'txtCol3
        '
        Me.txtCol3.CanGrow = False
        Me.txtCol3.Height = 0.1614173!
        Me.txtCol3.Left = 3.826!
        Me.txtCol3.Name = "txtCol3"
        Me.txtCol3.Style = "font-family: Arial; font-size: 8pt; white-space: nowrap"
        Me.txtCol3.Text = "Col3"
        Me.txtCol3.Top = 0.0!
        Me.txtCol3.Width = 1.16!
        '
        'txtCol4
        '
        Me.txtCol4.CanGrow = False
        Me.txtCol4.Height = 0.1614173!
        Me.txtCol4.Left = 5.042!
        Me.txtCol4.Name = "txtCol4"
        Me.txtCol4.Style = "font-family: Arial; font-size: 8pt; white-space: inherit"
        Me.txtCol4.Text = "Col4"
        Me.txtCol4.Top = 0.0!
        Me.txtCol4.Width = 2.851!
        '
        'txtCol2Detail
        '
        Me.txtCol2Detail.Height = 0.1614173!
        Me.txtCol2Detail.Left = 0.812!
        Me.txtCol2Detail.Name = "txtCol2Detail"
        Me.txtCol2Detail.Style = "font-family: Arial; font-size: 8pt; white-space: inherit"
        Me.txtCol2Detail.Text = "Col2"
        Me.txtCol2Detail.Top = 0.005!
        Me.txtCol2Detail.Width = 2.928!
        '
        'txtCol1Detail
        '
        Me.txtCol1Detail.CanGrow = False
        Me.txtCol1Detail.Height = 0.1614173!
        Me.txtCol1Detail.Left = 0.0!
        Me.txtCol1Detail.Name = "txtCol1Detail"
        Me.txtCol1Detail.Style = "font-family: Arial; font-size: 8pt; white-space: nowrap"
        Me.txtCol1Detail.Text = "Col1"
        Me.txtCol1Detail.Top = 0.005!
        Me.txtCol1Detail.Width = 0.8120077!
        '
        'txtCol1
        '
        Me.txtCol1.CanGrow = False
        Me.txtCol1.Height = 0.1614173!
        Me.txtCol1.Left = 0.0!
        Me.txtCol1.Name = "txtCol1"
        Me.txtCol1.Style = "font-family: Arial; font-size: 8pt; white-space: nowrap"
        Me.txtCol1.Text = "Col1"
        Me.txtCol1.Top = 0.01!
        Me.txtCol1.Width = 0.8120077!
        '
        'txtCol2
        '
        Me.txtCol2.Height = 0.1614173!
        Me.txtCol2.Left = 0.837!
        Me.txtCol2.Name = "txtCol2"
        Me.txtCol2.Style = "font-family: Arial; font-size: 8pt; white-space: inherit"
        Me.txtCol2.Text = "Col2"
        Me.txtCol2.Top = 0.01!
        Me.txtCol2.Width = 2.928!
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
        Me.subHeader.Left = 0.006999999!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0.0!
        Me.subHeader.Width = 7.937!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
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
        Me.ReportInfo1.Left = 1.246!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9pt"
        Me.ReportInfo1.Top = 0.19!
        Me.ReportInfo1.Width = 1.0!
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875!
        Me.txtReportDate.Left = 0.006999969!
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
        Me.rtfFooter.Left = 0.006999969!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0.0!
        Me.rtfFooter.Width = 2.224!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCol1, Me.lblCol2, Me.lblCol3, Me.lblCol4, Me.Line1, Me.Line2, Me.lblSection})
        Me.GroupHeader1.Height = 0.5416667!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblCol1
        '
        Me.lblCol1.Height = 0.3292323!
        Me.lblCol1.HyperLink = Nothing
        Me.lblCol1.Left = 0.006944444!
        Me.lblCol1.Name = "lblCol1"
        Me.lblCol1.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; vertical-align: bottom; w" &
    "hite-space: inherit"
        Me.lblCol1.Text = "Col1"
        Me.lblCol1.Top = 0.1875!
        Me.lblCol1.Width = 0.780457!
        '
        'lblCol2
        '
        Me.lblCol2.Height = 0.2!
        Me.lblCol2.HyperLink = Nothing
        Me.lblCol2.Left = 0.8366139!
        Me.lblCol2.Name = "lblCol2"
        Me.lblCol2.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; vertical-align: bottom"
        Me.lblCol2.Text = "Col2"
        Me.lblCol2.Top = 0.3198819!
        Me.lblCol2.Width = 2.92815!
        '
        'lblCol3
        '
        Me.lblCol3.Height = 0.329!
        Me.lblCol3.HyperLink = Nothing
        Me.lblCol3.Left = 3.826!
        Me.lblCol3.Name = "lblCol3"
        Me.lblCol3.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; vertical-align: bottom; w" &
    "hite-space: nowrap"
        Me.lblCol3.Text = "Col3"
        Me.lblCol3.Top = 0.1875!
        Me.lblCol3.Width = 1.16!
        '
        'lblCol4
        '
        Me.lblCol4.Height = 0.1875!
        Me.lblCol4.HyperLink = Nothing
        Me.lblCol4.Left = 5.042!
        Me.lblCol4.Name = "lblCol4"
        Me.lblCol4.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; vertical-align: bottom"
        Me.lblCol4.Text = "Col4"
        Me.lblCol4.Top = 0.312!
        Me.lblCol4.Width = 2.851!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.006944444!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.5236768!
        Me.Line1.Width = 7.9375!
        Me.Line1.X1 = 0.006944444!
        Me.Line1.X2 = 7.944445!
        Me.Line1.Y1 = 0.5236768!
        Me.Line1.Y2 = 0.5236768!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.006944444!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.1791885!
        Me.Line2.Width = 7.939632!
        Me.Line2.X1 = 0.006944444!
        Me.Line2.X2 = 7.946577!
        Me.Line2.Y1 = 0.1791885!
        Me.Line2.Y2 = 0.1791885!
        '
        'lblSection
        '
        Me.lblSection.Height = 0.1722441!
        Me.lblSection.HyperLink = Nothing
        Me.lblSection.Left = 0.0!
        Me.lblSection.Name = "lblSection"
        Me.lblSection.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold"
        Me.lblSection.Text = "Section"
        Me.lblSection.Top = 0.0!
        Me.lblSection.Width = 3.75!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.1666667!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtCol1, Me.txtCol2})
        Me.GroupHeader2.Height = 0.1670839!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'GroupFooter2
        '
        Me.GroupFooter2.CanShrink = True
        Me.GroupFooter2.Height = 0.0!
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'rptAccountReference
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.3034722!
        Me.PageSettings.Margins.Left = 0.2638889!
        Me.PageSettings.Margins.Right = 0.2638889!
        Me.PageSettings.Margins.Top = 0.2638889!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.96875!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-" &
            "size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtCol3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol2Detail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol1Detail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
End Class
