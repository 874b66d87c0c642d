<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptBudget
    Inherits GrapeCity.ActiveReports.SectionReport

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the component designer
    'It can be modified using the component designer. Do not modify it
    'using the code editor.
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptBudget))
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblBudget = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDifference = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPercent = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblActual = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtActual = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBudget = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBudgetPercent = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBudgetDifference = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBudgetDifferenceWord = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.txtBudgetSection = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtBudgetSub = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtActualSub = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBudgetPercentSub = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBudgetDifferenceSub = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBudgetDifferenceWordSub = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalSub = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.txtBudgetGrand = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtActualGrand = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblNetIncome = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBudgetPercentGrand = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBudgetDifferenceGrand = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBudgetDifferenceWordGrand = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblBudget, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDifference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblActual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtActual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBudget, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBudgetPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBudgetDifference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBudgetDifferenceWord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBudgetSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBudgetSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtActualSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBudgetPercentSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBudgetDifferenceSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBudgetDifferenceWordSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBudgetGrand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtActualGrand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBudgetPercentGrand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBudgetDifferenceGrand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBudgetDifferenceWordGrand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblBudget, Me.lblDifference, Me.lblPercent, Me.lblActual})
        Me.PageHeader1.Height = 0.43575!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'lblBudget
        '
        Me.lblBudget.Height = 0.2!
        Me.lblBudget.HyperLink = Nothing
        Me.lblBudget.Left = 3.804!
        Me.lblBudget.Name = "lblBudget"
        Me.lblBudget.Style = "font-size: 9pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblBudget.Text = "Budget"
        Me.lblBudget.Top = 0.173!
        Me.lblBudget.Width = 1.0!
        '
        'lblDifference
        '
        Me.lblDifference.Height = 0.2!
        Me.lblDifference.HyperLink = Nothing
        Me.lblDifference.Left = 5.869!
        Me.lblDifference.Name = "lblDifference"
        Me.lblDifference.Style = "font-size: 9pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblDifference.Text = "Difference"
        Me.lblDifference.Top = 0.173!
        Me.lblDifference.Width = 1.0!
        '
        'lblPercent
        '
        Me.lblPercent.Height = 0.2!
        Me.lblPercent.HyperLink = Nothing
        Me.lblPercent.Left = 4.836!
        Me.lblPercent.Name = "lblPercent"
        Me.lblPercent.Style = "font-size: 9pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblPercent.Text = "Percent (%)"
        Me.lblPercent.Top = 0.173!
        Me.lblPercent.Width = 1.0!
        '
        'lblActual
        '
        Me.lblActual.Height = 0.2!
        Me.lblActual.HyperLink = Nothing
        Me.lblActual.Left = 2.772!
        Me.lblActual.Name = "lblActual"
        Me.lblActual.Style = "font-size: 9pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblActual.Text = "Actual "
        Me.lblActual.Top = 0.173!
        Me.lblActual.Width = 1.0!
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
        Me.subHeader.Width = 7.5!
        '
        'Detail1
        '
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDescription, Me.txtActual, Me.txtBudget, Me.txtBudgetPercent, Me.txtBudgetDifference, Me.txtBudgetDifferenceWord})
        Me.Detail1.Height = 0.2291667!
        Me.Detail1.Name = "Detail1"
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.2234173!
        Me.txtDescription.Left = 0.0!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-family: Arial; font-size: 9pt; white-space: nowrap; ddo-char-set: 1; ddo-wr" &
    "ap-mode: nowrap"
        Me.txtDescription.Text = "Col1"
        Me.txtDescription.Top = 0.0!
        Me.txtDescription.Width = 2.75!
        '
        'txtActual
        '
        Me.txtActual.CanGrow = False
        Me.txtActual.Height = 0.223!
        Me.txtActual.Left = 2.772!
        Me.txtActual.Name = "txtActual"
        Me.txtActual.OutputFormat = resources.GetString("txtActual.OutputFormat")
        Me.txtActual.Style = "font-family: Arial; font-size: 9pt; text-align: right; white-space: nowrap; ddo-c" &
    "har-set: 1"
        Me.txtActual.Text = "Col1"
        Me.txtActual.Top = 1.490117E-07!
        Me.txtActual.Width = 1.0!
        '
        'txtBudget
        '
        Me.txtBudget.CanGrow = False
        Me.txtBudget.Height = 0.223!
        Me.txtBudget.Left = 3.804!
        Me.txtBudget.Name = "txtBudget"
        Me.txtBudget.OutputFormat = resources.GetString("txtBudget.OutputFormat")
        Me.txtBudget.Style = "font-family: Arial; font-size: 9pt; text-align: right; white-space: nowrap; ddo-c" &
    "har-set: 1"
        Me.txtBudget.Text = "Col1"
        Me.txtBudget.Top = 1.490117E-07!
        Me.txtBudget.Width = 1.0!
        '
        'txtBudgetPercent
        '
        Me.txtBudgetPercent.CanGrow = False
        Me.txtBudgetPercent.Height = 0.223!
        Me.txtBudgetPercent.Left = 4.836!
        Me.txtBudgetPercent.Name = "txtBudgetPercent"
        Me.txtBudgetPercent.OutputFormat = resources.GetString("txtBudgetPercent.OutputFormat")
        Me.txtBudgetPercent.Style = "font-family: Arial; font-size: 9pt; text-align: right; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.txtBudgetPercent.Text = "Col1"
        Me.txtBudgetPercent.Top = 1.490117E-07!
        Me.txtBudgetPercent.Width = 1.0!
        '
        'txtBudgetDifference
        '
        Me.txtBudgetDifference.CanGrow = False
        Me.txtBudgetDifference.Height = 0.223!
        Me.txtBudgetDifference.Left = 5.869!
        Me.txtBudgetDifference.Name = "txtBudgetDifference"
        Me.txtBudgetDifference.OutputFormat = resources.GetString("txtBudgetDifference.OutputFormat")
        Me.txtBudgetDifference.Style = "font-family: Arial; font-size: 9pt; text-align: right; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.txtBudgetDifference.Text = "Col1"
        Me.txtBudgetDifference.Top = 1.341105E-07!
        Me.txtBudgetDifference.Width = 1.0!
        '
        'txtBudgetDifferenceWord
        '
        Me.txtBudgetDifferenceWord.CanGrow = False
        Me.txtBudgetDifferenceWord.Height = 0.223!
        Me.txtBudgetDifferenceWord.Left = 6.929!
        Me.txtBudgetDifferenceWord.Name = "txtBudgetDifferenceWord"
        Me.txtBudgetDifferenceWord.OutputFormat = resources.GetString("txtBudgetDifferenceWord.OutputFormat")
        Me.txtBudgetDifferenceWord.Style = "font-family: Arial; font-size: 9pt; text-align: left; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.txtBudgetDifferenceWord.Text = "Col1"
        Me.txtBudgetDifferenceWord.Top = 0.0!
        Me.txtBudgetDifferenceWord.Width = 0.551!
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter1.Height = 0.378!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Height = 0.188!
        Me.ReportInfo1.Left = 1.239!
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
        Me.rtfFooter.Left = 0!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 1.490116E-08!
        Me.rtfFooter.Width = 7.5!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtBudgetSection})
        Me.GroupHeader1.Height = 0.375!
        Me.GroupHeader1.KeepTogether = True
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'txtBudgetSection
        '
        Me.txtBudgetSection.CanGrow = False
        Me.txtBudgetSection.Height = 0.262!
        Me.txtBudgetSection.Left = 0.0!
        Me.txtBudgetSection.Name = "txtBudgetSection"
        Me.txtBudgetSection.Style = "font-family: Arial; font-size: 11.25pt; font-weight: bold; vertical-align: middl" &
    "e; white-space: nowrap; ddo-char-set: 0"
        Me.txtBudgetSection.Text = "Col1"
        Me.txtBudgetSection.Top = 0.061!
        Me.txtBudgetSection.Width = 2.75!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtBudgetSub, Me.txtActualSub, Me.txtBudgetPercentSub, Me.txtBudgetDifferenceSub, Me.txtBudgetDifferenceWordSub, Me.txtTotalSub})
        Me.GroupFooter1.Height = 0.40625!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'txtBudgetSub
        '
        Me.txtBudgetSub.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBudgetSub.CanGrow = False
        Me.txtBudgetSub.Height = 0.223!
        Me.txtBudgetSub.Left = 3.804!
        Me.txtBudgetSub.Name = "txtBudgetSub"
        Me.txtBudgetSub.OutputFormat = resources.GetString("txtBudgetSub.OutputFormat")
        Me.txtBudgetSub.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; text-align: right; white-" &
    "space: nowrap; ddo-char-set: 0"
        Me.txtBudgetSub.Text = "Col1"
        Me.txtBudgetSub.Top = 1.490117E-07!
        Me.txtBudgetSub.Width = 1.0!
        '
        'txtActualSub
        '
        Me.txtActualSub.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtActualSub.CanGrow = False
        Me.txtActualSub.Height = 0.223!
        Me.txtActualSub.Left = 2.772!
        Me.txtActualSub.Name = "txtActualSub"
        Me.txtActualSub.OutputFormat = resources.GetString("txtActualSub.OutputFormat")
        Me.txtActualSub.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; text-align: right; white-" &
    "space: nowrap; ddo-char-set: 0"
        Me.txtActualSub.Text = "Col1"
        Me.txtActualSub.Top = 1.490117E-07!
        Me.txtActualSub.Width = 1.0!
        '
        'txtBudgetPercentSub
        '
        Me.txtBudgetPercentSub.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBudgetPercentSub.CanGrow = False
        Me.txtBudgetPercentSub.Height = 0.223!
        Me.txtBudgetPercentSub.Left = 4.836!
        Me.txtBudgetPercentSub.Name = "txtBudgetPercentSub"
        Me.txtBudgetPercentSub.OutputFormat = resources.GetString("txtBudgetPercentSub.OutputFormat")
        Me.txtBudgetPercentSub.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; text-align: right; white-" &
    "space: nowrap; ddo-char-set: 0"
        Me.txtBudgetPercentSub.Text = "Col1"
        Me.txtBudgetPercentSub.Top = 2.980232E-08!
        Me.txtBudgetPercentSub.Width = 1.0!
        '
        'txtBudgetDifferenceSub
        '
        Me.txtBudgetDifferenceSub.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBudgetDifferenceSub.CanGrow = False
        Me.txtBudgetDifferenceSub.Height = 0.223!
        Me.txtBudgetDifferenceSub.Left = 5.869001!
        Me.txtBudgetDifferenceSub.Name = "txtBudgetDifferenceSub"
        Me.txtBudgetDifferenceSub.OutputFormat = resources.GetString("txtBudgetDifferenceSub.OutputFormat")
        Me.txtBudgetDifferenceSub.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; text-align: right; white-" &
    "space: nowrap; ddo-char-set: 0"
        Me.txtBudgetDifferenceSub.Text = "Col1"
        Me.txtBudgetDifferenceSub.Top = 1.490116E-08!
        Me.txtBudgetDifferenceSub.Width = 1.0!
        '
        'txtBudgetDifferenceWordSub
        '
        Me.txtBudgetDifferenceWordSub.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBudgetDifferenceWordSub.CanGrow = False
        Me.txtBudgetDifferenceWordSub.Height = 0.223!
        Me.txtBudgetDifferenceWordSub.Left = 6.929!
        Me.txtBudgetDifferenceWordSub.Name = "txtBudgetDifferenceWordSub"
        Me.txtBudgetDifferenceWordSub.OutputFormat = resources.GetString("txtBudgetDifferenceWordSub.OutputFormat")
        Me.txtBudgetDifferenceWordSub.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; text-align: left; white-s" &
    "pace: nowrap; ddo-char-set: 0"
        Me.txtBudgetDifferenceWordSub.Text = "Col1"
        Me.txtBudgetDifferenceWordSub.Top = 0.0!
        Me.txtBudgetDifferenceWordSub.Width = 0.551!
        '
        'txtTotalSub
        '
        Me.txtTotalSub.CanGrow = False
        Me.txtTotalSub.Height = 0.2234173!
        Me.txtTotalSub.Left = 0.0!
        Me.txtTotalSub.Name = "txtTotalSub"
        Me.txtTotalSub.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; white-space: nowrap; ddo-c" &
    "har-set: 0"
        Me.txtTotalSub.Text = "Col1"
        Me.txtTotalSub.Top = 0.0!
        Me.txtTotalSub.Width = 2.75!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader1.Height = 1.0!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtBudgetGrand, Me.txtActualGrand, Me.lblNetIncome, Me.txtBudgetPercentGrand, Me.txtBudgetDifferenceGrand, Me.txtBudgetDifferenceWordGrand})
        Me.ReportFooter1.Height = 0.4270833!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'txtBudgetGrand
        '
        Me.txtBudgetGrand.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBudgetGrand.CanGrow = False
        Me.txtBudgetGrand.Height = 0.223!
        Me.txtBudgetGrand.Left = 3.804!
        Me.txtBudgetGrand.Name = "txtBudgetGrand"
        Me.txtBudgetGrand.OutputFormat = resources.GetString("txtBudgetGrand.OutputFormat")
        Me.txtBudgetGrand.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; text-align: right; white-" &
    "space: nowrap; ddo-char-set: 0"
        Me.txtBudgetGrand.Text = "Col1"
        Me.txtBudgetGrand.Top = 0.02300002!
        Me.txtBudgetGrand.Width = 1.0!
        '
        'txtActualGrand
        '
        Me.txtActualGrand.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtActualGrand.CanGrow = False
        Me.txtActualGrand.Height = 0.223!
        Me.txtActualGrand.Left = 2.772!
        Me.txtActualGrand.Name = "txtActualGrand"
        Me.txtActualGrand.OutputFormat = resources.GetString("txtActualGrand.OutputFormat")
        Me.txtActualGrand.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; text-align: right; white-s" &
    "pace: nowrap; ddo-char-set: 0"
        Me.txtActualGrand.Text = "Col1"
        Me.txtActualGrand.Top = 0.02300002!
        Me.txtActualGrand.Width = 1.0!
        '
        'lblNetIncome
        '
        Me.lblNetIncome.Height = 0.2!
        Me.lblNetIncome.HyperLink = Nothing
        Me.lblNetIncome.Left = 0.0!
        Me.lblNetIncome.Name = "lblNetIncome"
        Me.lblNetIncome.Style = "font-size: 9pt; font-weight: bold; text-align: left; ddo-char-set: 0"
        Me.lblNetIncome.Text = "Net Income:"
        Me.lblNetIncome.Top = 0.046!
        Me.lblNetIncome.Width = 2.01!
        '
        'txtBudgetPercentGrand
        '
        Me.txtBudgetPercentGrand.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBudgetPercentGrand.CanGrow = False
        Me.txtBudgetPercentGrand.Height = 0.223!
        Me.txtBudgetPercentGrand.Left = 4.836!
        Me.txtBudgetPercentGrand.Name = "txtBudgetPercentGrand"
        Me.txtBudgetPercentGrand.OutputFormat = resources.GetString("txtBudgetPercentGrand.OutputFormat")
        Me.txtBudgetPercentGrand.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; text-align: right; white-" &
    "space: nowrap; ddo-char-set: 0"
        Me.txtBudgetPercentGrand.Text = "Col1"
        Me.txtBudgetPercentGrand.Top = 0.02300002!
        Me.txtBudgetPercentGrand.Width = 1.0!
        '
        'txtBudgetDifferenceGrand
        '
        Me.txtBudgetDifferenceGrand.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBudgetDifferenceGrand.CanGrow = False
        Me.txtBudgetDifferenceGrand.Height = 0.223!
        Me.txtBudgetDifferenceGrand.Left = 5.869002!
        Me.txtBudgetDifferenceGrand.Name = "txtBudgetDifferenceGrand"
        Me.txtBudgetDifferenceGrand.OutputFormat = resources.GetString("txtBudgetDifferenceGrand.OutputFormat")
        Me.txtBudgetDifferenceGrand.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; text-align: right; white-" &
    "space: nowrap; ddo-char-set: 0"
        Me.txtBudgetDifferenceGrand.Text = "Col1"
        Me.txtBudgetDifferenceGrand.Top = 0.02300001!
        Me.txtBudgetDifferenceGrand.Width = 1.0!
        '
        'txtBudgetDifferenceWordGrand
        '
        Me.txtBudgetDifferenceWordGrand.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBudgetDifferenceWordGrand.CanGrow = False
        Me.txtBudgetDifferenceWordGrand.Height = 0.223!
        Me.txtBudgetDifferenceWordGrand.Left = 6.929!
        Me.txtBudgetDifferenceWordGrand.Name = "txtBudgetDifferenceWordGrand"
        Me.txtBudgetDifferenceWordGrand.OutputFormat = resources.GetString("txtBudgetDifferenceWordGrand.OutputFormat")
        Me.txtBudgetDifferenceWordGrand.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; text-align: left; white-s" &
    "pace: nowrap; ddo-char-set: 0"
        Me.txtBudgetDifferenceWordGrand.Text = "Col1"
        Me.txtBudgetDifferenceWordGrand.Top = 0.023!
        Me.txtBudgetDifferenceWordGrand.Width = 0.551!
        '
        'rptBudget
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.500008!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font" &
            "-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblBudget, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDifference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblActual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtActual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBudget, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBudgetPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBudgetDifference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBudgetDifferenceWord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBudgetSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBudgetSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtActualSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBudgetPercentSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBudgetDifferenceSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBudgetDifferenceWordSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBudgetGrand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtActualGrand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBudgetPercentGrand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBudgetDifferenceGrand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBudgetDifferenceWordGrand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtActual As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBudget As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBudgetPercent As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBudgetDifference As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBudgetSection As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblBudget As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblDifference As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblPercent As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblActual As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtBudgetSub As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtActualSub As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBudgetDifferenceWord As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents txtBudgetGrand As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtActualGrand As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblNetIncome As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtBudgetPercentSub As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBudgetDifferenceSub As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBudgetDifferenceWordSub As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBudgetPercentGrand As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBudgetDifferenceGrand As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBudgetDifferenceWordGrand As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTotalSub As GrapeCity.ActiveReports.SectionReportModel.TextBox

End Class
