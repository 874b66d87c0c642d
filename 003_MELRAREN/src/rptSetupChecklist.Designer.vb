<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rptSetupChecklist
	Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(
         ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptSetupChecklist))
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblPageHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtBusinessInfo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPriorYearTaxReturn = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTrialBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGSTReceivable = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPersonalPortion = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLoanBalances = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtReceivableList = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayableList = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtArgiInvest = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayrollInfo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCoopEquity = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOpenInventory = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCapitalAssetList = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayrollRemittance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCreditCards = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.shpBusinessName = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.shpTrialBalance = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.shpPriorYearTaxReturn = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.shpCreditCards = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.shpOpenInventory = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.shpCoopEquity = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.shpAgriInvest = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.shpPayableList = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.shpReceivableList = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.shpLoanBalances = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.shpPersonalPortions = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.shpGSTReceivable = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.shpPayrollInfo = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.shpPayrollRemittance = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.shpCapitalAssetList = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txtBankBalances = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.shpBankBalances = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        CType(Me.lblPageHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPriorYearTaxReturn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTrialBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSTReceivable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPersonalPortion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoanBalances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReceivableList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayableList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArgiInvest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayrollInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCoopEquity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpenInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCapitalAssetList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayrollRemittance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreditCards, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBankBalances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPageHeader})
        Me.PageHeader1.Height = 0.6666667!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'lblPageHeader
        '
        Me.lblPageHeader.Height = 0.312!
        Me.lblPageHeader.HyperLink = Nothing
        Me.lblPageHeader.Left = 1.187!
        Me.lblPageHeader.Name = "lblPageHeader"
        Me.lblPageHeader.Style = "font-size: 15.75pt"
        Me.lblPageHeader.Text = "Setup information required for AgExpert Analyst"
        Me.lblPageHeader.Top = 0.125!
        Me.lblPageHeader.Width = 5.187!
        '
        'Detail1
        '
        Me.Detail1.CanGrow = False
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtBusinessInfo, Me.txtPriorYearTaxReturn, Me.txtTrialBalance, Me.txtGSTReceivable, Me.txtPersonalPortion, Me.txtLoanBalances, Me.txtReceivableList, Me.txtPayableList, Me.txtArgiInvest, Me.txtPayrollInfo, Me.txtCoopEquity, Me.txtOpenInventory, Me.txtCapitalAssetList, Me.txtPayrollRemittance, Me.txtCreditCards, Me.shpBusinessName, Me.shpTrialBalance, Me.shpPriorYearTaxReturn, Me.shpCreditCards, Me.shpOpenInventory, Me.shpCoopEquity, Me.shpAgriInvest, Me.shpPayableList, Me.shpReceivableList, Me.shpLoanBalances, Me.shpPersonalPortions, Me.shpGSTReceivable, Me.shpPayrollInfo, Me.shpPayrollRemittance, Me.shpCapitalAssetList, Me.txtBankBalances, Me.shpBankBalances})
        Me.Detail1.Height = 6.150667!
        Me.Detail1.Name = "Detail1"
        '
        'txtBusinessInfo
        '
        Me.txtBusinessInfo.DataField = ""
        Me.txtBusinessInfo.DistinctField = ""
        Me.txtBusinessInfo.Height = 0.32!
        Me.txtBusinessInfo.Left = 0.687!
        Me.txtBusinessInfo.Name = "txtBusinessInfo"
        Me.txtBusinessInfo.ShrinkToFit = True
        Me.txtBusinessInfo.Style = "color: Black; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.txtBusinessInfo.SummaryGroup = ""
        Me.txtBusinessInfo.Text = "Business name, year and business number (GST)"
        Me.txtBusinessInfo.Top = 0.125!
        Me.txtBusinessInfo.Width = 6.125!
        '
        'txtPriorYearTaxReturn
        '
        Me.txtPriorYearTaxReturn.CanShrink = True
        Me.txtPriorYearTaxReturn.DataField = ""
        Me.txtPriorYearTaxReturn.DistinctField = ""
        Me.txtPriorYearTaxReturn.Height = 0.32!
        Me.txtPriorYearTaxReturn.Left = 0.687!
        Me.txtPriorYearTaxReturn.MultiLine = False
        Me.txtPriorYearTaxReturn.Name = "txtPriorYearTaxReturn"
        Me.txtPriorYearTaxReturn.ShrinkToFit = True
        Me.txtPriorYearTaxReturn.Style = "color: Black; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.txtPriorYearTaxReturn.SummaryGroup = ""
        Me.txtPriorYearTaxReturn.Text = "Prior year's tax return information, including Capital Cost Allowance for proprie" &
    "tors"
        Me.txtPriorYearTaxReturn.Top = 4.281!
        Me.txtPriorYearTaxReturn.Width = 6.125001!
        '
        'txtTrialBalance
        '
        Me.txtTrialBalance.CanShrink = True
        Me.txtTrialBalance.DataField = ""
        Me.txtTrialBalance.DistinctField = ""
        Me.txtTrialBalance.Height = 0.32!
        Me.txtTrialBalance.Left = 0.687!
        Me.txtTrialBalance.Name = "txtTrialBalance"
        Me.txtTrialBalance.Style = "color: Black; vertical-align: middle; ddo-shrink-to-fit: none"
        Me.txtTrialBalance.SummaryGroup = ""
        Me.txtTrialBalance.Text = "Trial Balance and ending journal entries with Schedule 8 Capital Cost for corpora" &
    "tions"
        Me.txtTrialBalance.Top = 4.656!
        Me.txtTrialBalance.Width = 6.125001!
        '
        'txtGSTReceivable
        '
        Me.txtGSTReceivable.DataField = ""
        Me.txtGSTReceivable.DistinctField = ""
        Me.txtGSTReceivable.Height = 0.32!
        Me.txtGSTReceivable.Left = 0.687!
        Me.txtGSTReceivable.MultiLine = False
        Me.txtGSTReceivable.Name = "txtGSTReceivable"
        Me.txtGSTReceivable.ShrinkToFit = True
        Me.txtGSTReceivable.Style = "color: Black; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.txtGSTReceivable.SummaryGroup = ""
        Me.txtGSTReceivable.Text = "GST receivable - last claim filed"
        Me.txtGSTReceivable.Top = 1.284!
        Me.txtGSTReceivable.Width = 6.125001!
        '
        'txtPersonalPortion
        '
        Me.txtPersonalPortion.DataField = ""
        Me.txtPersonalPortion.DistinctField = ""
        Me.txtPersonalPortion.Height = 0.32!
        Me.txtPersonalPortion.Left = 0.687!
        Me.txtPersonalPortion.MultiLine = False
        Me.txtPersonalPortion.Name = "txtPersonalPortion"
        Me.txtPersonalPortion.ShrinkToFit = True
        Me.txtPersonalPortion.Style = "color: Black; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.txtPersonalPortion.SummaryGroup = ""
        Me.txtPersonalPortion.Text = "Personal portions for utilities, vehicle and house repairs (ex: Telephone at 75% " &
    "business)"
        Me.txtPersonalPortion.Top = 1.659!
        Me.txtPersonalPortion.Width = 6.125001!
        '
        'txtLoanBalances
        '
        Me.txtLoanBalances.DataField = ""
        Me.txtLoanBalances.DistinctField = ""
        Me.txtLoanBalances.Height = 0.32!
        Me.txtLoanBalances.Left = 0.687!
        Me.txtLoanBalances.MultiLine = False
        Me.txtLoanBalances.Name = "txtLoanBalances"
        Me.txtLoanBalances.ShrinkToFit = True
        Me.txtLoanBalances.Style = "color: Black; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.txtLoanBalances.SummaryGroup = ""
        Me.txtLoanBalances.Text = "Principal balances on loan - opening"
        Me.txtLoanBalances.Top = 2.034!
        Me.txtLoanBalances.Width = 6.125001!
        '
        'txtReceivableList
        '
        Me.txtReceivableList.DataField = ""
        Me.txtReceivableList.DistinctField = ""
        Me.txtReceivableList.Height = 0.32!
        Me.txtReceivableList.Left = 0.687!
        Me.txtReceivableList.MultiLine = False
        Me.txtReceivableList.Name = "txtReceivableList"
        Me.txtReceivableList.ShrinkToFit = True
        Me.txtReceivableList.Style = "color: Black; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.txtReceivableList.SummaryGroup = ""
        Me.txtReceivableList.Text = "Receivable listing - customer names and amounts"
        Me.txtReceivableList.Top = 2.409!
        Me.txtReceivableList.Width = 6.125001!
        '
        'txtPayableList
        '
        Me.txtPayableList.DataField = ""
        Me.txtPayableList.DistinctField = ""
        Me.txtPayableList.Height = 0.32!
        Me.txtPayableList.Left = 0.687!
        Me.txtPayableList.MultiLine = False
        Me.txtPayableList.Name = "txtPayableList"
        Me.txtPayableList.ShrinkToFit = True
        Me.txtPayableList.Style = "color: Black; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.txtPayableList.SummaryGroup = ""
        Me.txtPayableList.Text = "Payable listing - supplier names and amounts owing"
        Me.txtPayableList.Top = 2.784!
        Me.txtPayableList.Width = 6.125001!
        '
        'txtArgiInvest
        '
        Me.txtArgiInvest.DataField = ""
        Me.txtArgiInvest.DistinctField = ""
        Me.txtArgiInvest.Height = 0.32!
        Me.txtArgiInvest.Left = 0.687!
        Me.txtArgiInvest.MultiLine = False
        Me.txtArgiInvest.Name = "txtArgiInvest"
        Me.txtArgiInvest.ShrinkToFit = True
        Me.txtArgiInvest.Style = "color: Black; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.txtArgiInvest.SummaryGroup = ""
        Me.txtArgiInvest.Text = "AgriInvest balances"
        Me.txtArgiInvest.Top = 3.159!
        Me.txtArgiInvest.Width = 6.125001!
        '
        'txtPayrollInfo
        '
        Me.txtPayrollInfo.CanShrink = True
        Me.txtPayrollInfo.DataField = ""
        Me.txtPayrollInfo.DistinctField = ""
        Me.txtPayrollInfo.Height = 0.32!
        Me.txtPayrollInfo.Left = 0.686!
        Me.txtPayrollInfo.MultiLine = False
        Me.txtPayrollInfo.Name = "txtPayrollInfo"
        Me.txtPayrollInfo.ShrinkToFit = True
        Me.txtPayrollInfo.Style = "color: Black; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.txtPayrollInfo.SummaryGroup = ""
        Me.txtPayrollInfo.Text = "Payroll information - employee details, etc."
        Me.txtPayrollInfo.Top = 5.781!
        Me.txtPayrollInfo.Width = 6.125001!
        '
        'txtCoopEquity
        '
        Me.txtCoopEquity.DataField = ""
        Me.txtCoopEquity.DistinctField = ""
        Me.txtCoopEquity.Height = 0.32!
        Me.txtCoopEquity.Left = 0.687!
        Me.txtCoopEquity.MultiLine = False
        Me.txtCoopEquity.Name = "txtCoopEquity"
        Me.txtCoopEquity.ShrinkToFit = True
        Me.txtCoopEquity.Style = "color: Black; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.txtCoopEquity.SummaryGroup = ""
        Me.txtCoopEquity.Text = "Co-op equity balances (ex: UFA patronage accounts)"
        Me.txtCoopEquity.Top = 3.534!
        Me.txtCoopEquity.Width = 6.125001!
        '
        'txtOpenInventory
        '
        Me.txtOpenInventory.DataField = ""
        Me.txtOpenInventory.DistinctField = ""
        Me.txtOpenInventory.Height = 0.3120001!
        Me.txtOpenInventory.Left = 0.687!
        Me.txtOpenInventory.MultiLine = False
        Me.txtOpenInventory.Name = "txtOpenInventory"
        Me.txtOpenInventory.ShrinkToFit = True
        Me.txtOpenInventory.Style = "color: Black; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.txtOpenInventory.SummaryGroup = ""
        Me.txtOpenInventory.Text = "Opening inventory balances - commodity descriptions, quantities and values"
        Me.txtOpenInventory.Top = 3.909!
        Me.txtOpenInventory.Width = 6.125001!
        '
        'txtCapitalAssetList
        '
        Me.txtCapitalAssetList.CanShrink = True
        Me.txtCapitalAssetList.DataField = ""
        Me.txtCapitalAssetList.DistinctField = ""
        Me.txtCapitalAssetList.Height = 0.32!
        Me.txtCapitalAssetList.Left = 0.687!
        Me.txtCapitalAssetList.Name = "txtCapitalAssetList"
        Me.txtCapitalAssetList.ShrinkToFit = True
        Me.txtCapitalAssetList.Style = "color: Black; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.txtCapitalAssetList.SummaryGroup = ""
        Me.txtCapitalAssetList.Text = "Capital asset list, if available"
        Me.txtCapitalAssetList.Top = 5.031!
        Me.txtCapitalAssetList.Width = 6.125001!
        '
        'txtPayrollRemittance
        '
        Me.txtPayrollRemittance.CanShrink = True
        Me.txtPayrollRemittance.DataField = ""
        Me.txtPayrollRemittance.DistinctField = ""
        Me.txtPayrollRemittance.Height = 0.32!
        Me.txtPayrollRemittance.Left = 0.686!
        Me.txtPayrollRemittance.MultiLine = False
        Me.txtPayrollRemittance.Name = "txtPayrollRemittance"
        Me.txtPayrollRemittance.ShrinkToFit = True
        Me.txtPayrollRemittance.Style = "color: Black; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.txtPayrollRemittance.SummaryGroup = ""
        Me.txtPayrollRemittance.Text = "Last filed payroll remittance"
        Me.txtPayrollRemittance.Top = 5.406!
        Me.txtPayrollRemittance.Width = 6.125!
        '
        'txtCreditCards
        '
        Me.txtCreditCards.DataField = ""
        Me.txtCreditCards.DistinctField = ""
        Me.txtCreditCards.Height = 0.32!
        Me.txtCreditCards.Left = 0.687!
        Me.txtCreditCards.Name = "txtCreditCards"
        Me.txtCreditCards.ShrinkToFit = True
        Me.txtCreditCards.Style = "color: Black; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.txtCreditCards.SummaryGroup = ""
        Me.txtCreditCards.Text = "List of credit cards and outstanding balances from the last statement. Also includ" &
    "e first month's statement."
        Me.txtCreditCards.Top = 0.899!
        Me.txtCreditCards.Width = 6.125!
        '
        'shpBusinessName
        '
        Me.shpBusinessName.Height = 0.275!
        Me.shpBusinessName.Left = 0.25!
        Me.shpBusinessName.Name = "shpBusinessName"
        Me.shpBusinessName.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpBusinessName.Top = 0.125!
        Me.shpBusinessName.Width = 0.275!
        '
        'shpTrialBalance
        '
        Me.shpTrialBalance.Height = 0.275!
        Me.shpTrialBalance.Left = 0.2500001!
        Me.shpTrialBalance.Name = "shpTrialBalance"
        Me.shpTrialBalance.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpTrialBalance.Top = 4.656!
        Me.shpTrialBalance.Width = 0.275!
        '
        'shpPriorYearTaxReturn
        '
        Me.shpPriorYearTaxReturn.Height = 0.275!
        Me.shpPriorYearTaxReturn.Left = 0.2500001!
        Me.shpPriorYearTaxReturn.Name = "shpPriorYearTaxReturn"
        Me.shpPriorYearTaxReturn.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpPriorYearTaxReturn.Top = 4.281!
        Me.shpPriorYearTaxReturn.Width = 0.275!
        '
        'shpCreditCards
        '
        Me.shpCreditCards.Height = 0.275!
        Me.shpCreditCards.Left = 0.2500001!
        Me.shpCreditCards.Name = "shpCreditCards"
        Me.shpCreditCards.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpCreditCards.Top = 0.899!
        Me.shpCreditCards.Width = 0.275!
        '
        'shpOpenInventory
        '
        Me.shpOpenInventory.Height = 0.275!
        Me.shpOpenInventory.Left = 0.2500001!
        Me.shpOpenInventory.Name = "shpOpenInventory"
        Me.shpOpenInventory.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpOpenInventory.Top = 3.909!
        Me.shpOpenInventory.Width = 0.275!
        '
        'shpCoopEquity
        '
        Me.shpCoopEquity.Height = 0.275!
        Me.shpCoopEquity.Left = 0.2500001!
        Me.shpCoopEquity.Name = "shpCoopEquity"
        Me.shpCoopEquity.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpCoopEquity.Top = 3.534!
        Me.shpCoopEquity.Width = 0.275!
        '
        'shpAgriInvest
        '
        Me.shpAgriInvest.Height = 0.275!
        Me.shpAgriInvest.Left = 0.2500001!
        Me.shpAgriInvest.Name = "shpAgriInvest"
        Me.shpAgriInvest.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpAgriInvest.Top = 3.159!
        Me.shpAgriInvest.Width = 0.275!
        '
        'shpPayableList
        '
        Me.shpPayableList.Height = 0.275!
        Me.shpPayableList.Left = 0.2500001!
        Me.shpPayableList.Name = "shpPayableList"
        Me.shpPayableList.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpPayableList.Top = 2.784!
        Me.shpPayableList.Width = 0.275!
        '
        'shpReceivableList
        '
        Me.shpReceivableList.Height = 0.275!
        Me.shpReceivableList.Left = 0.2500001!
        Me.shpReceivableList.Name = "shpReceivableList"
        Me.shpReceivableList.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpReceivableList.Top = 2.409!
        Me.shpReceivableList.Width = 0.275!
        '
        'shpLoanBalances
        '
        Me.shpLoanBalances.Height = 0.275!
        Me.shpLoanBalances.Left = 0.2500001!
        Me.shpLoanBalances.Name = "shpLoanBalances"
        Me.shpLoanBalances.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpLoanBalances.Top = 2.034!
        Me.shpLoanBalances.Width = 0.275!
        '
        'shpPersonalPortions
        '
        Me.shpPersonalPortions.Height = 0.275!
        Me.shpPersonalPortions.Left = 0.2500001!
        Me.shpPersonalPortions.Name = "shpPersonalPortions"
        Me.shpPersonalPortions.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpPersonalPortions.Top = 1.659!
        Me.shpPersonalPortions.Width = 0.275!
        '
        'shpGSTReceivable
        '
        Me.shpGSTReceivable.Height = 0.275!
        Me.shpGSTReceivable.Left = 0.2500001!
        Me.shpGSTReceivable.Name = "shpGSTReceivable"
        Me.shpGSTReceivable.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpGSTReceivable.Top = 1.284!
        Me.shpGSTReceivable.Width = 0.275!
        '
        'shpPayrollInfo
        '
        Me.shpPayrollInfo.Height = 0.275!
        Me.shpPayrollInfo.Left = 0.2500001!
        Me.shpPayrollInfo.Name = "shpPayrollInfo"
        Me.shpPayrollInfo.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpPayrollInfo.Top = 5.781!
        Me.shpPayrollInfo.Width = 0.275!
        '
        'shpPayrollRemittance
        '
        Me.shpPayrollRemittance.Height = 0.275!
        Me.shpPayrollRemittance.Left = 0.2500001!
        Me.shpPayrollRemittance.Name = "shpPayrollRemittance"
        Me.shpPayrollRemittance.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpPayrollRemittance.Top = 5.406!
        Me.shpPayrollRemittance.Width = 0.275!
        '
        'shpCapitalAssetList
        '
        Me.shpCapitalAssetList.Height = 0.275!
        Me.shpCapitalAssetList.Left = 0.2500001!
        Me.shpCapitalAssetList.Name = "shpCapitalAssetList"
        Me.shpCapitalAssetList.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpCapitalAssetList.Top = 5.031!
        Me.shpCapitalAssetList.Width = 0.275!
        '
        'txtBankBalances
        '
        Me.txtBankBalances.DistinctField = ""
        Me.txtBankBalances.Height = 0.32!
        Me.txtBankBalances.Left = 0.687!
        Me.txtBankBalances.Name = "txtBankBalances"
        Me.txtBankBalances.ShrinkToFit = True
        Me.txtBankBalances.Style = "color: Black; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.txtBankBalances.SummaryGroup = ""
        Me.txtBankBalances.Text = " !!Bank Balances and statements"
        Me.txtBankBalances.Top = 0.5090001!
        Me.txtBankBalances.Width = 6.125!
        '
        'shpBankBalances
        '
        Me.shpBankBalances.Height = 0.275!
        Me.shpBankBalances.Left = 0.25!
        Me.shpBankBalances.Name = "shpBankBalances"
        Me.shpBankBalances.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpBankBalances.Top = 0.5090001!
        Me.shpBankBalances.Width = 0.275!
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'rptSetupChecklist
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.927083!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; f" &
            "ont-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblPageHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPriorYearTaxReturn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTrialBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSTReceivable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPersonalPortion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoanBalances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReceivableList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayableList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArgiInvest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayrollInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCoopEquity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpenInventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCapitalAssetList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayrollRemittance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreditCards, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBankBalances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents lblPageHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtBusinessInfo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPriorYearTaxReturn As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTrialBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtGSTReceivable As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPersonalPortion As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtLoanBalances As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtReceivableList As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPayableList As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtArgiInvest As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPayrollInfo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCoopEquity As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtOpenInventory As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCapitalAssetList As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPayrollRemittance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCreditCards As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents shpBusinessName As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents shpTrialBalance As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents shpPriorYearTaxReturn As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents shpCreditCards As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents shpOpenInventory As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents shpCoopEquity As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents shpAgriInvest As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents shpPayableList As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents shpReceivableList As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents shpLoanBalances As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents shpPersonalPortions As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents shpGSTReceivable As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents shpPayrollInfo As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents shpPayrollRemittance As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents shpCapitalAssetList As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents txtBankBalances As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents shpBankBalances As GrapeCity.ActiveReports.SectionReportModel.Shape
End Class
