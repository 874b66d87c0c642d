Partial Class rptStatementUni11
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The constructor builds the whole layout, and the property setters then write into the
    ''' controls it creates.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptStatementUni11))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtCharges = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtInvoiceNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblAmountDue = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCurrentBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblStatement = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtStatementDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCompanyInfo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGSTNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblGSTNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCustomerInfo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPageNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPageNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAMount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInvoiceNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPrevBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceFwd = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.txtMessage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.txtCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountDue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSTNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGSTNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAMount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoiceNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrevBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceFwd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtCharges, Me.txtInvoiceNumber, Me.txtDescription, Me.txtDate})
        Me.Detail.Height = 0.2277778!
        Me.Detail.Name = "Detail"
        '
        'txtCharges
        '
        Me.txtCharges.CanGrow = False
        Me.txtCharges.Height = 0.2083333!
        Me.txtCharges.Left = 6.333333!
        Me.txtCharges.Name = "txtCharges"
        Me.txtCharges.Style = "font-family: Arial; font-size: 11pt; text-align: right; ddo-char-set: 0"
        Me.txtCharges.Text = "Charges"
        Me.txtCharges.Top = 0.0!
        Me.txtCharges.Width = 1.157639!
        '
        'txtInvoiceNumber
        '
        Me.txtInvoiceNumber.CanGrow = False
        Me.txtInvoiceNumber.Height = 0.208!
        Me.txtInvoiceNumber.Left = 0.9166667!
        Me.txtInvoiceNumber.Name = "txtInvoiceNumber"
        Me.txtInvoiceNumber.Style = "font-family: Arial; font-size: 11pt; ddo-char-set: 0"
        Me.txtInvoiceNumber.Text = "InvoiceNumber"
        Me.txtInvoiceNumber.Top = 0.0!
        Me.txtInvoiceNumber.Width = 0.917!
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.208!
        Me.txtDescription.Left = 1.916667!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-family: Arial; font-size: 11pt; ddo-char-set: 0"
        Me.txtDescription.Text = "Description"
        Me.txtDescription.Top = 0.0!
        Me.txtDescription.Width = 4.333001!
        '
        'txtDate
        '
        Me.txtDate.CanGrow = False
        Me.txtDate.Height = 0.208!
        Me.txtDate.Left = 0.0!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Style = "font-family: Arial; font-size: 11pt; ddo-char-set: 0"
        Me.txtDate.Text = "Date"
        Me.txtDate.Top = 0.0!
        Me.txtDate.Width = 0.833!
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 0.2930556!
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportHeader.Visible = False
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAmountDue, Me.txtCurrentBalance})
        Me.ReportFooter.Height = 0.40625!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblAmountDue
        '
        Me.lblAmountDue.Height = 0.1902778!
        Me.lblAmountDue.HyperLink = Nothing
        Me.lblAmountDue.Left = 5.166667!
        Me.lblAmountDue.Name = "lblAmountDue"
        Me.lblAmountDue.Style = "font-family: Arial; font-size: 11pt; font-weight: bold; ddo-char-set: 0"
        Me.lblAmountDue.Text = "Amount Due:"
        Me.lblAmountDue.Top = 0.1972222!
        Me.lblAmountDue.Width = 1.050694!
        '
        'txtCurrentBalance
        '
        Me.txtCurrentBalance.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCurrentBalance.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtCurrentBalance.CanGrow = False
        Me.txtCurrentBalance.Height = 0.2047244!
        Me.txtCurrentBalance.Left = 6.334646!
        Me.txtCurrentBalance.Name = "txtCurrentBalance"
        Me.txtCurrentBalance.OutputFormat = resources.GetString("txtCurrentBalance.OutputFormat")
        Me.txtCurrentBalance.Style = "font-family: Arial; font-size: 11pt; font-weight: bold; text-align: right; ddo-ch" &
    "ar-set: 0"
        Me.txtCurrentBalance.Text = "CurBal"
        Me.txtCurrentBalance.Top = 0.1889764!
        Me.txtCurrentBalance.Width = 1.15748!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblStatement, Me.txtStatementDate, Me.txtCompanyInfo, Me.txtGSTNumber, Me.lblGSTNumber, Me.txtCustomerInfo, Me.lblPageNumber, Me.txtPageNumber, Me.lblAMount, Me.lblDescription, Me.lblDate, Me.lblInvoiceNumber})
        Me.PageHeader.Height = 3.334721!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblStatement
        '
        Me.lblStatement.Height = 0.1902778!
        Me.lblStatement.HyperLink = Nothing
        Me.lblStatement.Left = 4.364583!
        Me.lblStatement.Name = "lblStatement"
        Me.lblStatement.Style = "font-family: Arial; font-size: 11pt; font-weight: bold; text-align: center; ddo-ch" &
    "ar-set: 0"
        Me.lblStatement.Text = "Statement"
        Me.lblStatement.Top = 0.08333334!
        Me.lblStatement.Width = 0.8215278!
        '
        'txtStatementDate
        '
        Me.txtStatementDate.CanGrow = False
        Me.txtStatementDate.Height = 0.1972222!
        Me.txtStatementDate.Left = 5.71875!
        Me.txtStatementDate.Name = "txtStatementDate"
        Me.txtStatementDate.OutputFormat = resources.GetString("txtStatementDate.OutputFormat")
        Me.txtStatementDate.Style = "font-family: Arial; font-size: 11pt; font-weight: bold; ddo-char-set: 0"
        Me.txtStatementDate.Text = "StatementDate"
        Me.txtStatementDate.Top = 0.08333334!
        Me.txtStatementDate.Width = 1.46629!
        '
        'txtCompanyInfo
        '
        Me.txtCompanyInfo.CanGrow = False
        Me.txtCompanyInfo.Height = 1.166667!
        Me.txtCompanyInfo.Left = 0.0!
        Me.txtCompanyInfo.Name = "txtCompanyInfo"
        Me.txtCompanyInfo.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; ddo-char-set: 1"
        Me.txtCompanyInfo.Text = "CompanyInfo"
        Me.txtCompanyInfo.Top = 0.08333334!
        Me.txtCompanyInfo.Width = 4.044445!
        '
        'txtGSTNumber
        '
        Me.txtGSTNumber.CanGrow = False
        Me.txtGSTNumber.Height = 0.226378!
        Me.txtGSTNumber.Left = 2.2573!
        Me.txtGSTNumber.Name = "txtGSTNumber"
        Me.txtGSTNumber.Style = "font-family: Arial; font-size: 11pt; font-weight: bold; ddo-char-set: 0"
        Me.txtGSTNumber.Text = "GSTRegistrationNo"
        Me.txtGSTNumber.Top = 1.254922!
        Me.txtGSTNumber.Width = 2.1077!
        '
        'lblGSTNumber
        '
        Me.lblGSTNumber.Height = 0.25!
        Me.lblGSTNumber.HyperLink = Nothing
        Me.lblGSTNumber.Left = 0.0!
        Me.lblGSTNumber.Name = "lblGSTNumber"
        Me.lblGSTNumber.Style = "font-family: Arial; font-size: 11pt; font-weight: bold; white-space: nowrap; ddo-" &
    "char-set: 0"
        Me.lblGSTNumber.Text = "GST Reg. No:"
        Me.lblGSTNumber.Top = 1.25!
        Me.lblGSTNumber.Width = 2.25!
        '
        'txtCustomerInfo
        '
        Me.txtCustomerInfo.Height = 0.9104167!
        Me.txtCustomerInfo.Left = 0.2604167!
        Me.txtCustomerInfo.Name = "txtCustomerInfo"
        Me.txtCustomerInfo.Style = "font-family: Arial; font-size: 11pt; font-weight: bold; ddo-char-set: 0"
        Me.txtCustomerInfo.Text = "CustomerInfo"
        Me.txtCustomerInfo.Top = 1.492361!
        Me.txtCustomerInfo.Width = 3.382639!
        '
        'lblPageNumber
        '
        Me.lblPageNumber.CanGrow = False
        Me.lblPageNumber.Height = 0.1902778!
        Me.lblPageNumber.Left = 6.572222!
        Me.lblPageNumber.Name = "lblPageNumber"
        Me.lblPageNumber.Style = "font-family: Arial; font-size: 11pt; font-weight: bold; ddo-char-set: 0"
        Me.lblPageNumber.Text = "Page:"
        Me.lblPageNumber.Top = 2.59375!
        Me.lblPageNumber.Width = 0.4423611!
        '
        'txtPageNumber
        '
        Me.txtPageNumber.CanGrow = False
        Me.txtPageNumber.Height = 0.1902778!
        Me.txtPageNumber.Left = 7.004167!
        Me.txtPageNumber.Name = "txtPageNumber"
        Me.txtPageNumber.OutputFormat = resources.GetString("txtPageNumber.OutputFormat")
        Me.txtPageNumber.Style = "font-family: Arial; font-size: 11pt; font-weight: bold; text-align: right; ddo-ch" &
    "ar-set: 0"
        Me.txtPageNumber.Text = "txtPageNumber"
        Me.txtPageNumber.Top = 2.59375!
        Me.txtPageNumber.Width = 0.5!
        '
        'lblAMount
        '
        Me.lblAMount.Height = 0.1902778!
        Me.lblAMount.HyperLink = Nothing
        Me.lblAMount.Left = 6.382639!
        Me.lblAMount.Name = "lblAMount"
        Me.lblAMount.Style = "font-family: Arial; font-size: 11pt; font-weight: bold; text-align: right; ddo-cha" &
    "r-set: 0"
        Me.lblAMount.Text = "Amount "
        Me.lblAMount.Top = 2.90625!
        Me.lblAMount.Width = 1.1375!
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.21875!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 1.916667!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-family: Arial; font-size: 11pt; font-weight: bold; ddo-char-set: 0"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Top = 2.90625!
        Me.lblDescription.Width = 2.338194!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.1902778!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.0!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-family: Arial; font-size: 11pt; font-weight: bold; ddo-char-set: 0"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 2.90625!
        Me.lblDate.Width = 0.6798611!
        '
        'lblInvoiceNumber
        '
        Me.lblInvoiceNumber.Height = 0.1902778!
        Me.lblInvoiceNumber.HyperLink = Nothing
        Me.lblInvoiceNumber.Left = 0.9166667!
        Me.lblInvoiceNumber.Name = "lblInvoiceNumber"
        Me.lblInvoiceNumber.Style = "font-family: Arial; font-size: 11pt; font-weight: bold; ddo-char-set: 0"
        Me.lblInvoiceNumber.Text = "Inv No"
        Me.lblInvoiceNumber.Top = 2.90625!
        Me.lblInvoiceNumber.Width = 0.6631944!
        '
        'txtPrevBalance
        '
        Me.txtPrevBalance.CanGrow = False
        Me.txtPrevBalance.Height = 0.2283465!
        Me.txtPrevBalance.Left = 6.322917!
        Me.txtPrevBalance.Name = "txtPrevBalance"
        Me.txtPrevBalance.OutputFormat = resources.GetString("txtPrevBalance.OutputFormat")
        Me.txtPrevBalance.Style = "font-family: Arial; font-size: 11pt; font-weight: bold; text-align: right; ddo-ch" &
    "ar-set: 0"
        Me.txtPrevBalance.Text = "PrevBal"
        Me.txtPrevBalance.Top = 0.0!
        Me.txtPrevBalance.Width = 1.15748!
        '
        'txtBalanceFwd
        '
        Me.txtBalanceFwd.CanGrow = False
        Me.txtBalanceFwd.Height = 0.1902778!
        Me.txtBalanceFwd.Left = 1.90625!
        Me.txtBalanceFwd.Name = "txtBalanceFwd"
        Me.txtBalanceFwd.Style = "font-family: Arial; font-size: 11pt; ddo-char-set: 0"
        Me.txtBalanceFwd.Text = "txtBalanceFwd"
        Me.txtBalanceFwd.Top = 0.0!
        Me.txtBalanceFwd.Width = 3.81275!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtMessage})
        Me.PageFooter.Height = 0.365!
        Me.PageFooter.Name = "PageFooter"
        '
        'txtMessage
        '
        Me.txtMessage.CanGrow = False
        Me.txtMessage.Height = 0.3645833!
        Me.txtMessage.Left = 0.0!
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Style = "font-family: Arial; font-size: 11pt; font-weight: bold; ddo-char-set: 1"
        Me.txtMessage.Text = "txtMessage"
        Me.txtMessage.Top = 0.01041667!
        Me.txtMessage.Width = 7.479167!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtPrevBalance, Me.txtBalanceFwd})
        Me.GroupHeader1.Height = 0.25!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.25!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'rptStatementUni11
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 4.158333!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5986111!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountDue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSTNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGSTNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAMount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoiceNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrevBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceFwd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Added first to Sections but set invisible, so it prints nothing while that flag stays False.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    ''' <summary>
    ''' These sections are declared WithEvents because the Format handlers attach to them with
    ''' Handles clauses.
    ''' </summary>
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    ''' <summary>
    ''' Detail holds the four per-row boxes; all but txtDescription have CanGrow off, so only a long
    ''' description can make a row taller than 0.228 inches.
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' The page footer holds only txtMessage, which spans 7.479 of the 7.5-inch print width.
    ''' </summary>
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblStatement As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtStatementDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' CanGrow is off, so the company block stays 1.167 inches tall however many lines it is given.
    ''' </summary>
    Private txtCompanyInfo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblGSTNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtCustomerInfo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' This is a TextBox despite its name. PageHeader_Format hides it on page one.
    ''' </summary>
    Private lblPageNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Its format string is read from the resource file, and it sits just right of its caption at
    ''' the same top, 2.594 inches.
    ''' </summary>
    Private txtPageNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The column captions share Left offsets with the Detail boxes below them (0, 0.917 and 1.917
    ''' inches), so moving a caption means moving its partner; this one is right-aligned over
    ''' txtCharges.
    ''' </summary>
    Private lblAMount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInvoiceNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Its left edge of 6.32 inches is close to txtCharges at 6.33, and both are right-aligned, so
    ''' the previous balance lines up with the amount column.
    ''' </summary>
    Private txtPrevBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBalanceFwd As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCharges As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtMessage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblAmountDue As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' GroupHeader1 holds the balance-forward line that GroupHeader_Format fills.
    ''' </summary>
    Friend WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' GroupFooter1 has no controls but keeps its 0.25-inch height, so it still adds that much
    ''' blank space wherever it prints.
    ''' </summary>
    Friend WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    ''' <summary>
    ''' This box sits in the report footer, so the amount due prints once, after the last detail
    ''' row.
    ''' </summary>
    Private txtCurrentBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
