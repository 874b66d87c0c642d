Partial Class rptCAISPerishPEI
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "ActiveReports Designer generated code"
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private lblDateSold As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDateReceived As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmountReceived As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQuantitySold As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSectionHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPageNumberText As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblYear As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUnits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Description1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtColumn1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtColumn2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtColumn3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtColumn4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtUnits As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCAISPerishPEI))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter
        Me.lblDateSold = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblDateReceived = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblAmountReceived = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblQuantitySold = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblSectionHeader = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblPageNumberText = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblYear = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblUnits = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Description1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtColumn1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtColumn2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtColumn3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtColumn4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtUnits = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        CType(Me.lblDateSold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateReceived, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountReceived, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQuantitySold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSectionHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageNumberText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Description1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColumn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColumn2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColumn3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColumn4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtColumn1, Me.txtColumn2, Me.txtColumn3, Me.txtColumn4, Me.txtDescription, Me.txtUnits})
        Me.Detail.Height = 0.1979167!
        Me.Detail.Name = "Detail"
        '
        'PageHeader
        '
        Me.PageHeader.CanGrow = False
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDateSold, Me.lblDateReceived, Me.lblAmountReceived, Me.lblQuantitySold, Me.lblSectionHeader, Me.lblTitle, Me.lblPageNumberText, Me.lblYear, Me.lblDescription, Me.lblUnits})
        Me.PageHeader.Height = 0.9375!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.CanShrink = True
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Description1})
        Me.GroupHeader1.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.FirstDetail
        Me.GroupHeader1.Height = 0.2597222!
        Me.GroupHeader1.KeepTogether = True
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.3222222!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblDateSold
        '
        Me.lblDateSold.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDateSold.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblDateSold.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDateSold.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblDateSold.Border.RightColor = System.Drawing.Color.Black
        Me.lblDateSold.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblDateSold.Border.TopColor = System.Drawing.Color.Black
        Me.lblDateSold.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblDateSold.Height = 0.419!
        Me.lblDateSold.HyperLink = Nothing
        Me.lblDateSold.Left = 4.084375!
        Me.lblDateSold.Name = "lblDateSold"
        Me.lblDateSold.Style = "text-decoration: none; color: Black; ddo-char-set: 1; text-align: left; font-weig" & _
            "ht: bold; font-size: 7.5pt; font-family: Arial; vertical-align: middle; "
        Me.lblDateSold.Text = "!!Date Sold"
        Me.lblDateSold.Top = 0.5375001!
        Me.lblDateSold.Width = 0.7970001!
        '
        'lblDateReceived
        '
        Me.lblDateReceived.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDateReceived.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblDateReceived.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDateReceived.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblDateReceived.Border.RightColor = System.Drawing.Color.Black
        Me.lblDateReceived.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblDateReceived.Border.TopColor = System.Drawing.Color.Black
        Me.lblDateReceived.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblDateReceived.Height = 0.4375!
        Me.lblDateReceived.HyperLink = Nothing
        Me.lblDateReceived.Left = 7.125!
        Me.lblDateReceived.Name = "lblDateReceived"
        Me.lblDateReceived.Style = "text-decoration: none; color: Black; ddo-char-set: 1; text-align: left; font-weig" & _
            "ht: bold; font-size: 7.5pt; font-family: Arial; vertical-align: middle; "
        Me.lblDateReceived.Text = "!!Date Payment Received/Expected"
        Me.lblDateReceived.Top = 0.5!
        Me.lblDateReceived.Width = 0.7247041!
        '
        'lblAmountReceived
        '
        Me.lblAmountReceived.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAmountReceived.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblAmountReceived.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAmountReceived.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblAmountReceived.Border.RightColor = System.Drawing.Color.Black
        Me.lblAmountReceived.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblAmountReceived.Border.TopColor = System.Drawing.Color.Black
        Me.lblAmountReceived.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblAmountReceived.Height = 0.4375!
        Me.lblAmountReceived.HyperLink = Nothing
        Me.lblAmountReceived.Left = 6.3125!
        Me.lblAmountReceived.Name = "lblAmountReceived"
        Me.lblAmountReceived.Style = "text-decoration: none; color: Black; ddo-char-set: 1; text-align: left; font-weig" & _
            "ht: bold; font-size: 7.5pt; font-family: Arial; vertical-align: middle; "
        Me.lblAmountReceived.Text = "!!Amount Received/Expected"
        Me.lblAmountReceived.Top = 0.5!
        Me.lblAmountReceived.Width = 0.7656243!
        '
        'lblQuantitySold
        '
        Me.lblQuantitySold.Border.BottomColor = System.Drawing.Color.Black
        Me.lblQuantitySold.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblQuantitySold.Border.LeftColor = System.Drawing.Color.Black
        Me.lblQuantitySold.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblQuantitySold.Border.RightColor = System.Drawing.Color.Black
        Me.lblQuantitySold.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblQuantitySold.Border.TopColor = System.Drawing.Color.Black
        Me.lblQuantitySold.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblQuantitySold.Height = 0.419!
        Me.lblQuantitySold.HyperLink = Nothing
        Me.lblQuantitySold.Left = 5.377749!
        Me.lblQuantitySold.Name = "lblQuantitySold"
        Me.lblQuantitySold.Style = "text-decoration: none; color: Black; ddo-char-set: 1; text-align: left; font-weig" & _
            "ht: bold; font-size: 7.5pt; font-family: Arial; vertical-align: middle; "
        Me.lblQuantitySold.Text = "!!Quantity Sold"
        Me.lblQuantitySold.Top = 0.5375001!
        Me.lblQuantitySold.Width = 0.7970001!
        '
        'lblSectionHeader
        '
        Me.lblSectionHeader.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSectionHeader.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblSectionHeader.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSectionHeader.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblSectionHeader.Border.RightColor = System.Drawing.Color.Black
        Me.lblSectionHeader.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblSectionHeader.Border.TopColor = System.Drawing.Color.Black
        Me.lblSectionHeader.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblSectionHeader.Height = 0.2404035!
        Me.lblSectionHeader.HyperLink = Nothing
        Me.lblSectionHeader.Left = 0.003124997!
        Me.lblSectionHeader.Name = "lblSectionHeader"
        Me.lblSectionHeader.Style = "color: Black; ddo-char-set: 1; text-align: center; font-weight: bold; font-size: " & _
            "11pt; font-family: Arial; vertical-align: middle; "
        Me.lblSectionHeader.Text = "!!Perishable Crop Inventory Worksheet!!"
        Me.lblSectionHeader.Top = 0.221875!
        Me.lblSectionHeader.Width = 7.85!
        '
        'lblTitle
        '
        Me.lblTitle.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTitle.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTitle.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Border.RightColor = System.Drawing.Color.Black
        Me.lblTitle.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Border.TopColor = System.Drawing.Color.Black
        Me.lblTitle.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Height = 0.2362205!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.003124997!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "color: Black; ddo-char-set: 1; text-align: center; font-weight: bold; font-size: 1" & _
            "1pt; vertical-align: middle; "
        Me.lblTitle.Text = "!!AgriStability Information Report!!"
        Me.lblTitle.Top = 0.003124997!
        Me.lblTitle.Width = 7.85!
        '
        'lblPageNumberText
        '
        Me.lblPageNumberText.Border.BottomColor = System.Drawing.Color.Black
        Me.lblPageNumberText.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPageNumberText.Border.LeftColor = System.Drawing.Color.Black
        Me.lblPageNumberText.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPageNumberText.Border.RightColor = System.Drawing.Color.Black
        Me.lblPageNumberText.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPageNumberText.Border.TopColor = System.Drawing.Color.Black
        Me.lblPageNumberText.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPageNumberText.Height = 0.236!
        Me.lblPageNumberText.HyperLink = Nothing
        Me.lblPageNumberText.Left = 6.953125!
        Me.lblPageNumberText.Name = "lblPageNumberText"
        Me.lblPageNumberText.Style = "color: Black; ddo-char-set: 1; text-align: right; font-weight: bold; font-size: 8" & _
            "pt; font-family: Arial; vertical-align: middle; "
        Me.lblPageNumberText.Text = "Page <PAGE>"
        Me.lblPageNumberText.Top = 0.003124997!
        Me.lblPageNumberText.Width = 0.9253194!
        '
        'lblYear
        '
        Me.lblYear.Border.BottomColor = System.Drawing.Color.Black
        Me.lblYear.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear.Border.LeftColor = System.Drawing.Color.Black
        Me.lblYear.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear.Border.RightColor = System.Drawing.Color.Black
        Me.lblYear.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear.Border.TopColor = System.Drawing.Color.Black
        Me.lblYear.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblYear.Height = 0.2362205!
        Me.lblYear.HyperLink = Nothing
        Me.lblYear.Left = 0.003124997!
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Style = "color: Black; ddo-char-set: 1; text-align: left; font-weight: bold; font-size: 8pt;" & _
            " vertical-align: middle; "
        Me.lblYear.Text = "<YEAR>"
        Me.lblYear.Top = 0.003124997!
        Me.lblYear.Width = 0.625!
        '
        'lblDescription
        '
        Me.lblDescription.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDescription.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblDescription.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDescription.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblDescription.Border.RightColor = System.Drawing.Color.Black
        Me.lblDescription.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblDescription.Border.TopColor = System.Drawing.Color.Black
        Me.lblDescription.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblDescription.Height = 0.419!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 0.0!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "text-decoration: none; color: Black; ddo-char-set: 1; text-align: left; font-weig" & _
            "ht: bold; font-size: 7.5pt; font-family: Arial; vertical-align: middle; "
        Me.lblDescription.Text = "!!Description"
        Me.lblDescription.Top = 0.538!
        Me.lblDescription.Width = 0.7970001!
        '
        'lblUnits
        '
        Me.lblUnits.Border.BottomColor = System.Drawing.Color.Black
        Me.lblUnits.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblUnits.Border.LeftColor = System.Drawing.Color.Black
        Me.lblUnits.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblUnits.Border.RightColor = System.Drawing.Color.Black
        Me.lblUnits.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblUnits.Border.TopColor = System.Drawing.Color.Black
        Me.lblUnits.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblUnits.Height = 0.419!
        Me.lblUnits.HyperLink = Nothing
        Me.lblUnits.Left = 2.575!
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Style = "text-decoration: none; color: Black; ddo-char-set: 1; text-align: left; font-weig" & _
            "ht: bold; font-size: 7.5pt; font-family: Arial; vertical-align: middle; "
        Me.lblUnits.Text = "!!Units"
        Me.lblUnits.Top = 0.5375001!
        Me.lblUnits.Width = 0.7970001!
        '
        'Description1
        '
        Me.Description1.Border.BottomColor = System.Drawing.Color.Black
        Me.Description1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.Description1.Border.LeftColor = System.Drawing.Color.Black
        Me.Description1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.Description1.Border.RightColor = System.Drawing.Color.Black
        Me.Description1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.Description1.Border.TopColor = System.Drawing.Color.Black
        Me.Description1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.Description1.Height = 0.1968504!
        Me.Description1.Left = 0.0!
        Me.Description1.Name = "Description1"
        Me.Description1.Style = "text-align: left; font-weight: bold; font-size: 9.75pt; font-family: Arial; white" & _
            "-space: nowrap; vertical-align: middle; "
        Me.Description1.Top = 0.04999999!
        Me.Description1.Width = 2.55!
        '
        'txtColumn1
        '
        Me.txtColumn1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtColumn1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtColumn1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtColumn1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtColumn1.Border.RightColor = System.Drawing.Color.Black
        Me.txtColumn1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtColumn1.Border.TopColor = System.Drawing.Color.Black
        Me.txtColumn1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtColumn1.CanGrow = False
        Me.txtColumn1.Height = 0.1968506!
        Me.txtColumn1.Left = 4.1125!
        Me.txtColumn1.MultiLine = False
        Me.txtColumn1.Name = "txtColumn1"
        Me.txtColumn1.OutputFormat = resources.GetString("txtColumn1.OutputFormat")
        Me.txtColumn1.Style = "ddo-char-set: 1; font-size: 8pt; vertical-align: middle; "
        Me.txtColumn1.Top = 0.0!
        Me.txtColumn1.Width = 0.75!
        '
        'txtColumn2
        '
        Me.txtColumn2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtColumn2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtColumn2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtColumn2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtColumn2.Border.RightColor = System.Drawing.Color.Black
        Me.txtColumn2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtColumn2.Border.TopColor = System.Drawing.Color.Black
        Me.txtColumn2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtColumn2.CanGrow = False
        Me.txtColumn2.Height = 0.1968506!
        Me.txtColumn2.Left = 4.9125!
        Me.txtColumn2.MultiLine = False
        Me.txtColumn2.Name = "txtColumn2"
        Me.txtColumn2.OutputFormat = resources.GetString("txtColumn2.OutputFormat")
        Me.txtColumn2.Style = "ddo-char-set: 1; text-align: right; font-size: 8pt; vertical-align: middle; "
        Me.txtColumn2.Top = 0.0!
        Me.txtColumn2.Width = 1.086203!
        '
        'txtColumn3
        '
        Me.txtColumn3.Border.BottomColor = System.Drawing.Color.Black
        Me.txtColumn3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtColumn3.Border.LeftColor = System.Drawing.Color.Black
        Me.txtColumn3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtColumn3.Border.RightColor = System.Drawing.Color.Black
        Me.txtColumn3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtColumn3.Border.TopColor = System.Drawing.Color.Black
        Me.txtColumn3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtColumn3.CanGrow = False
        Me.txtColumn3.Height = 0.1968506!
        Me.txtColumn3.Left = 6.1!
        Me.txtColumn3.MultiLine = False
        Me.txtColumn3.Name = "txtColumn3"
        Me.txtColumn3.OutputFormat = resources.GetString("txtColumn3.OutputFormat")
        Me.txtColumn3.Style = "ddo-char-set: 1; text-align: right; font-size: 8pt; vertical-align: middle; "
        Me.txtColumn3.Top = 0.0!
        Me.txtColumn3.Width = 0.8960632!
        '
        'txtColumn4
        '
        Me.txtColumn4.Border.BottomColor = System.Drawing.Color.Black
        Me.txtColumn4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtColumn4.Border.LeftColor = System.Drawing.Color.Black
        Me.txtColumn4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtColumn4.Border.RightColor = System.Drawing.Color.Black
        Me.txtColumn4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtColumn4.Border.TopColor = System.Drawing.Color.Black
        Me.txtColumn4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtColumn4.CanGrow = False
        Me.txtColumn4.Height = 0.1968506!
        Me.txtColumn4.Left = 7.0625!
        Me.txtColumn4.MultiLine = False
        Me.txtColumn4.Name = "txtColumn4"
        Me.txtColumn4.OutputFormat = resources.GetString("txtColumn4.OutputFormat")
        Me.txtColumn4.Style = "ddo-char-set: 1; text-align: right; font-size: 8pt; vertical-align: middle; "
        Me.txtColumn4.Top = 0.0!
        Me.txtColumn4.Width = 0.8!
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
        Me.txtDescription.Height = 0.1968504!
        Me.txtDescription.Left = 0!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "text-align: left; font-weight: normal; font-size: 9pt; font-family: Arial; white-" & _
            "space: nowrap; vertical-align: middle; "
        Me.txtDescription.Top = 0!
        Me.txtDescription.Width = 2.55!
        '
        'txtUnits
        '
        Me.txtUnits.Border.BottomColor = System.Drawing.Color.Black
        Me.txtUnits.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtUnits.Border.LeftColor = System.Drawing.Color.Black
        Me.txtUnits.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtUnits.Border.RightColor = System.Drawing.Color.Black
        Me.txtUnits.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtUnits.Border.TopColor = System.Drawing.Color.Black
        Me.txtUnits.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtUnits.Height = 0.1968504!
        Me.txtUnits.Left = 2.55!
        Me.txtUnits.Name = "txtUnits"
        Me.txtUnits.Style = "text-align: left; font-weight: normal; font-size: 9pt; font-family: Arial; white-" & _
            "space: nowrap; vertical-align: middle; "
        Me.txtUnits.Top = 0!
        Me.txtUnits.Width = 1.415625!
        '
        'rptCAISPerishPEI
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.3!
        Me.PageSettings.Margins.Left = 0.3!
        Me.PageSettings.Margins.Right = 0.3!
        Me.PageSettings.Margins.Top = 0.3!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.875!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-siz" & _
                    "e: 16pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: " & _
                    "14pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-siz" & _
                    "e: 13pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading3", "Normal"))
        CType(Me.lblDateSold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateReceived, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountReceived, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQuantitySold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSectionHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageNumberText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Description1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColumn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColumn2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColumn3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColumn4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
#End Region

End Class
