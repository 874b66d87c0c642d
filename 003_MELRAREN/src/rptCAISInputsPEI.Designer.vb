Partial Class rptCAISInputsPEI
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCAISInputsPEI))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageNumberText = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblYear = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEnding = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVendor = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSectionHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQuantity = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUnits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtEnding = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQuantity = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtVendor = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUnits = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQuantityTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEndingTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageNumberText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEnding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVendor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSectionHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVendor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantityTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndingTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtEnding, Me.txtDescription, Me.txtQuantity, Me.txtVendor, Me.txtUnits})
        Me.Detail.Height = 0.1979167!
        Me.Detail.Name = "Detail"
        '
        'PageHeader
        '
        Me.PageHeader.CanGrow = False
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblPageNumberText, Me.lblYear})
        Me.PageHeader.Height = 0.2291667!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblEnding, Me.lblVendor, Me.lblSectionHeader, Me.lblQuantity, Me.lblUnits, Me.lblDescription})
        Me.GroupHeader1.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.All
        Me.GroupHeader1.Height = 0.5194445!
        Me.GroupHeader1.KeepTogether = True
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtQuantityTotal, Me.lblTotal, Me.txtEndingTotal})
        Me.GroupFooter1.Height = 0.21875!
        Me.GroupFooter1.Name = "GroupFooter1"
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
        Me.lblTitle.Left = 0!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "color: Black; ddo-char-set: 1; text-align: center; font-weight: bold; font-size: 1" &
    "1pt; vertical-align: middle; "
        Me.lblTitle.Text = "!!AgriStability Information Report!!"
        Me.lblTitle.Top = 0!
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
        Me.lblPageNumberText.Left = 6.95!
        Me.lblPageNumberText.Name = "lblPageNumberText"
        Me.lblPageNumberText.Style = "color: Black; ddo-char-set: 1; text-align: right; font-weight: bold; font-size: 8" &
    "pt; font-family: Arial; vertical-align: middle; "
        Me.lblPageNumberText.Text = "Page <PAGE>"
        Me.lblPageNumberText.Top = 0!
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
        Me.lblYear.Left = 0!
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Style = "color: Black; ddo-char-set: 1; text-align: left; font-weight: bold; font-size: 8pt" &
    "; vertical-align: middle; "
        Me.lblYear.Text = "<YEAR>"
        Me.lblYear.Top = 0!
        Me.lblYear.Width = 0.625!
        '
        'lblEnding
        '
        Me.lblEnding.Border.BottomColor = System.Drawing.Color.Black
        Me.lblEnding.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblEnding.Border.LeftColor = System.Drawing.Color.Black
        Me.lblEnding.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblEnding.Border.RightColor = System.Drawing.Color.Black
        Me.lblEnding.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblEnding.Border.TopColor = System.Drawing.Color.Black
        Me.lblEnding.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblEnding.Height = 0.1968504!
        Me.lblEnding.HyperLink = Nothing
        Me.lblEnding.Left = 7.034375!
        Me.lblEnding.Name = "lblEnding"
        Me.lblEnding.Style = "ddo-char-set: 1; color: Black; text-decoration: none; text-align: center; font-we" &
    "ight: bold; background-color: White; font-size: 7.5pt; font-family: Arial; verti" &
    "cal-align: middle; "
        Me.lblEnding.Text = "!!Ending"
        Me.lblEnding.Top = 0.3!
        Me.lblEnding.Width = 0.8231784!
        '
        'lblVendor
        '
        Me.lblVendor.Border.BottomColor = System.Drawing.Color.Black
        Me.lblVendor.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblVendor.Border.LeftColor = System.Drawing.Color.Black
        Me.lblVendor.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblVendor.Border.RightColor = System.Drawing.Color.Black
        Me.lblVendor.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblVendor.Border.TopColor = System.Drawing.Color.Black
        Me.lblVendor.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblVendor.Height = 0.197!
        Me.lblVendor.HyperLink = Nothing
        Me.lblVendor.Left = 0!
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Style = "ddo-char-set: 1; color: Black; text-decoration: none; text-align: center; font-wei" &
    "ght: bold; background-color: White; font-size: 7.5pt; font-family: Arial; vertica" &
    "l-align: middle; "
        Me.lblVendor.Text = "!!Vendor/Purchaser"
        Me.lblVendor.Top = 0.3!
        Me.lblVendor.Width = 1.522!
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
        Me.lblSectionHeader.Left = 0!
        Me.lblSectionHeader.Name = "lblSectionHeader"
        Me.lblSectionHeader.Style = "color: Black; ddo-char-set: 1; text-align: center; font-weight: bold; font-size: " &
    "11pt; font-family: Arial; vertical-align: middle; "
        Me.lblSectionHeader.Text = "!!Crop Inventory Worksheet!!"
        Me.lblSectionHeader.Top = 0!
        Me.lblSectionHeader.Width = 7.85!
        '
        'lblQuantity
        '
        Me.lblQuantity.Border.BottomColor = System.Drawing.Color.Black
        Me.lblQuantity.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblQuantity.Border.LeftColor = System.Drawing.Color.Black
        Me.lblQuantity.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblQuantity.Border.RightColor = System.Drawing.Color.Black
        Me.lblQuantity.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblQuantity.Border.TopColor = System.Drawing.Color.Black
        Me.lblQuantity.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblQuantity.Height = 0.1968504!
        Me.lblQuantity.HyperLink = Nothing
        Me.lblQuantity.Left = 6.165625!
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Style = "text-decoration: none; color: Black; ddo-char-set: 1; text-align: center; font-we" &
    "ight: bold; background-color: White; font-size: 7.5pt; font-family: Arial; verti" &
    "cal-align: middle; "
        Me.lblQuantity.Text = "!!Quantity"
        Me.lblQuantity.Top = 0.3!
        Me.lblQuantity.Width = 0.8231784!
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
        Me.lblUnits.Height = 0.1968504!
        Me.lblUnits.HyperLink = Nothing
        Me.lblUnits.Left = 5.05!
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Style = "text-decoration: none; color: Black; ddo-char-set: 1; text-align: center; font-wei" &
    "ght: bold; background-color: White; font-size: 7.5pt; font-family: Arial; vertica" &
    "l-align: middle; "
        Me.lblUnits.Text = "!!Units"
        Me.lblUnits.Top = 0.3!
        Me.lblUnits.Width = 0.8!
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
        Me.lblDescription.Height = 0.1968504!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 2.55!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "text-decoration: none; color: Black; ddo-char-set: 1; text-align: center; font-we" &
    "ight: bold; background-color: White; font-size: 7.5pt; font-family: Arial; verti" &
    "cal-align: middle; "
        Me.lblDescription.Text = "!!Description"
        Me.lblDescription.Top = 0.3!
        Me.lblDescription.Width = 1.55!
        '
        'txtEnding
        '
        Me.txtEnding.Border.BottomColor = System.Drawing.Color.Black
        Me.txtEnding.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtEnding.Border.LeftColor = System.Drawing.Color.Black
        Me.txtEnding.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtEnding.Border.RightColor = System.Drawing.Color.Black
        Me.txtEnding.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtEnding.Border.TopColor = System.Drawing.Color.Black
        Me.txtEnding.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtEnding.CanGrow = False
        Me.txtEnding.Height = 0.1968504!
        Me.txtEnding.Left = 7.0!
        Me.txtEnding.MultiLine = False
        Me.txtEnding.Name = "txtEnding"
        Me.txtEnding.OutputFormat = resources.GetString("txtEnding.OutputFormat")
        Me.txtEnding.Style = "text-align: right; font-weight: normal; font-size: 8pt; font-family: Arial; vertic" &
    "al-align: middle; "
        Me.txtEnding.Top = 0.0!
        Me.txtEnding.Width = 0.8405756!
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
        Me.txtDescription.Left = 2.55!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "text-align: left; font-weight: normal; font-size: 9pt; font-family: Arial; white-" &
    "space: nowrap; vertical-align: middle; "
        Me.txtDescription.Top = 0.0!
        Me.txtDescription.Width = 2.5!
        '
        'txtQuantity
        '
        Me.txtQuantity.Border.BottomColor = System.Drawing.Color.Black
        Me.txtQuantity.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtQuantity.Border.LeftColor = System.Drawing.Color.Black
        Me.txtQuantity.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtQuantity.Border.RightColor = System.Drawing.Color.Black
        Me.txtQuantity.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtQuantity.Border.TopColor = System.Drawing.Color.Black
        Me.txtQuantity.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtQuantity.CanGrow = False
        Me.txtQuantity.Height = 0.1968504!
        Me.txtQuantity.Left = 6.115626!
        Me.txtQuantity.MultiLine = False
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.OutputFormat = resources.GetString("txtQuantity.OutputFormat")
        Me.txtQuantity.Style = "text-align: right; font-weight: normal; font-size: 8pt; font-family: Arial; vertic" &
    "al-align: middle; "
        Me.txtQuantity.Text = " "
        Me.txtQuantity.Top = 0.0!
        Me.txtQuantity.Width = 0.8405756!
        '
        'txtVendor
        '
        Me.txtVendor.Border.BottomColor = System.Drawing.Color.Black
        Me.txtVendor.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtVendor.Border.LeftColor = System.Drawing.Color.Black
        Me.txtVendor.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtVendor.Border.RightColor = System.Drawing.Color.Black
        Me.txtVendor.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtVendor.Border.TopColor = System.Drawing.Color.Black
        Me.txtVendor.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtVendor.Height = 0.1968504!
        Me.txtVendor.Left = 0!
        Me.txtVendor.Name = "txtVendor"
        Me.txtVendor.Style = "text-align: left; font-weight: normal; font-size: 9pt; font-family: Arial; white-s" &
    "pace: nowrap; vertical-align: middle; "
        Me.txtVendor.Top = 0.0!
        Me.txtVendor.Width = 2.5!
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
        Me.txtUnits.Left = 5.08125!
        Me.txtUnits.Name = "txtUnits"
        Me.txtUnits.Style = "text-align: left; font-weight: normal; font-size: 9pt; font-family: Arial; white-" &
    "space: nowrap; vertical-align: middle; "
        Me.txtUnits.Top = 0.0!
        Me.txtUnits.Width = 1.015625!
        '
        'txtQuantityTotal
        '
        Me.txtQuantityTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtQuantityTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtQuantityTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtQuantityTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtQuantityTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtQuantityTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtQuantityTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtQuantityTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtQuantityTotal.CanGrow = False
        Me.txtQuantityTotal.Height = 0.1968504!
        Me.txtQuantityTotal.Left = 6.121875!
        Me.txtQuantityTotal.MultiLine = False
        Me.txtQuantityTotal.Name = "txtQuantityTotal"
        Me.txtQuantityTotal.OutputFormat = resources.GetString("txtQuantityTotal.OutputFormat")
        Me.txtQuantityTotal.Style = "text-align: right; font-weight: normal; background-color: White; font-size: 8pt; " &
    "font-family: Arial; vertical-align: middle; "
        Me.txtQuantityTotal.SummaryGroup = "GroupHeader1"
        Me.txtQuantityTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtQuantityTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtQuantityTotal.Top = 0.0!
        Me.txtQuantityTotal.Width = 0.8485972!
        '
        'lblTotal
        '
        Me.lblTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblTotal.Border.RightColor = System.Drawing.Color.Black
        Me.lblTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblTotal.Border.TopColor = System.Drawing.Color.Black
        Me.lblTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblTotal.CanGrow = False
        Me.lblTotal.Height = 0.1968504!
        Me.lblTotal.Left = 5.26875!
        Me.lblTotal.MultiLine = False
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; background-color: White; fo" &
    "nt-size: 8.25pt; font-family: Arial; vertical-align: middle; "
        Me.lblTotal.Text = "!!Total:"
        Me.lblTotal.Top = 0.0!
        Me.lblTotal.Width = 0.8!
        '
        'txtEndingTotal
        '
        Me.txtEndingTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtEndingTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtEndingTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtEndingTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtEndingTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtEndingTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtEndingTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtEndingTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtEndingTotal.CanGrow = False
        Me.txtEndingTotal.Height = 0.1968504!
        Me.txtEndingTotal.Left = 7.015625!
        Me.txtEndingTotal.MultiLine = False
        Me.txtEndingTotal.Name = "txtEndingTotal"
        Me.txtEndingTotal.OutputFormat = resources.GetString("txtEndingTotal.OutputFormat")
        Me.txtEndingTotal.Style = "text-align: right; font-weight: normal; background-color: White; font-size: 8pt; " &
    "font-family: Arial; vertical-align: middle; "
        Me.txtEndingTotal.SummaryGroup = "GroupHeader1"
        Me.txtEndingTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtEndingTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtEndingTotal.Text = " "
        Me.txtEndingTotal.Top = 0.0!
        Me.txtEndingTotal.Width = 0.8485972!
        '
        'rptCAISInputsPEI
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.3!
        Me.PageSettings.Margins.Left = 0.3!
        Me.PageSettings.Margins.Right = 0.3!
        Me.PageSettings.Margins.Top = 0.3!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.885417!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 14pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageNumberText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEnding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVendor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSectionHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVendor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantityTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndingTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPageNumberText As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblYear As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEnding As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblVendor As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSectionHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQuantity As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUnits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtEnding As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtQuantity As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtVendor As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtUnits As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtQuantityTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtEndingTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
