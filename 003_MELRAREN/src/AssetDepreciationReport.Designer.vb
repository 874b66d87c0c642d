Partial Class AssetDepreciationReport
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private txtBusinessName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblReportTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDateStr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCCAClass As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAssetDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblYear1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblYear2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblYear3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblYear4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblYear5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblYear6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtCCAClass As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtYear1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtYear2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtYear3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtYear4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtYear5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtYear6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDateTime As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtCurrentPage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPageOf As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtTotalPages As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTotals As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtYear1Total As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtYear2Total As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtYear3total As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtYear4Total As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtYear5Total As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtYear6Total As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AssetDepreciationReport))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtCCAClass = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYear1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYear2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYear3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYear4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYear5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYear6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.txtBusinessName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblReportTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDateStr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblTotals = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtYear1Total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYear2Total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYear3total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYear4Total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYear5Total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYear6Total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblCCAClass = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAssetDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblYear1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblYear2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblYear3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblYear4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblYear5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblYear6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblPrintDateTime = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCurrentPage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPageOf = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotalPages = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtCCAClass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReportTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear1Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear2Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear3total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear4Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear5Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear6Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCCAClass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAssetDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYear1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYear2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYear3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYear4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYear5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYear6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtCCAClass, Me.txtYear1, Me.txtDescription, Me.txtYear2, Me.txtYear3, Me.txtYear4, Me.txtYear5, Me.txtYear6})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'txtCCAClass
        '
        Me.txtCCAClass.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCCAClass.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtCCAClass.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCCAClass.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtCCAClass.Border.RightColor = System.Drawing.Color.Black
        Me.txtCCAClass.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtCCAClass.Border.TopColor = System.Drawing.Color.Black
        Me.txtCCAClass.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtCCAClass.Height = 0.2!
        Me.txtCCAClass.Left = 0.0625!
        Me.txtCCAClass.Name = "txtCCAClass"
        Me.txtCCAClass.Style = ""
        Me.txtCCAClass.Text = "CCAClass"
        Me.txtCCAClass.Top = 0.0!
        Me.txtCCAClass.Width = 0.5625!
        '
        'txtYear1
        '
        Me.txtYear1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYear1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYear1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear1.Border.RightColor = System.Drawing.Color.Black
        Me.txtYear1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear1.Border.TopColor = System.Drawing.Color.Black
        Me.txtYear1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear1.CanGrow = False
        Me.txtYear1.Height = 0.2!
        Me.txtYear1.Left = 3.988846!
        Me.txtYear1.Name = "txtYear1"
        Me.txtYear1.OutputFormat = resources.GetString("txtYear1.OutputFormat")
        Me.txtYear1.Style = "text-align: right; "
        Me.txtYear1.Text = "Year1"
        Me.txtYear1.Top = 0.0!
        Me.txtYear1.Width = 0.9488187!
        '
        'txtDescription
        '
        Me.txtDescription.Border.BottomColor = System.Drawing.Color.Black
        Me.txtDescription.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtDescription.Border.LeftColor = System.Drawing.Color.Black
        Me.txtDescription.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtDescription.Border.RightColor = System.Drawing.Color.Black
        Me.txtDescription.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtDescription.Border.TopColor = System.Drawing.Color.Black
        Me.txtDescription.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtDescription.Height = 0.2!
        Me.txtDescription.Left = 0.688!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = ""
        Me.txtDescription.Text = "Description"
        Me.txtDescription.Top = 0.0!
        Me.txtDescription.Width = 3.187833!
        '
        'txtYear2
        '
        Me.txtYear2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYear2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYear2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear2.Border.RightColor = System.Drawing.Color.Black
        Me.txtYear2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear2.Border.TopColor = System.Drawing.Color.Black
        Me.txtYear2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear2.CanGrow = False
        Me.txtYear2.Height = 0.2!
        Me.txtYear2.Left = 4.978429!
        Me.txtYear2.Name = "txtYear2"
        Me.txtYear2.OutputFormat = resources.GetString("txtYear2.OutputFormat")
        Me.txtYear2.Style = "text-align: right; "
        Me.txtYear2.Text = "Year2"
        Me.txtYear2.Top = 0.0!
        Me.txtYear2.Width = 0.9488187!
        '
        'txtYear3
        '
        Me.txtYear3.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYear3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear3.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYear3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear3.Border.RightColor = System.Drawing.Color.Black
        Me.txtYear3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear3.Border.TopColor = System.Drawing.Color.Black
        Me.txtYear3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear3.CanGrow = False
        Me.txtYear3.Height = 0.2!
        Me.txtYear3.Left = 5.968013!
        Me.txtYear3.Name = "txtYear3"
        Me.txtYear3.OutputFormat = resources.GetString("txtYear3.OutputFormat")
        Me.txtYear3.Style = "text-align: right; "
        Me.txtYear3.Text = "Year3"
        Me.txtYear3.Top = 0.0!
        Me.txtYear3.Width = 0.9488187!
        '
        'txtYear4
        '
        Me.txtYear4.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYear4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear4.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYear4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear4.Border.RightColor = System.Drawing.Color.Black
        Me.txtYear4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear4.Border.TopColor = System.Drawing.Color.Black
        Me.txtYear4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear4.CanGrow = False
        Me.txtYear4.Height = 0.2!
        Me.txtYear4.Left = 6.957598!
        Me.txtYear4.Name = "txtYear4"
        Me.txtYear4.OutputFormat = resources.GetString("txtYear4.OutputFormat")
        Me.txtYear4.Style = "text-align: right; "
        Me.txtYear4.Text = "Year4"
        Me.txtYear4.Top = 0.0!
        Me.txtYear4.Width = 0.9488187!
        '
        'txtYear5
        '
        Me.txtYear5.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYear5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear5.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYear5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear5.Border.RightColor = System.Drawing.Color.Black
        Me.txtYear5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear5.Border.TopColor = System.Drawing.Color.Black
        Me.txtYear5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear5.CanGrow = False
        Me.txtYear5.Height = 0.2!
        Me.txtYear5.Left = 7.947181!
        Me.txtYear5.Name = "txtYear5"
        Me.txtYear5.OutputFormat = resources.GetString("txtYear5.OutputFormat")
        Me.txtYear5.Style = "text-align: right; "
        Me.txtYear5.Text = "Year5"
        Me.txtYear5.Top = 0.0!
        Me.txtYear5.Width = 0.9488187!
        '
        'txtYear6
        '
        Me.txtYear6.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYear6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear6.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYear6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear6.Border.RightColor = System.Drawing.Color.Black
        Me.txtYear6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear6.Border.TopColor = System.Drawing.Color.Black
        Me.txtYear6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear6.CanGrow = False
        Me.txtYear6.Height = 0.2!
        Me.txtYear6.Left = 8.936764!
        Me.txtYear6.Name = "txtYear6"
        Me.txtYear6.OutputFormat = resources.GetString("txtYear6.OutputFormat")
        Me.txtYear6.Style = "text-align: right; "
        Me.txtYear6.Text = "Year6"
        Me.txtYear6.Top = 0.0!
        Me.txtYear6.Width = 0.9488187!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtBusinessName, Me.lblReportTitle, Me.lblDateStr})
        Me.ReportHeader.Height = 0.8944445!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'txtBusinessName
        '
        Me.txtBusinessName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBusinessName.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtBusinessName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBusinessName.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtBusinessName.Border.RightColor = System.Drawing.Color.Black
        Me.txtBusinessName.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtBusinessName.Border.TopColor = System.Drawing.Color.Black
        Me.txtBusinessName.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtBusinessName.Height = 0.24!
        Me.txtBusinessName.Left = 0.0!
        Me.txtBusinessName.Name = "txtBusinessName"
        Me.txtBusinessName.Style = "text-align: center; font-weight: bold; font-size: 12pt; font-family: Arial; "
        Me.txtBusinessName.Text = "Name"
        Me.txtBusinessName.Top = 0.0!
        Me.txtBusinessName.Width = 9.92!
        '
        'lblReportTitle
        '
        Me.lblReportTitle.Border.BottomColor = System.Drawing.Color.Black
        Me.lblReportTitle.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblReportTitle.Border.LeftColor = System.Drawing.Color.Black
        Me.lblReportTitle.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblReportTitle.Border.RightColor = System.Drawing.Color.Black
        Me.lblReportTitle.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblReportTitle.Border.TopColor = System.Drawing.Color.Black
        Me.lblReportTitle.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblReportTitle.Height = 0.3333333!
        Me.lblReportTitle.HyperLink = Nothing
        Me.lblReportTitle.Left = 0.0!
        Me.lblReportTitle.Name = "lblReportTitle"
        Me.lblReportTitle.Style = "text-align: center; font-weight: bold; font-size: 18pt; "
        Me.lblReportTitle.Text = "lblReportTitle"
        Me.lblReportTitle.Top = 0.2708333!
        Me.lblReportTitle.Width = 9.92!
        '
        'lblDateStr
        '
        Me.lblDateStr.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDateStr.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblDateStr.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDateStr.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblDateStr.Border.RightColor = System.Drawing.Color.Black
        Me.lblDateStr.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblDateStr.Border.TopColor = System.Drawing.Color.Black
        Me.lblDateStr.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblDateStr.Height = 0.2!
        Me.lblDateStr.HyperLink = Nothing
        Me.lblDateStr.Left = 0.0!
        Me.lblDateStr.Name = "lblDateStr"
        Me.lblDateStr.Style = "text-align: center; font-weight: bold; font-size: 12pt; "
        Me.lblDateStr.Text = "DateStr"
        Me.lblDateStr.Top = 0.6284722!
        Me.lblDateStr.Width = 9.92!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotals, Me.txtYear1Total, Me.txtYear2Total, Me.txtYear3total, Me.txtYear4Total, Me.txtYear5Total, Me.txtYear6Total})
        Me.ReportFooter.Height = 0.2909722!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotals
        '
        Me.lblTotals.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTotals.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblTotals.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTotals.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblTotals.Border.RightColor = System.Drawing.Color.Black
        Me.lblTotals.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblTotals.Border.TopColor = System.Drawing.Color.Black
        Me.lblTotals.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblTotals.Height = 0.2!
        Me.lblTotals.HyperLink = Nothing
        Me.lblTotals.Left = 0.0246063!
        Me.lblTotals.Name = "lblTotals"
        Me.lblTotals.Style = "font-weight: bold; "
        Me.lblTotals.Text = "Total"
        Me.lblTotals.Top = 0.0492126!
        Me.lblTotals.Width = 1.0!
        '
        'txtYear1Total
        '
        Me.txtYear1Total.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYear1Total.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear1Total.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYear1Total.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear1Total.Border.RightColor = System.Drawing.Color.Black
        Me.txtYear1Total.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear1Total.Border.TopColor = System.Drawing.Color.Black
        Me.txtYear1Total.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtYear1Total.CanGrow = False
        Me.txtYear1Total.Height = 0.2!
        Me.txtYear1Total.Left = 3.989!
        Me.txtYear1Total.Name = "txtYear1Total"
        Me.txtYear1Total.OutputFormat = resources.GetString("txtYear1Total.OutputFormat")
        Me.txtYear1Total.Style = "text-align: right; font-weight: bold; "
        Me.txtYear1Total.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtYear1Total.Text = "Year1"
        Me.txtYear1Total.Top = 0.052!
        Me.txtYear1Total.Width = 0.9488187!
        '
        'txtYear2Total
        '
        Me.txtYear2Total.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYear2Total.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear2Total.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYear2Total.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear2Total.Border.RightColor = System.Drawing.Color.Black
        Me.txtYear2Total.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear2Total.Border.TopColor = System.Drawing.Color.Black
        Me.txtYear2Total.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtYear2Total.CanGrow = False
        Me.txtYear2Total.Height = 0.2!
        Me.txtYear2Total.Left = 4.978999!
        Me.txtYear2Total.Name = "txtYear2Total"
        Me.txtYear2Total.OutputFormat = resources.GetString("txtYear2Total.OutputFormat")
        Me.txtYear2Total.Style = "text-align: right; font-weight: bold; "
        Me.txtYear2Total.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtYear2Total.Text = "Year2"
        Me.txtYear2Total.Top = 0.052!
        Me.txtYear2Total.Width = 0.9488187!
        '
        'txtYear3total
        '
        Me.txtYear3total.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYear3total.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear3total.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYear3total.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear3total.Border.RightColor = System.Drawing.Color.Black
        Me.txtYear3total.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear3total.Border.TopColor = System.Drawing.Color.Black
        Me.txtYear3total.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtYear3total.CanGrow = False
        Me.txtYear3total.Height = 0.2!
        Me.txtYear3total.Left = 5.968!
        Me.txtYear3total.Name = "txtYear3total"
        Me.txtYear3total.OutputFormat = resources.GetString("txtYear3total.OutputFormat")
        Me.txtYear3total.Style = "text-align: right; font-weight: bold; "
        Me.txtYear3total.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtYear3total.Text = "Year3"
        Me.txtYear3total.Top = 0.052!
        Me.txtYear3total.Width = 0.9488187!
        '
        'txtYear4Total
        '
        Me.txtYear4Total.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYear4Total.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear4Total.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYear4Total.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear4Total.Border.RightColor = System.Drawing.Color.Black
        Me.txtYear4Total.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear4Total.Border.TopColor = System.Drawing.Color.Black
        Me.txtYear4Total.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtYear4Total.CanGrow = False
        Me.txtYear4Total.Height = 0.2!
        Me.txtYear4Total.Left = 6.958!
        Me.txtYear4Total.Name = "txtYear4Total"
        Me.txtYear4Total.OutputFormat = resources.GetString("txtYear4Total.OutputFormat")
        Me.txtYear4Total.Style = "text-align: right; font-weight: bold; "
        Me.txtYear4Total.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtYear4Total.Text = "Year4"
        Me.txtYear4Total.Top = 0.052!
        Me.txtYear4Total.Width = 0.9488187!
        '
        'txtYear5Total
        '
        Me.txtYear5Total.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYear5Total.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear5Total.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYear5Total.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear5Total.Border.RightColor = System.Drawing.Color.Black
        Me.txtYear5Total.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear5Total.Border.TopColor = System.Drawing.Color.Black
        Me.txtYear5Total.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtYear5Total.CanGrow = False
        Me.txtYear5Total.Height = 0.2!
        Me.txtYear5Total.Left = 7.947!
        Me.txtYear5Total.Name = "txtYear5Total"
        Me.txtYear5Total.OutputFormat = resources.GetString("txtYear5Total.OutputFormat")
        Me.txtYear5Total.Style = "text-align: right; font-weight: bold; "
        Me.txtYear5Total.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtYear5Total.Text = "Year5"
        Me.txtYear5Total.Top = 0.052!
        Me.txtYear5Total.Width = 0.9488187!
        '
        'txtYear6Total
        '
        Me.txtYear6Total.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYear6Total.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear6Total.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYear6Total.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear6Total.Border.RightColor = System.Drawing.Color.Black
        Me.txtYear6Total.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtYear6Total.Border.TopColor = System.Drawing.Color.Black
        Me.txtYear6Total.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtYear6Total.CanGrow = False
        Me.txtYear6Total.Height = 0.2!
        Me.txtYear6Total.Left = 8.937!
        Me.txtYear6Total.Name = "txtYear6Total"
        Me.txtYear6Total.OutputFormat = resources.GetString("txtYear6Total.OutputFormat")
        Me.txtYear6Total.Style = "text-align: right; font-weight: bold; "
        Me.txtYear6Total.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtYear6Total.Text = "Year6"
        Me.txtYear6Total.Top = 0.052!
        Me.txtYear6Total.Width = 0.9488187!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCCAClass, Me.lblAssetDescription, Me.lblYear1, Me.lblYear2, Me.lblYear3, Me.lblYear4, Me.lblYear5, Me.lblYear6})
        Me.PageHeader.Height = 0.3847222!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblCCAClass
        '
        Me.lblCCAClass.Border.BottomColor = System.Drawing.Color.Black
        Me.lblCCAClass.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblCCAClass.Border.LeftColor = System.Drawing.Color.Black
        Me.lblCCAClass.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblCCAClass.Border.RightColor = System.Drawing.Color.Black
        Me.lblCCAClass.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblCCAClass.Border.TopColor = System.Drawing.Color.Black
        Me.lblCCAClass.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblCCAClass.Height = 0.3333333!
        Me.lblCCAClass.HyperLink = Nothing
        Me.lblCCAClass.Left = 0.0625!
        Me.lblCCAClass.Name = "lblCCAClass"
        Me.lblCCAClass.Style = "text-align: left; font-weight: bold; font-size: 9.75pt; vertical-align: bottom; "
        Me.lblCCAClass.Text = "Class"
        Me.lblCCAClass.Top = 0.0!
        Me.lblCCAClass.Width = 0.6151575!
        '
        'lblAssetDescription
        '
        Me.lblAssetDescription.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAssetDescription.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblAssetDescription.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAssetDescription.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblAssetDescription.Border.RightColor = System.Drawing.Color.Black
        Me.lblAssetDescription.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblAssetDescription.Border.TopColor = System.Drawing.Color.Black
        Me.lblAssetDescription.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblAssetDescription.Height = 0.333!
        Me.lblAssetDescription.HyperLink = Nothing
        Me.lblAssetDescription.Left = 0.6875!
        Me.lblAssetDescription.Name = "lblAssetDescription"
        Me.lblAssetDescription.Style = "text-align: left; font-weight: bold; font-size: 9.75pt; vertical-align: bottom; "
        Me.lblAssetDescription.Text = "Description"
        Me.lblAssetDescription.Top = 0.0!
        Me.lblAssetDescription.Width = 1.25!
        '
        'lblYear1
        '
        Me.lblYear1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblYear1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblYear1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear1.Border.RightColor = System.Drawing.Color.Black
        Me.lblYear1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear1.Border.TopColor = System.Drawing.Color.Black
        Me.lblYear1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear1.Height = 0.333!
        Me.lblYear1.HyperLink = Nothing
        Me.lblYear1.Left = 3.989583!
        Me.lblYear1.Name = "lblYear1"
        Me.lblYear1.Style = "text-align: right; font-weight: bold; font-size: 9.75pt; vertical-align: bottom; "
        Me.lblYear1.Text = "Year1"
        Me.lblYear1.Top = 0.0!
        Me.lblYear1.Width = 0.9490001!
        '
        'lblYear2
        '
        Me.lblYear2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblYear2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblYear2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear2.Border.RightColor = System.Drawing.Color.Black
        Me.lblYear2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear2.Border.TopColor = System.Drawing.Color.Black
        Me.lblYear2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear2.Height = 0.333!
        Me.lblYear2.HyperLink = Nothing
        Me.lblYear2.Left = 4.979167!
        Me.lblYear2.Name = "lblYear2"
        Me.lblYear2.Style = "text-align: right; font-weight: bold; font-size: 9.75pt; vertical-align: bottom; "
        Me.lblYear2.Text = "Year1"
        Me.lblYear2.Top = 0.0!
        Me.lblYear2.Width = 0.9490001!
        '
        'lblYear3
        '
        Me.lblYear3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblYear3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblYear3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear3.Border.RightColor = System.Drawing.Color.Black
        Me.lblYear3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear3.Border.TopColor = System.Drawing.Color.Black
        Me.lblYear3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear3.Height = 0.333!
        Me.lblYear3.HyperLink = Nothing
        Me.lblYear3.Left = 5.979167!
        Me.lblYear3.Name = "lblYear3"
        Me.lblYear3.Style = "text-align: right; font-weight: bold; font-size: 9.75pt; vertical-align: bottom; "
        Me.lblYear3.Text = "Year1"
        Me.lblYear3.Top = 0.0!
        Me.lblYear3.Width = 0.9490001!
        '
        'lblYear4
        '
        Me.lblYear4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblYear4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblYear4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear4.Border.RightColor = System.Drawing.Color.Black
        Me.lblYear4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear4.Border.TopColor = System.Drawing.Color.Black
        Me.lblYear4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear4.Height = 0.333!
        Me.lblYear4.HyperLink = Nothing
        Me.lblYear4.Left = 6.96875!
        Me.lblYear4.Name = "lblYear4"
        Me.lblYear4.Style = "text-align: right; font-weight: bold; font-size: 9.75pt; vertical-align: bottom; "
        Me.lblYear4.Text = "Year1"
        Me.lblYear4.Top = 0.0!
        Me.lblYear4.Width = 0.9490001!
        '
        'lblYear5
        '
        Me.lblYear5.Border.BottomColor = System.Drawing.Color.Black
        Me.lblYear5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear5.Border.LeftColor = System.Drawing.Color.Black
        Me.lblYear5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear5.Border.RightColor = System.Drawing.Color.Black
        Me.lblYear5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear5.Border.TopColor = System.Drawing.Color.Black
        Me.lblYear5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear5.Height = 0.333!
        Me.lblYear5.HyperLink = Nothing
        Me.lblYear5.Left = 7.947917!
        Me.lblYear5.Name = "lblYear5"
        Me.lblYear5.Style = "text-align: right; font-weight: bold; font-size: 9.75pt; vertical-align: bottom; "
        Me.lblYear5.Text = "Year1"
        Me.lblYear5.Top = 0.0!
        Me.lblYear5.Width = 0.9490001!
        '
        'lblYear6
        '
        Me.lblYear6.Border.BottomColor = System.Drawing.Color.Black
        Me.lblYear6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear6.Border.LeftColor = System.Drawing.Color.Black
        Me.lblYear6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear6.Border.RightColor = System.Drawing.Color.Black
        Me.lblYear6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear6.Border.TopColor = System.Drawing.Color.Black
        Me.lblYear6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear6.Height = 0.333!
        Me.lblYear6.HyperLink = Nothing
        Me.lblYear6.Left = 8.927083!
        Me.lblYear6.Name = "lblYear6"
        Me.lblYear6.Style = "text-align: right; font-weight: bold; font-size: 9.75pt; vertical-align: bottom; "
        Me.lblYear6.Text = "Year1"
        Me.lblYear6.Top = 0.0!
        Me.lblYear6.Width = 0.9490001!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPrintDateTime, Me.lblPage, Me.txtCurrentPage, Me.lblPageOf, Me.txtTotalPages})
        Me.PageFooter.Height = 0.4493056!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblPrintDateTime
        '
        Me.lblPrintDateTime.Border.BottomColor = System.Drawing.Color.Black
        Me.lblPrintDateTime.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPrintDateTime.Border.LeftColor = System.Drawing.Color.Black
        Me.lblPrintDateTime.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPrintDateTime.Border.RightColor = System.Drawing.Color.Black
        Me.lblPrintDateTime.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPrintDateTime.Border.TopColor = System.Drawing.Color.Black
        Me.lblPrintDateTime.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPrintDateTime.Height = 0.2!
        Me.lblPrintDateTime.HyperLink = Nothing
        Me.lblPrintDateTime.Left = 0.0!
        Me.lblPrintDateTime.Name = "lblPrintDateTime"
        Me.lblPrintDateTime.Style = "font-size: 9.75pt; font-family: Arial; "
        Me.lblPrintDateTime.Text = ""
        Me.lblPrintDateTime.Top = 0.1666667!
        Me.lblPrintDateTime.Width = 2.1875!
        '
        'lblPage
        '
        Me.lblPage.Border.BottomColor = System.Drawing.Color.Black
        Me.lblPage.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPage.Border.LeftColor = System.Drawing.Color.Black
        Me.lblPage.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPage.Border.RightColor = System.Drawing.Color.Black
        Me.lblPage.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPage.Border.TopColor = System.Drawing.Color.Black
        Me.lblPage.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 8.25!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 9.75pt; font-family: Arial; "
        Me.lblPage.Text = "Page"
        Me.lblPage.Top = 0.1666667!
        Me.lblPage.Width = 0.375!
        '
        'txtCurrentPage
        '
        Me.txtCurrentPage.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCurrentPage.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtCurrentPage.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCurrentPage.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtCurrentPage.Border.RightColor = System.Drawing.Color.Black
        Me.txtCurrentPage.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtCurrentPage.Border.TopColor = System.Drawing.Color.Black
        Me.txtCurrentPage.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtCurrentPage.Height = 0.2!
        Me.txtCurrentPage.Left = 8.625!
        Me.txtCurrentPage.Name = "txtCurrentPage"
        Me.txtCurrentPage.Style = "text-align: right; font-size: 9.75pt; font-family: Arial; "
        Me.txtCurrentPage.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtCurrentPage.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtCurrentPage.Text = "TextBox7"
        Me.txtCurrentPage.Top = 0.1666667!
        Me.txtCurrentPage.Width = 0.375!
        '
        'lblPageOf
        '
        Me.lblPageOf.Border.BottomColor = System.Drawing.Color.Black
        Me.lblPageOf.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPageOf.Border.LeftColor = System.Drawing.Color.Black
        Me.lblPageOf.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPageOf.Border.RightColor = System.Drawing.Color.Black
        Me.lblPageOf.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPageOf.Border.TopColor = System.Drawing.Color.Black
        Me.lblPageOf.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPageOf.Height = 0.2!
        Me.lblPageOf.HyperLink = Nothing
        Me.lblPageOf.Left = 9.0625!
        Me.lblPageOf.Name = "lblPageOf"
        Me.lblPageOf.Style = "font-size: 9.75pt; font-family: Arial; "
        Me.lblPageOf.Text = "of"
        Me.lblPageOf.Top = 0.1666667!
        Me.lblPageOf.Width = 0.25!
        '
        'txtTotalPages
        '
        Me.txtTotalPages.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTotalPages.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtTotalPages.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTotalPages.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtTotalPages.Border.RightColor = System.Drawing.Color.Black
        Me.txtTotalPages.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtTotalPages.Border.TopColor = System.Drawing.Color.Black
        Me.txtTotalPages.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtTotalPages.Height = 0.2!
        Me.txtTotalPages.Left = 9.3125!
        Me.txtTotalPages.Name = "txtTotalPages"
        Me.txtTotalPages.Style = "font-size: 9.75pt; font-family: Arial; "
        Me.txtTotalPages.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtTotalPages.Text = "TextBox8"
        Me.txtTotalPages.Top = 0.1666667!
        Me.txtTotalPages.Width = 0.625!
        '
        'AssetDepreciationReport
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.4881944!
        Me.PageSettings.Margins.Left = 0.5277778!
        Me.PageSettings.Margins.Right = 0.4881944!
        Me.PageSettings.Margins.Top = 0.5277778!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.96875!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading3", "Normal"))
        CType(Me.txtCCAClass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReportTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear1Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear2Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear3total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear4Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear5Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear6Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCCAClass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAssetDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYear1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYear2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYear3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYear4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYear5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYear6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
