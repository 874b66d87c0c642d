<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class rptEmployeeListingDetail
    Inherits GrapeCity.ActiveReports.SectionReport

    '''''<summary>
    '''''Required method for Designer support - do not modify
    '''''the contents of this method with the code editor.
    '''''</summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptEmployeeListingDetail))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtNonCash = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDetailName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblAddress1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAddress2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTown = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProvince = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPostalCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPhone = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSIN = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBirthDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDateHired = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDateTerminated = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAddress1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAddress2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCity = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtProvince = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPhone = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPostalCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFax = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSIN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDateOfBirth = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDateHired = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDateTerminated = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblLastFirstName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblStatus = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTag = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEmpNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTag = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployeeNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPayCycle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFederalClaim = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAddTaxDeduction = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProvClaimAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxTable = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRetainVacationPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVacationExpense = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccruedVacation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccruedAdvances = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAccruedAdv = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAccruedVacPay = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtVacExpAcctNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRetainVacationPay = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAdditionalDeduction = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTD1ClaimP = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTD1ClaimF = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTaxTable = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayCycleName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblStatusType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRL1Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtRL1Numbers = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSINExpiryDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSINExpiryDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblWCBRate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtWCBRate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblRPPDPSP = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtRPPDPSP = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblTypeSection = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRateTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmountTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblNonCash = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        CType(Me.txtNonCash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProvince, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPostalCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBirthDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateHired, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateTerminated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProvince, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPostalCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateOfBirth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateHired, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateTerminated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLastFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEmpNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayCycle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFederalClaim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddTaxDeduction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProvClaimAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRetainVacationPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVacationExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccruedVacation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccruedAdvances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccruedAdv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccruedVacPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVacExpAcctNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRetainVacationPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdditionalDeduction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTD1ClaimP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTD1ClaimF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayCycleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatusType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRL1Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRL1Numbers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSINExpiryDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSINExpiryDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWCBRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWCBRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRPPDPSP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRPPDPSP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTypeSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRateTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNonCash, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtNonCash, Me.lblDetailName, Me.txtAmount, Me.txtRate})
        Me.Detail.Height = 0.21875!
        Me.Detail.Name = "Detail"
        '
        'txtNonCash
        '
        Me.txtNonCash.Height = 0.2!
        Me.txtNonCash.Left = 3.291667!
        Me.txtNonCash.Name = "txtNonCash"
        Me.txtNonCash.Style = "text-align: right"
        Me.txtNonCash.Text = "NonCash"
        Me.txtNonCash.Top = 0!
        Me.txtNonCash.Width = 1.0!
        '
        'lblDetailName
        '
        Me.lblDetailName.Height = 0.2!
        Me.lblDetailName.HyperLink = Nothing
        Me.lblDetailName.Left = 0!
        Me.lblDetailName.Name = "lblDetailName"
        Me.lblDetailName.Style = ""
        Me.lblDetailName.Text = "lblDetailName"
        Me.lblDetailName.Top = 0!
        Me.lblDetailName.Width = 3.25!
        '
        'txtAmount
        '
        Me.txtAmount.Height = 0.2!
        Me.txtAmount.Left = 5.625!
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Style = "text-align: right"
        Me.txtAmount.Text = "txtAmount"
        Me.txtAmount.Top = 0!
        Me.txtAmount.Width = 1.0625!
        '
        'txtRate
        '
        Me.txtRate.CanShrink = True
        Me.txtRate.Height = 0.2!
        Me.txtRate.Left = 4.5625!
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Style = "text-align: right"
        Me.txtRate.Text = "txtRate"
        Me.txtRate.Top = 0!
        Me.txtRate.Width = 0.875!
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.042!
        Me.subHeader.Left = -9.313224E-10!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0!
        Me.subHeader.Width = 6.687!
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
        Me.ReportInfo1.Left = 1.239!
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
        Me.rtfFooter.Top = 0!
        Me.rtfFooter.Width = 2.224!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAddress1, Me.lblAddress2, Me.lblTown, Me.lblProvince, Me.lblPostalCode, Me.lblPhone, Me.lblFax, Me.lblSIN, Me.lblBirthDate, Me.lblDateHired, Me.lblDateTerminated, Me.txtAddress1, Me.txtAddress2, Me.txtCity, Me.txtProvince, Me.txtPhone, Me.txtPostalCode, Me.txtFax, Me.txtSIN, Me.txtDateOfBirth, Me.txtDateHired, Me.txtDateTerminated, Me.lblLastFirstName, Me.Line1, Me.Shape1, Me.lblStatus, Me.lblTag, Me.lblEmpNo, Me.txtTag, Me.txtEmployeeNumber, Me.lblPayCycle, Me.lblFederalClaim, Me.lblAddTaxDeduction, Me.lblProvClaimAmount, Me.lblTaxTable, Me.lblRetainVacationPay, Me.lblVacationExpense, Me.lblAccruedVacation, Me.lblAccruedAdvances, Me.txtAccruedAdv, Me.txtAccruedVacPay, Me.txtVacExpAcctNo, Me.txtRetainVacationPay, Me.txtAdditionalDeduction, Me.txtTD1ClaimP, Me.txtTD1ClaimF, Me.txtTaxTable, Me.txtPayCycleName, Me.lblStatusType, Me.lblRL1Number, Me.txtRL1Numbers, Me.lblSINExpiryDate, Me.txtSINExpiryDate, Me.lblWCBRate, Me.txtWCBRate, Me.lblRPPDPSP, Me.txtRPPDPSP})
        Me.GroupHeader1.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.FirstDetail
        Me.GroupHeader1.Height = 3.775!
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.GroupHeader1.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPageIncludeNoDetail
        '
        'lblAddress1
        '
        Me.lblAddress1.Height = 0.18!
        Me.lblAddress1.HyperLink = Nothing
        Me.lblAddress1.Left = 0!
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Style = "font-size: 9pt; font-weight: bold"
        Me.lblAddress1.Text = "Address1:"
        Me.lblAddress1.Top = 0.434!
        Me.lblAddress1.Width = 1.55!
        '
        'lblAddress2
        '
        Me.lblAddress2.Height = 0.2!
        Me.lblAddress2.HyperLink = Nothing
        Me.lblAddress2.Left = 0!
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Style = "font-size: 9pt; font-weight: bold"
        Me.lblAddress2.Text = "Address2:"
        Me.lblAddress2.Top = 0.614!
        Me.lblAddress2.Width = 1.55!
        '
        'lblTown
        '
        Me.lblTown.Height = 0.2!
        Me.lblTown.HyperLink = Nothing
        Me.lblTown.Left = 0!
        Me.lblTown.Name = "lblTown"
        Me.lblTown.Style = "font-size: 9pt; font-weight: bold"
        Me.lblTown.Text = "City or Town:"
        Me.lblTown.Top = 0.814!
        Me.lblTown.Width = 1.55!
        '
        'lblProvince
        '
        Me.lblProvince.Height = 0.2!
        Me.lblProvince.HyperLink = Nothing
        Me.lblProvince.Left = 0!
        Me.lblProvince.Name = "lblProvince"
        Me.lblProvince.Style = "font-size: 9pt; font-weight: bold"
        Me.lblProvince.Text = "Province:"
        Me.lblProvince.Top = 1.014!
        Me.lblProvince.Width = 1.55!
        '
        'lblPostalCode
        '
        Me.lblPostalCode.Height = 0.2!
        Me.lblPostalCode.HyperLink = Nothing
        Me.lblPostalCode.Left = 0!
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.lblPostalCode.Style = "font-size: 9pt; font-weight: bold"
        Me.lblPostalCode.Text = "Postal Code:"
        Me.lblPostalCode.Top = 1.214!
        Me.lblPostalCode.Width = 1.55!
        '
        'lblPhone
        '
        Me.lblPhone.Height = 0.2!
        Me.lblPhone.HyperLink = Nothing
        Me.lblPhone.Left = 0!
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Style = "font-size: 9pt; font-weight: bold"
        Me.lblPhone.Text = "Phone:"
        Me.lblPhone.Top = 1.414!
        Me.lblPhone.Width = 1.55!
        '
        'lblFax
        '
        Me.lblFax.Height = 0.2!
        Me.lblFax.HyperLink = Nothing
        Me.lblFax.Left = 0!
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Style = "font-size: 9pt; font-weight: bold"
        Me.lblFax.Text = "Fax:"
        Me.lblFax.Top = 1.614!
        Me.lblFax.Width = 1.55!
        '
        'lblSIN
        '
        Me.lblSIN.Height = 0.2!
        Me.lblSIN.HyperLink = Nothing
        Me.lblSIN.Left = 0!
        Me.lblSIN.Name = "lblSIN"
        Me.lblSIN.Style = "font-size: 9pt; font-weight: bold"
        Me.lblSIN.Text = "SIN:"
        Me.lblSIN.Top = 1.814!
        Me.lblSIN.Width = 1.55!
        '
        'lblBirthDate
        '
        Me.lblBirthDate.Height = 0.2!
        Me.lblBirthDate.HyperLink = Nothing
        Me.lblBirthDate.Left = 0!
        Me.lblBirthDate.Name = "lblBirthDate"
        Me.lblBirthDate.Style = "font-size: 9pt; font-weight: bold"
        Me.lblBirthDate.Text = "Birth Date:"
        Me.lblBirthDate.Top = 2.214!
        Me.lblBirthDate.Width = 1.55!
        '
        'lblDateHired
        '
        Me.lblDateHired.Height = 0.2!
        Me.lblDateHired.HyperLink = Nothing
        Me.lblDateHired.Left = 0!
        Me.lblDateHired.Name = "lblDateHired"
        Me.lblDateHired.Style = "font-size: 9pt; font-weight: bold"
        Me.lblDateHired.Text = "Date Hired:"
        Me.lblDateHired.Top = 2.414!
        Me.lblDateHired.Width = 1.55!
        '
        'lblDateTerminated
        '
        Me.lblDateTerminated.Height = 0.2!
        Me.lblDateTerminated.HyperLink = Nothing
        Me.lblDateTerminated.Left = 0!
        Me.lblDateTerminated.Name = "lblDateTerminated"
        Me.lblDateTerminated.Style = "font-size: 9pt; font-weight: bold"
        Me.lblDateTerminated.Text = "Date Terminated:"
        Me.lblDateTerminated.Top = 2.614!
        Me.lblDateTerminated.Width = 1.55!
        '
        'txtAddress1
        '
        Me.txtAddress1.Height = 0.18!
        Me.txtAddress1.Left = 1.6!
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Style = "font-size: 9pt"
        Me.txtAddress1.Text = "Address1"
        Me.txtAddress1.Top = 0.434!
        Me.txtAddress1.Width = 2.5!
        '
        'txtAddress2
        '
        Me.txtAddress2.Height = 0.2!
        Me.txtAddress2.Left = 1.6!
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Style = "font-size: 9pt"
        Me.txtAddress2.Text = "Address2"
        Me.txtAddress2.Top = 0.614!
        Me.txtAddress2.Width = 2.5!
        '
        'txtCity
        '
        Me.txtCity.Height = 0.2!
        Me.txtCity.Left = 1.6!
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Style = "font-size: 9pt"
        Me.txtCity.Text = "Town"
        Me.txtCity.Top = 0.814!
        Me.txtCity.Width = 2.5!
        '
        'txtProvince
        '
        Me.txtProvince.Height = 0.2!
        Me.txtProvince.Left = 1.6!
        Me.txtProvince.Name = "txtProvince"
        Me.txtProvince.Style = "font-size: 9pt"
        Me.txtProvince.Text = "Province"
        Me.txtProvince.Top = 1.014!
        Me.txtProvince.Width = 2.5!
        '
        'txtPhone
        '
        Me.txtPhone.Height = 0.2!
        Me.txtPhone.Left = 1.6!
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Style = "font-size: 9pt"
        Me.txtPhone.Text = "Phone"
        Me.txtPhone.Top = 1.414!
        Me.txtPhone.Width = 1.375!
        '
        'txtPostalCode
        '
        Me.txtPostalCode.Height = 0.2!
        Me.txtPostalCode.Left = 1.6!
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Style = "font-size: 9pt"
        Me.txtPostalCode.Text = "PostalCode"
        Me.txtPostalCode.Top = 1.214!
        Me.txtPostalCode.Width = 1.375!
        '
        'txtFax
        '
        Me.txtFax.Height = 0.2!
        Me.txtFax.Left = 1.6!
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Style = "font-size: 9pt"
        Me.txtFax.Text = "Fax"
        Me.txtFax.Top = 1.614!
        Me.txtFax.Width = 1.375!
        '
        'txtSIN
        '
        Me.txtSIN.Height = 0.2!
        Me.txtSIN.Left = 1.6!
        Me.txtSIN.Name = "txtSIN"
        Me.txtSIN.Style = "font-size: 9pt"
        Me.txtSIN.Text = "SIN"
        Me.txtSIN.Top = 1.814!
        Me.txtSIN.Width = 1.375!
        '
        'txtDateOfBirth
        '
        Me.txtDateOfBirth.Height = 0.2!
        Me.txtDateOfBirth.Left = 1.6!
        Me.txtDateOfBirth.Name = "txtDateOfBirth"
        Me.txtDateOfBirth.OutputFormat = resources.GetString("txtDateOfBirth.OutputFormat")
        Me.txtDateOfBirth.Style = "font-size: 9pt"
        Me.txtDateOfBirth.Text = "DateOfBirth"
        Me.txtDateOfBirth.Top = 2.214!
        Me.txtDateOfBirth.Width = 1.375!
        '
        'txtDateHired
        '
        Me.txtDateHired.Height = 0.2!
        Me.txtDateHired.Left = 1.6!
        Me.txtDateHired.Name = "txtDateHired"
        Me.txtDateHired.OutputFormat = resources.GetString("txtDateHired.OutputFormat")
        Me.txtDateHired.Style = "font-size: 9pt"
        Me.txtDateHired.Text = "DateHired"
        Me.txtDateHired.Top = 2.414!
        Me.txtDateHired.Width = 1.375!
        '
        'txtDateTerminated
        '
        Me.txtDateTerminated.Height = 0.2!
        Me.txtDateTerminated.Left = 1.6!
        Me.txtDateTerminated.Name = "txtDateTerminated"
        Me.txtDateTerminated.OutputFormat = resources.GetString("txtDateTerminated.OutputFormat")
        Me.txtDateTerminated.Style = "font-size: 9pt"
        Me.txtDateTerminated.Text = "DateTerminated"
        Me.txtDateTerminated.Top = 2.614!
        Me.txtDateTerminated.Width = 1.375!
        '
        'lblLastFirstName
        '
        Me.lblLastFirstName.Height = 0.2727273!
        Me.lblLastFirstName.HyperLink = Nothing
        Me.lblLastFirstName.Left = 0!
        Me.lblLastFirstName.Name = "lblLastFirstName"
        Me.lblLastFirstName.Style = "font-size: 14.25pt; font-weight: bold"
        Me.lblLastFirstName.Text = "lblLastFirstName"
        Me.lblLastFirstName.Top = 0!
        Me.lblLastFirstName.Width = 6.6875!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.021!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.34!
        Me.Line1.Width = 6.6875!
        Me.Line1.X1 = 0.021!
        Me.Line1.X2 = 6.7085!
        Me.Line1.Y1 = 0.34!
        Me.Line1.Y2 = 0.34!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.7072729!
        Me.Shape1.Left = 4.3125!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Top = 0.4332421!
        Me.Shape1.Width = 2.375!
        '
        'lblStatus
        '
        Me.lblStatus.Height = 0.1698491!
        Me.lblStatus.HyperLink = Nothing
        Me.lblStatus.Left = 4.375!
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Style = "font-weight: bold"
        Me.lblStatus.Text = "Status:"
        Me.lblStatus.Top = 0.557!
        Me.lblStatus.Width = 1.1875!
        '
        'lblTag
        '
        Me.lblTag.Height = 0.1698491!
        Me.lblTag.HyperLink = Nothing
        Me.lblTag.Left = 4.375!
        Me.lblTag.Name = "lblTag"
        Me.lblTag.Style = "font-weight: bold"
        Me.lblTag.Text = "Tag:"
        Me.lblTag.Top = 0.7388179!
        Me.lblTag.Width = 1.1875!
        '
        'lblEmpNo
        '
        Me.lblEmpNo.Height = 0.1698491!
        Me.lblEmpNo.HyperLink = Nothing
        Me.lblEmpNo.Left = 4.375!
        Me.lblEmpNo.Name = "lblEmpNo"
        Me.lblEmpNo.Style = "font-weight: bold"
        Me.lblEmpNo.Text = "Number:"
        Me.lblEmpNo.Top = 0.920637!
        Me.lblEmpNo.Width = 1.1875!
        '
        'txtTag
        '
        Me.txtTag.Height = 0.1698491!
        Me.txtTag.Left = 5.625!
        Me.txtTag.Name = "txtTag"
        Me.txtTag.Style = "font-weight: bold"
        Me.txtTag.Text = "Tag"
        Me.txtTag.Top = 0.7388179!
        Me.txtTag.Width = 1.0!
        '
        'txtEmployeeNumber
        '
        Me.txtEmployeeNumber.Height = 0.1698491!
        Me.txtEmployeeNumber.Left = 5.625!
        Me.txtEmployeeNumber.Name = "txtEmployeeNumber"
        Me.txtEmployeeNumber.Style = "font-weight: bold"
        Me.txtEmployeeNumber.Text = "EmployeeNumber"
        Me.txtEmployeeNumber.Top = 0.920637!
        Me.txtEmployeeNumber.Width = 1.0!
        '
        'lblPayCycle
        '
        Me.lblPayCycle.Height = 0.2!
        Me.lblPayCycle.HyperLink = Nothing
        Me.lblPayCycle.Left = 3.05!
        Me.lblPayCycle.Name = "lblPayCycle"
        Me.lblPayCycle.Style = "font-family: Arial; font-size: 9pt; font-weight: bold"
        Me.lblPayCycle.Text = "Pay Cycle:"
        Me.lblPayCycle.Top = 1.214!
        Me.lblPayCycle.Width = 1.05!
        '
        'lblFederalClaim
        '
        Me.lblFederalClaim.Height = 0.2!
        Me.lblFederalClaim.HyperLink = Nothing
        Me.lblFederalClaim.Left = 3.05!
        Me.lblFederalClaim.Name = "lblFederalClaim"
        Me.lblFederalClaim.Style = "font-family: Arial; font-size: 9pt; font-weight: bold"
        Me.lblFederalClaim.Text = "TD1 Federal Claim Amount:"
        Me.lblFederalClaim.Top = 1.614!
        Me.lblFederalClaim.Width = 2.563!
        '
        'lblAddTaxDeduction
        '
        Me.lblAddTaxDeduction.Height = 0.2!
        Me.lblAddTaxDeduction.HyperLink = Nothing
        Me.lblAddTaxDeduction.Left = 3.05!
        Me.lblAddTaxDeduction.Name = "lblAddTaxDeduction"
        Me.lblAddTaxDeduction.Style = "font-family: Arial; font-size: 9pt; font-weight: bold"
        Me.lblAddTaxDeduction.Text = "Additional Tax Deduction:"
        Me.lblAddTaxDeduction.Top = 2.014!
        Me.lblAddTaxDeduction.Visible = False
        Me.lblAddTaxDeduction.Width = 2.563!
        '
        'lblProvClaimAmount
        '
        Me.lblProvClaimAmount.Height = 0.2!
        Me.lblProvClaimAmount.HyperLink = Nothing
        Me.lblProvClaimAmount.Left = 3.05!
        Me.lblProvClaimAmount.Name = "lblProvClaimAmount"
        Me.lblProvClaimAmount.Style = "font-family: Arial; font-size: 9pt; font-weight: bold"
        Me.lblProvClaimAmount.Text = "TD1 Provincial Claim Amount:"
        Me.lblProvClaimAmount.Top = 1.814!
        Me.lblProvClaimAmount.Width = 2.563!
        '
        'lblTaxTable
        '
        Me.lblTaxTable.Height = 0.2!
        Me.lblTaxTable.HyperLink = Nothing
        Me.lblTaxTable.Left = 3.05!
        Me.lblTaxTable.Name = "lblTaxTable"
        Me.lblTaxTable.Style = "font-family: Arial; font-size: 9pt; font-weight: bold"
        Me.lblTaxTable.Text = "Tax Table:"
        Me.lblTaxTable.Top = 1.414!
        Me.lblTaxTable.Width = 2.563!
        '
        'lblRetainVacationPay
        '
        Me.lblRetainVacationPay.Height = 0.2!
        Me.lblRetainVacationPay.HyperLink = Nothing
        Me.lblRetainVacationPay.Left = 3.05!
        Me.lblRetainVacationPay.Name = "lblRetainVacationPay"
        Me.lblRetainVacationPay.Style = "font-family: Arial; font-size: 9pt; font-weight: bold"
        Me.lblRetainVacationPay.Text = "Retain Vacation Pay:"
        Me.lblRetainVacationPay.Top = 2.214!
        Me.lblRetainVacationPay.Width = 2.0!
        '
        'lblVacationExpense
        '
        Me.lblVacationExpense.Height = 0.2!
        Me.lblVacationExpense.HyperLink = Nothing
        Me.lblVacationExpense.Left = 3.05!
        Me.lblVacationExpense.Name = "lblVacationExpense"
        Me.lblVacationExpense.Style = "font-family: Arial; font-size: 9pt; font-weight: bold"
        Me.lblVacationExpense.Text = "Vacation Pay Expense:"
        Me.lblVacationExpense.Top = 2.414!
        Me.lblVacationExpense.Width = 2.563!
        '
        'lblAccruedVacation
        '
        Me.lblAccruedVacation.Height = 0.2!
        Me.lblAccruedVacation.HyperLink = Nothing
        Me.lblAccruedVacation.Left = 3.05!
        Me.lblAccruedVacation.Name = "lblAccruedVacation"
        Me.lblAccruedVacation.Style = "font-family: Arial; font-size: 9pt; font-weight: bold"
        Me.lblAccruedVacation.Text = "Accrued Vacation Pay:"
        Me.lblAccruedVacation.Top = 2.614!
        Me.lblAccruedVacation.Width = 2.563!
        '
        'lblAccruedAdvances
        '
        Me.lblAccruedAdvances.Height = 0.2!
        Me.lblAccruedAdvances.HyperLink = Nothing
        Me.lblAccruedAdvances.Left = 3.05!
        Me.lblAccruedAdvances.Name = "lblAccruedAdvances"
        Me.lblAccruedAdvances.Style = "font-family: Arial; font-size: 9pt; font-weight: bold"
        Me.lblAccruedAdvances.Text = "Accrued Advances:"
        Me.lblAccruedAdvances.Top = 2.814!
        Me.lblAccruedAdvances.Width = 2.563!
        '
        'txtAccruedAdv
        '
        Me.txtAccruedAdv.Height = 0.2!
        Me.txtAccruedAdv.Left = 5.7!
        Me.txtAccruedAdv.Name = "txtAccruedAdv"
        Me.txtAccruedAdv.Style = "font-family: Arial; font-size: 9pt; text-align: right"
        Me.txtAccruedAdv.Text = "AccruedAdvances"
        Me.txtAccruedAdv.Top = 2.814!
        Me.txtAccruedAdv.Width = 0.938!
        '
        'txtAccruedVacPay
        '
        Me.txtAccruedVacPay.Height = 0.2!
        Me.txtAccruedVacPay.Left = 5.7!
        Me.txtAccruedVacPay.Name = "txtAccruedVacPay"
        Me.txtAccruedVacPay.Style = "font-family: Arial; font-size: 9pt; text-align: right"
        Me.txtAccruedVacPay.Text = "AccruedVacationPay"
        Me.txtAccruedVacPay.Top = 2.614!
        Me.txtAccruedVacPay.Width = 0.938!
        '
        'txtVacExpAcctNo
        '
        Me.txtVacExpAcctNo.Height = 0.2!
        Me.txtVacExpAcctNo.Left = 5.7!
        Me.txtVacExpAcctNo.Name = "txtVacExpAcctNo"
        Me.txtVacExpAcctNo.Style = "font-family: Arial; font-size: 9pt; text-align: right"
        Me.txtVacExpAcctNo.Text = "VacationExpAcctNo"
        Me.txtVacExpAcctNo.Top = 2.414!
        Me.txtVacExpAcctNo.Width = 0.938!
        '
        'txtRetainVacationPay
        '
        Me.txtRetainVacationPay.Height = 0.2!
        Me.txtRetainVacationPay.Left = 5.062!
        Me.txtRetainVacationPay.Name = "txtRetainVacationPay"
        Me.txtRetainVacationPay.Style = "font-family: Arial; font-size: 9pt; text-align: right"
        Me.txtRetainVacationPay.Text = "RetainVacationPay"
        Me.txtRetainVacationPay.Top = 2.214!
        Me.txtRetainVacationPay.Width = 1.576!
        '
        'txtAdditionalDeduction
        '
        Me.txtAdditionalDeduction.Height = 0.2!
        Me.txtAdditionalDeduction.Left = 5.7!
        Me.txtAdditionalDeduction.Name = "txtAdditionalDeduction"
        Me.txtAdditionalDeduction.Style = "font-family: Arial; font-size: 9pt; text-align: right"
        Me.txtAdditionalDeduction.Text = "AdditionalDeduction"
        Me.txtAdditionalDeduction.Top = 2.014!
        Me.txtAdditionalDeduction.Visible = False
        Me.txtAdditionalDeduction.Width = 0.938!
        '
        'txtTD1ClaimP
        '
        Me.txtTD1ClaimP.Height = 0.2!
        Me.txtTD1ClaimP.Left = 5.7!
        Me.txtTD1ClaimP.Name = "txtTD1ClaimP"
        Me.txtTD1ClaimP.Style = "font-family: Arial; font-size: 9pt; text-align: right"
        Me.txtTD1ClaimP.Text = "TD1ClaimP"
        Me.txtTD1ClaimP.Top = 1.814!
        Me.txtTD1ClaimP.Width = 0.938!
        '
        'txtTD1ClaimF
        '
        Me.txtTD1ClaimF.Height = 0.2!
        Me.txtTD1ClaimF.Left = 5.7!
        Me.txtTD1ClaimF.Name = "txtTD1ClaimF"
        Me.txtTD1ClaimF.Style = "font-family: Arial; font-size: 9pt; text-align: right"
        Me.txtTD1ClaimF.Text = "TD1ClaimF"
        Me.txtTD1ClaimF.Top = 1.614!
        Me.txtTD1ClaimF.Width = 0.938!
        '
        'txtTaxTable
        '
        Me.txtTaxTable.Height = 0.2!
        Me.txtTaxTable.Left = 5.7!
        Me.txtTaxTable.Name = "txtTaxTable"
        Me.txtTaxTable.Style = "font-family: Arial; font-size: 9pt; text-align: right"
        Me.txtTaxTable.Text = "TaxTable"
        Me.txtTaxTable.Top = 1.414!
        Me.txtTaxTable.Width = 0.938!
        '
        'txtPayCycleName
        '
        Me.txtPayCycleName.Height = 0.2!
        Me.txtPayCycleName.Left = 4.13125!
        Me.txtPayCycleName.Name = "txtPayCycleName"
        Me.txtPayCycleName.Style = "font-family: Arial; font-size: 9pt; text-align: right"
        Me.txtPayCycleName.Text = "Name"
        Me.txtPayCycleName.Top = 1.214!
        Me.txtPayCycleName.Width = 2.5!
        '
        'lblStatusType
        '
        Me.lblStatusType.Height = 0.1698491!
        Me.lblStatusType.HyperLink = Nothing
        Me.lblStatusType.Left = 5.625!
        Me.lblStatusType.Name = "lblStatusType"
        Me.lblStatusType.Style = "font-weight: bold"
        Me.lblStatusType.Text = "lblStatusType"
        Me.lblStatusType.Top = 0.557!
        Me.lblStatusType.Width = 1.0!
        '
        'lblRL1Number
        '
        Me.lblRL1Number.Height = 0.2!
        Me.lblRL1Number.HyperLink = Nothing
        Me.lblRL1Number.Left = 0!
        Me.lblRL1Number.Name = "lblRL1Number"
        Me.lblRL1Number.Style = "font-size: 9pt; font-weight: bold"
        Me.lblRL1Number.Text = "RL-1 Number(s):"
        Me.lblRL1Number.Top = 3.322!
        Me.lblRL1Number.Width = 1.55!
        '
        'txtRL1Numbers
        '
        Me.txtRL1Numbers.DataField = ""
        Me.txtRL1Numbers.DistinctField = ""
        Me.txtRL1Numbers.Height = 0.4!
        Me.txtRL1Numbers.Left = 1.6!
        Me.txtRL1Numbers.Name = "txtRL1Numbers"
        Me.txtRL1Numbers.Style = "font-size: 9pt; vertical-align: top"
        Me.txtRL1Numbers.SummaryGroup = ""
        Me.txtRL1Numbers.Text = "RL1Number(s)"
        Me.txtRL1Numbers.Top = 3.322!
        Me.txtRL1Numbers.Width = 5.025001!
        '
        'lblSINExpiryDate
        '
        Me.lblSINExpiryDate.Height = 0.2!
        Me.lblSINExpiryDate.HyperLink = Nothing
        Me.lblSINExpiryDate.Left = 0!
        Me.lblSINExpiryDate.Name = "lblSINExpiryDate"
        Me.lblSINExpiryDate.Style = "font-size: 9pt; font-weight: bold"
        Me.lblSINExpiryDate.Text = "    Expires:"
        Me.lblSINExpiryDate.Top = 2.014!
        Me.lblSINExpiryDate.Width = 1.55!
        '
        'txtSINExpiryDate
        '
        Me.txtSINExpiryDate.Height = 0.2!
        Me.txtSINExpiryDate.Left = 1.6!
        Me.txtSINExpiryDate.Name = "txtSINExpiryDate"
        Me.txtSINExpiryDate.OutputFormat = resources.GetString("txtSINExpiryDate.OutputFormat")
        Me.txtSINExpiryDate.Style = "font-size: 9pt"
        Me.txtSINExpiryDate.Text = "SINExpiryDate"
        Me.txtSINExpiryDate.Top = 2.014!
        Me.txtSINExpiryDate.Width = 1.375!
        '
        'lblWCBRate
        '
        Me.lblWCBRate.Height = 0.2!
        Me.lblWCBRate.HyperLink = Nothing
        Me.lblWCBRate.Left = 0!
        Me.lblWCBRate.Name = "lblWCBRate"
        Me.lblWCBRate.Style = "font-family: Arial; font-size: 9pt; font-weight: bold"
        Me.lblWCBRate.Text = "WCB Rate :"
        Me.lblWCBRate.Top = 2.814!
        Me.lblWCBRate.Width = 1.55!
        '
        'txtWCBRate
        '
        Me.txtWCBRate.Height = 0.2!
        Me.txtWCBRate.Left = 1.6!
        Me.txtWCBRate.Name = "txtWCBRate"
        Me.txtWCBRate.Style = "font-family: Arial; font-size: 9pt; text-align: left"
        Me.txtWCBRate.Text = "WCBRate"
        Me.txtWCBRate.Top = 2.828!
        Me.txtWCBRate.Width = 1.375!
        '
        'lblRPPDPSP
        '
        Me.lblRPPDPSP.Height = 0.3120002!
        Me.lblRPPDPSP.HyperLink = Nothing
        Me.lblRPPDPSP.Left = 3.062!
        Me.lblRPPDPSP.Name = "lblRPPDPSP"
        Me.lblRPPDPSP.Style = "font-size: 9pt; font-weight: bold"
        Me.lblRPPDPSP.Text = "RPP or DPSP Registration Number:"
        Me.lblRPPDPSP.Top = 3.0!
        Me.lblRPPDPSP.Width = 2.125!
        '
        'txtRPPDPSP
        '
        Me.txtRPPDPSP.Height = 0.1859998!
        Me.txtRPPDPSP.Left = 5.7!
        Me.txtRPPDPSP.Name = "txtRPPDPSP"
        Me.txtRPPDPSP.Style = "font-size: 9pt; text-align: right"
        Me.txtRPPDPSP.Text = "RPPNumber"
        Me.txtRPPDPSP.Top = 3.126!
        Me.txtRPPDPSP.Width = 0.9380002!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTypeSection, Me.lblRateTitle, Me.lblAmountTitle, Me.Line2, Me.lblNonCash})
        Me.GroupHeader2.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.All
        Me.GroupHeader2.Height = 0.2076389!
        Me.GroupHeader2.KeepTogether = True
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'lblTypeSection
        '
        Me.lblTypeSection.Height = 0.2!
        Me.lblTypeSection.HyperLink = Nothing
        Me.lblTypeSection.Left = 0!
        Me.lblTypeSection.Name = "lblTypeSection"
        Me.lblTypeSection.Style = "font-weight: bold"
        Me.lblTypeSection.Text = "lblTypeSection"
        Me.lblTypeSection.Top = 0!
        Me.lblTypeSection.Width = 1.167!
        '
        'lblRateTitle
        '
        Me.lblRateTitle.Height = 0.2!
        Me.lblRateTitle.HyperLink = Nothing
        Me.lblRateTitle.Left = 4.5625!
        Me.lblRateTitle.Name = "lblRateTitle"
        Me.lblRateTitle.Style = "font-weight: bold; text-align: right"
        Me.lblRateTitle.Text = "lblRateTitle"
        Me.lblRateTitle.Top = 0!
        Me.lblRateTitle.Width = 0.875!
        '
        'lblAmountTitle
        '
        Me.lblAmountTitle.Height = 0.2!
        Me.lblAmountTitle.HyperLink = Nothing
        Me.lblAmountTitle.Left = 5.625!
        Me.lblAmountTitle.Name = "lblAmountTitle"
        Me.lblAmountTitle.Style = "font-weight: bold; text-align: right"
        Me.lblAmountTitle.Text = "lblAmountTitle"
        Me.lblAmountTitle.Top = 0!
        Me.lblAmountTitle.Width = 1.0625!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.1818182!
        Me.Line2.Width = 6.6875!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 6.6875!
        Me.Line2.Y1 = 0.1818182!
        Me.Line2.Y2 = 0.1818182!
        '
        'lblNonCash
        '
        Me.lblNonCash.Height = 0.2!
        Me.lblNonCash.HyperLink = Nothing
        Me.lblNonCash.Left = 3.05!
        Me.lblNonCash.Name = "lblNonCash"
        Me.lblNonCash.Style = "font-weight: bold; text-align: right"
        Me.lblNonCash.Text = "lblNonCash"
        Me.lblNonCash.Top = 0!
        Me.lblNonCash.Width = 1.242!
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader1.Height = 1.042!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Height = 0.0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'rptEmployeeListingDetail
        '
        Me.PageSettings.DefaultPaperSize = False
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.4881944!
        Me.PageSettings.Margins.Right = 0.7638889!
        Me.PageSettings.Margins.Top = 0.4881944!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.7085!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weigh" &
                        "t: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: b" &
                        "old; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight" &
                        ": bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtNonCash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProvince, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPostalCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBirthDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateHired, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateTerminated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProvince, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPostalCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateOfBirth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateHired, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateTerminated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLastFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEmpNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayCycle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFederalClaim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddTaxDeduction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProvClaimAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRetainVacationPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVacationExpense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccruedVacation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccruedAdvances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccruedAdv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccruedVacPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVacExpAcctNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRetainVacationPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdditionalDeduction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTD1ClaimP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTD1ClaimF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayCycleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatusType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRL1Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRL1Numbers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSINExpiryDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSINExpiryDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWCBRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWCBRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRPPDPSP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRPPDPSP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTypeSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRateTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNonCash, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents lblWCBRate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtWCBRate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblRPPDPSP As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtRPPDPSP As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblNonCash As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents lblAddress1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAddress2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTown As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblProvince As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblPostalCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblPhone As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblFax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblSIN As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblBirthDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblDateHired As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblDateTerminated As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtAddress1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAddress2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCity As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtProvince As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPhone As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPostalCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtFax As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSIN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtDateOfBirth As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtDateHired As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtDateTerminated As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblLastFirstName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents lblStatus As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTag As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblEmpNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtTag As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblPayCycle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblFederalClaim As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAddTaxDeduction As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblProvClaimAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTaxTable As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblRetainVacationPay As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblVacationExpense As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAccruedVacation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAccruedAdvances As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtAccruedAdv As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAccruedVacPay As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtVacExpAcctNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRetainVacationPay As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAdditionalDeduction As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTD1ClaimP As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTD1ClaimF As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTaxTable As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPayCycleName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblStatusType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblRL1Number As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtRL1Numbers As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblTypeSection As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblRateTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAmountTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblDetailName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtNonCash As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblSINExpiryDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtSINExpiryDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
