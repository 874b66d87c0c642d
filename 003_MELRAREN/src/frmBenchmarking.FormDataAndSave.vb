' Sets up the frmBenchmarking form, moves its settings between a benchmarking setup object and the
' controls on five report tabs, and saves them. On load the controls, captions and combos are
' prepared first, then GetData fills the setup object and its account and enterprise lists, either
' as defaults or from saved data. MapToForm writes them into the controls, and EnableForm sets
' which controls are enabled or visible. Saving reverses this: MapFromForm copies the controls
' back, then the manager inserts or updates depending on mintEditMode. Two dirty helpers track
' edits, and only mobjDirtyHelper decides whether closing asks to save.
Imports GrapeCity.ActiveReports.Document.Section
Imports System.Text
Imports C1.Win.C1FlexGrid
Imports AgLibrary.ADODB
Imports C1.Win.C1InputPanel
Imports C1.Win.C1SuperTooltip
#Region " Form "
Partial Class frmBenchmarking
   Inherits frmBase

   '---------------------------------------------------------------------------------
   ' Form Control Objects
   '---------------------------------------------------------------------------------
#Region " Control Objects "

#End Region

   '---------------------------------------------------------------------------------
   ' Constants, Variables, Objects
   '---------------------------------------------------------------------------------
#Region " Constants, Variables, Objects "

#Region " Constants "

#End Region

#Region " Objects "

   '---------------------------------------------------------------------------------
   ' Reports
   '---------------------------------------------------------------------------------
#Region " Reports "

#End Region

#End Region

#Region " Variables "

   ' Dirty Helpers

#End Region

#End Region

#Region " Form Events "

   ''' <summary>
   ''' The order of steps matters: controls, captions and combos are set up before GetData, because
   ''' MapToForm writes into combos and date edits that must already hold their lists and ranges.
   ''' EnableForm runs before mblnLoading is cleared, so its enterprise-selection prompt cannot open
   ''' during load.
   ''' </summary>
   Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

      ' Setup ( Controls and the Dirty Helper with Events )
      AESetupBase(Me)

      ' Set the border style of the form.
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable

      ' Set the original size of all the flex grids
      flxResultsPUC.agxSetOriginalSize()
      ' Each result grid records its original size before utlForm.GetPositionSize can change the
      ' form's size.
      flxResultsASP.agxSetOriginalSize()
      flxResultsEM.agxSetOriginalSize()
      flxResultsFR.agxSetOriginalSize()
      flxResultsCOP.agxSetOriginalSize()

      utlForm.GetPositionSize(Me)

      ' Setup the Dirty Helpers
      mobjDirtyHelper.CreateEvents(Me)
      ' The result grids are taken off the dirty helper, so filling them with report output does
      ' not mark the form as changed.
      mobjDirtyHelper.RemoveEvent(flxResultsPUC)
      mobjDirtyHelper.RemoveEvent(flxResultsASP)
      mobjDirtyHelper.RemoveEvent(flxResultsEM)
      mobjDirtyHelper.RemoveEvent(flxResultsFR)
      mobjDirtyHelper.RemoveEvent(flxResultsCOP)

      'Some of the controls will not mark as dirty but make appear teh form dirty
      mobjDirtyTemp.CreateEvent(ctxtQuantityPUC)
      mobjDirtyTemp.CreateEvent(cboQuantityLabelPUC)
      mobjDirtyTemp.CreateEvent(txtStartDateASP)
      mobjDirtyTemp.CreateEvent(txtEndDateASP)
      mobjDirtyTemp.CreateEvent(txtEndDateFR)
      mobjDirtyTemp.CreateEvent(ctxtQuantityCOP)

      ' Set the form colours.
      chtResultsEM.BackColor = Color.GhostWhite
      chtResultsFR.BackColor = Color.GhostWhite
      chtResultsCOP.BackColor = Color.GhostWhite
      Me.BackColor = Color.GhostWhite
      tbpASP.BackColor = Color.GhostWhite
      tbpEM.BackColor = Color.GhostWhite
      tbpFR.BackColor = Color.GhostWhite
      tbpPUC.BackColor = Color.GhostWhite
      tbpCOP.BackColor = Color.GhostWhite

      ' Reports
      mobjReports.InitAll()

      ' Captions
      SetCaptions()

      ' Controls
      SetControls()

      ' Combos are loaded here, after SetControls and before GetData, so that MapToForm can select
      ' saved values in them.
      LoadCombos()

      ' Get Data
      GetData()

      ' Enable / Disable Controls
      EnableForm()

      ' Data is now loaded, set to false
      mblnLoading = False

   End Sub

   ''' <summary>
   ''' Shown runs after Load. Control setup and MapToForm can raise change events that the helpers
   ''' record, so both flags are reset here. This lets the form open clean, and the first PUC report
   ''' is built with the same False argument used when switching tabs.
   ''' </summary>
   Private Sub frm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

      ' Always make sure the form is not initially dirty after it is loaded
      mobjDirtyHelper.IsDirty = False

      ' Always make sure the form is not initially dirty after it is loaded
      mobjDirtyTemp.IsDirty = False

      ' Show the report.
      GenerateReportPUC(False)

   End Sub

#End Region

#Region " Methods "

#Region " Captions "

   ''' <summary>
   ''' Each caption comes from utlMsg.GetString using a numeric message id and three empty
   ''' arguments. The trailing comment on each line gives the English text it stands for.
   ''' </summary>
   Private Sub SetCaptions()
      ' Start Generate Captions

      Me.Text = utlMsg.GetString(1466918692, "", "", "") ' Benchmarking
      btnCancel.Text = utlMsg.GetString(-227292745, "", "", "") ' Cancel
      btnGenerate.Text = utlMsg.GetString(711899231, "", "", "") ' Generate
      btnSave.Text = utlMsg.GetString(-952164610, "", "", "") ' Save

      ' End Generate Captions

      'Common Captions

      btnCriteria.Text = utlMsg.GetString(-1660778549, "", "", "") ' Show Criteria

      'Production Unit Costing Screen Captions
      lblMenuPUC.Text = utlMsg.GetString(-1944509705, "", "", "")  'Production Unit Costing
      lblAccountMethodPUC.Text = utlMsg.GetString(324882990, "", "", "")  ' Accounting Method
      lblAccountsPUC.Text = utlMsg.GetString(1295637240, "", "", "")  ' Accounts
      optMethodAccrualPUC.Text = utlMsg.GetString(1154933601, "", "", "") 'Accrual
      optTypeAccountPUC.Text = utlMsg.GetString(-286786982, "", "", "")  ' Account Summaries
      optTypeEnterprisePUC.Text = utlMsg.GetString(-1499211996, "", "", "")  'Enterprise Summaries
      optMethodCashPUC.Text = utlMsg.GetString(-1307936481, "", "", "")  'Cash
      lblProductionUnitsPUC.Text = utlMsg.GetString(-1354776170, "", "", "")  'Production Units
      lblOptionsPUC.Text = utlMsg.GetString(-911056530, "", "", "")  ' Options
      lnkEnterprisesPUC.Text = utlMsg.GetString(821647101, "", "", "")  ' Enterprises
      lnkExpenseAccountsPUC.Text = utlMsg.GetString(954638141, "", "", "")  'Expense Accounts
      lnkIncomeAccountsPUC.Text = utlMsg.GetString(1897506434, "", "", "")  'Income Accounts
      chkShowFiveYearPUC.Text = utlMsg.GetString(1313312330, "", "", "")  '"&Show five years"
      optTypeSummaryPUC.Text = utlMsg.GetString(-1302985607, "", "", "")  '"Summary"
      lblTypeOfReportPUC.Text = utlMsg.GetString(7907595, "", "", "")  '"Type of Report"

      'Average Sale Price Screen Captions
      lblMenuASP.Text = utlMsg.GetString(-882725173, "", "", "")  'Average Sale Price
      lblDateRengeASP.Text = utlMsg.GetString(1785051159, "", "", "")  'Date Range
      lblOptionsASP.Text = utlMsg.GetString(251742406, "", "", "")  'Options
      lnkDateRangeASP.Text = utlMsg.GetString(43676458, "", "", "")  'Select Date Range
      lnkIncomeAccountsASP.Text = utlMsg.GetString(-811432282, "", "", "")  ' Income Accounts
      chkShowZeroBalancesASP.Text = utlMsg.GetString(-38783040, "", "", "")  'Show zero balance accounts
      lblAccountsASP.Text = utlMsg.GetString(952703308, "", "", "")  ' Accounts
      lblFromASP.Text = utlMsg.GetString(516818632, "", "", "")  'From
      lblToASP.Text = utlMsg.GetString(-241066793, "", "", "")  'To
      lblOptionsASP.Text = utlMsg.GetString(251742406, "", "", "")  ' Options
      chkShowFiveYearASP.Text = utlMsg.GetString(-1717840666, "", "", "")  '"&Show five years"

      'Efficiency Measures Screen Captions
      lblMenuEM.Text = utlMsg.GetString(450344945, "", "", "")  'Efficiency Measures
      lnkExpensesEM.Text = utlMsg.GetString(829576646, "", "", "")  'Expenses
      lblExpenseAccountsEM.Text = utlMsg.GetString(1647678221, "", "", "")  '"Expense Accounts"
      lblEnterprisesEM.Text = utlMsg.GetString(1387017098, "", "", "")  '"Enterprises"
      lnkEnterprisesEM.Text = utlMsg.GetString(1896417543, "", "", "")  '"Enterprises"
      lblOptionsEM.Text = utlMsg.GetString(1343960036, "", "", "")  '"Options"
      chkShowFiveYearEM.Text = utlMsg.GetString(2024289692, "", "", "")  '"&Show five years"
      chkShowChartEM.Text = utlMsg.GetString(1884656955, "", "", "")  '"&Show chart"
      lblAccountingMethodEM.Text = utlMsg.GetString(1791486864, "", "", "")  '"Accounting Method"
      optMethodCashEM.Text = utlMsg.GetString(-1937063387, "", "", "")  '"Cash"
      optMethodAccrualEM.Text = utlMsg.GetString(-304407729, "", "", "")  'Accrual"

      'Financial Ratios Screen Captions
      lblMenuFR.Text = utlMsg.GetString(2016428909, "", "", "")  'Financial Ratios
      lblAccountingMethodFR.Text = utlMsg.GetString(923580799, "", "", "")  '"Accounting Method"
      lblAccountsFR.Text = utlMsg.GetString(-914741396, "", "", "")  '"Accounts"
      optMethodAccrualFR.Text = utlMsg.GetString(360998823, "", "", "")  '"Accrual"
      lblAsAtDateFR.Text = utlMsg.GetString(-645245915, "", "", "")  '"As at date"
      optBookValueFR.Text = utlMsg.GetString(-1474872699, "", "", "")  '"Book value"
      optMethodCashFR.Text = utlMsg.GetString(791819969, "", "", "")  '"Cash"
      lnkCashEquivalentsFR.Text = utlMsg.GetString(-647441625, "", "", "")  '"Cash and equivalents"
      lnkCurrentAssetsFR.Text = utlMsg.GetString(1894651035, "", "", "")  '"Current assets"
      lnkCurrentLiabilitiesFR.Text = utlMsg.GetString(152116785, "", "", "")  '"Current liabilities"
      optFairMarketValueFR.Text = utlMsg.GetString(1678490902, "", "", "")  '"Fair market value"
      lblValuesFR.Text = utlMsg.GetString(913019418, "", "", "")  'Values
      lblOptionsFR.Text = utlMsg.GetString(-128015574, "", "", "")  'Options
      chkShowFiveYearFR.Text = utlMsg.GetString(-1867393094, "", "", "")  '"&Show five years"

      'Cost of Production screen captions
      lblCommodityCOP.Text = utlMsg.GetString(1256274701, "", "", "")  '"Commodity"
      lnkCommoditiesCOP.Text = utlMsg.GetString(1748093712, "", "", "")  '"Commodities"
      lnkTransactionsCOP.Text = utlMsg.GetString(-1444335714, "", "", "")  '"Transactions"
      lblExpenseAccountsCOP.Text = utlMsg.GetString(-1692449803, "", "", "")  '"Expense accounts"
      lnkExpensesCOP.Text = utlMsg.GetString(-1323620014, "", "", "")  '"Expenses"
      lblProductionPeriodCOP.Text = utlMsg.GetString(-202085972, "", "", "")  '"Production period"
      chkShowFiveYearCOP.Text = utlMsg.GetString(-30797180, "", "", "")  'Show Five Years
      lblMenuCOP.Text = utlMsg.GetString(-2005118655, "", "", "")  '"Cost of production"
      lblQuantityCOP.Text = utlMsg.GetString(-1500102823, "", "", "")  'Quantity

   End Sub


#End Region

#Region " Controls "

   ''' <summary>
   ''' The PUC and COP quantity edits get identical number formats with an upper bound of
   ''' 99999999.999. The ASP dates are limited to the current fiscal range, while the FR end date
   ''' may fall in any fiscal year. MapToForm relies on these ranges.
   ''' </summary>
   Private Sub SetControls()

      ' Numeric Edits
      utlC1.NumberFmt(ctxtQuantityPUC, 8, 3, 1.0, 99999999.999D)
      txtStartDateASP.AESetup(mgrGXFiscalYears.GetRangeCurrentFiscal())
      txtEndDateASP.AESetup(mgrGXFiscalYears.GetRangeCurrentFiscal())
      txtEndDateFR.AESetup(mgrGXFiscalYears.GetRangeAllFiscal())
      utlC1.NumberFmt(ctxtQuantityCOP, 8, 3, 1.0, 99999999.999D)
      ' Grids
      flxResultsPUC.agxInitializeGrid()
      flxResultsASP.agxInitializeGrid()
      flxResultsEM.agxInitializeGrid()
      flxResultsFR.agxInitializeGrid()
      flxResultsCOP.agxInitializeGrid()

   End Sub
   ''' <summary>
   ''' mlstExpenseCategoriesEM is only filled and sorted here; no combo in this method takes it.
   ''' </summary>
   Private Sub LoadCombos()

      cboQuantityLabelPUC.AESetup(10, mgrGXAccounts.GetQuantityLabelsAsListItems(False), False)
      cboYearPUC.AESetup()
      cboYearEM.AESetup()

      mlstExpenseCategoriesEM = mgrGXStatic.StSList(mgrGXStatic.genmSStatic.ExpenseCategory)
      mlstExpenseCategoriesEM.Sort()

      cboCommodityCOP.AESetup(mgrGXCommodities.GetCommoditiesAsListItems(), True)
      cboYearCOP.AESetup(mgrGXCommodities.GetCropYearsAsListItems())
      ' If there are no crop years with data, the COP year combo falls back to a default list
      ' built from the current fiscal year ID. This gives MapToForm's AETrySet a list to select
      ' from.
      If cboYearCOP.AECount = 0 Then cboYearCOP.AESetup(mgrGXCommodities.GetDefaultCropYearsAsListItem(mgrGXBusinessInformation.Settings.CurrentFiscalYearID))

   End Sub

#End Region

#Region " Data "

   Private Sub GetData()
      ' Start Generate GetData


      'instantiate the lists which are to be used.
      If mgrGXBenchmarking.IsFirstTime = True Then
         ' The first time, nothing is saved yet, so the setup object is built with defaults for
         ' the current fiscal year. Each selection list starts new, apart from the excluded
         ' accounts, enterprise splits and EM category accounts, which are loaded the same way in
         ' both branches.
         mobjBenchmarking = mgrGXBenchmarking.GetBenchmarkingDefaultObject(mgrGXBusinessInformation.Settings.GetCurrentFiscalYear()) '  If First Time then we do not have anything sae.
         mlstIncomePUC = mgrGXBenchmarking.CreateNewIncome()
         mlstExpensesPUC = mgrGXBenchmarking.CreateNewExpense()
         mlstExcludeAccountsPUC = mgrGXBenchmarking.GetAccountsToExcludePUC
         mlstEnterprisePUC = mgrGXBenchmarking.CreateNewEnterprises()
         mdicEnterpriseSplitsPUC = mgrGXEnterprises.GetSplitsAll()
         mlstIncomeASP = mgrGXBenchmarking.CreateNewIncome
         mlstExpenseCategoryAccountsEM = mgrGXBenchmarking.GetExpenseCategoryAccountsEM
         mlstEnterpriseEM = mgrGXBenchmarking.CreateNewEnterprises
         mlstCurrentAssetsFR = mgrGXBenchmarking.CreateNewCurrentAssets
         mlstCurrentLiabilitiesFR = mgrGXBenchmarking.CreateNewCurrentLiabilities
         mlstCashEquivalentsFR = mgrGXBenchmarking.CreateNewCashEquivalents

         ' intNew makes SaveData insert the setup; intEdit in the other branch makes it update.
         mintEditMode = glbConstants.genmEditMode.intNew
      Else
         mobjBenchmarking = mgrGXBenchmarking.GetSetupObject()
         mlstIncomePUC = mgrGXBenchmarking.GetReportFilter_IncomeAccountsPUC()
         mlstExpensesPUC = mgrGXBenchmarking.GetReportFilter_ExpensePUC()
         mlstExcludeAccountsPUC = mgrGXBenchmarking.GetAccountsToExcludePUC
         mlstEnterprisePUC = mgrGXBenchmarking.GetEnterprisesPUC()
         mdicEnterpriseSplitsPUC = mgrGXEnterprises.GetSplitsAll()
         mlstIncomeASP = mgrGXBenchmarking.GetIncomeASP
         mlstExpenseCategoryAccountsEM = mgrGXBenchmarking.GetExpenseCategoryAccountsEM
         mlstEnterpriseEM = mgrGXBenchmarking.GetEnterprisesEM
         mlstCurrentAssetsFR = mgrGXBenchmarking.GetCurrentAssets
         mlstCurrentLiabilitiesFR = mgrGXBenchmarking.GetCurrentLiabilities
         mlstCashEquivalentsFR = mgrGXBenchmarking.GetCashEquivalents
         mintEditMode = glbConstants.genmEditMode.intEdit
      End If

      ' MapToForm must come after every field above is assigned, because it reads
      ' mobjBenchmarking.
      MapToForm()

      ' End Generate GetData

   End Sub

   ''' <summary>
   ''' Single-letter codes on the setup object map onto radio buttons. Report type knows only "S",
   ''' "A" and "E"; any other value leaves the radio buttons in their current state. For the
   ''' accounting methods, only "C" selects Cash and every other value selects Accrual. MapFromForm
   ''' writes "A" for Accrual, so the two methods round-trip.
   ''' </summary>
   Private Sub MapToForm()
      ' Start Generate MapToForm

      'Production Unit Costing tab
      If mobjBenchmarking.ProductionUnitCostingReportType = "S" Then
         optTypeSummaryPUC.Checked = True
      ElseIf mobjBenchmarking.ProductionUnitCostingReportType = "A" Then
         optTypeAccountPUC.Checked = True
      ElseIf mobjBenchmarking.ProductionUnitCostingReportType = "E" Then
         optTypeEnterprisePUC.Checked = True
      End If

      If mobjBenchmarking.ProductionUnitCostingMethod = "C" Then
         optMethodCashPUC.Checked = True
      Else
         optMethodAccrualPUC.Checked = True
      End If

      ctxtQuantityPUC.Value = mobjBenchmarking.ProductionUnitCostingQuantity
      cboQuantityLabelPUC.Text = (mobjBenchmarking.ProductionUnitCostingQuantityLabel)
      chkShowFiveYearPUC.Checked = mobjBenchmarking.ProductionUnitCostingShowFiveYear
      cboYearPUC.AEValue = mobjBenchmarking.ProductionUnitCostingFiscalYearID


      'Average Sale price tab
      If mgrGXFiscalYears.IsValidDateCurrentFiscal(mobjBenchmarking.AverageSalePriceStartDate, True) Then
         txtStartDateASP.AEValue = mobjBenchmarking.AverageSalePriceStartDate
      Else
         txtStartDateASP.AEValue = mgrGXFiscalYears.GetCurrentFiscalYear().FiscalYearBegin
      End If
      If mgrGXFiscalYears.IsValidDateCurrentFiscal(mobjBenchmarking.AverageSalePriceEndDate, True) Then
         txtEndDateASP.AEValue = mobjBenchmarking.AverageSalePriceEndDate
      Else
         txtEndDateASP.AEValue = mgrGXFiscalYears.GetCurrentFiscalYear().FiscalYearEnd
      End If

      chkShowZeroBalancesASP.Checked = mobjBenchmarking.AverageSalePriceShowZero
      chkShowFiveYearASP.Checked = mobjBenchmarking.AverageSalePriceShowFiveYear

      'Efficieny measures tab
      chkShowFiveYearEM.Checked = mobjBenchmarking.EfficiencyMeasuresShowFiveYear
      chkShowChartEM.Checked = mobjBenchmarking.EfficiencyMeasuresShowChart
      If mobjBenchmarking.EfficiencyMeasuresAccountingMethod = "C" Then
         optMethodCashEM.Checked = True
      Else
         optMethodAccrualEM.Checked = True
      End If

      'Fimancial Ratios Tab
      If mobjBenchmarking.FinancialRatiosAccountingMethod = "C" Then
         optMethodCashFR.Checked = True
      Else
         optMethodAccrualFR.Checked = True
      End If

      ' Only "B" selects book value and any other code selects fair market value. MapFromForm
      ' writes "F" for the latter.
      If mobjBenchmarking.FinancialRatiosBalanceSource = "B" Then
         optBookValueFR.Checked = True
      Else
         optFairMarketValueFR.Checked = True
      End If

      chkShowFiveYearFR.Checked = mobjBenchmarking.FinancialRatiosShowFiveYear
      ' The FR end date is assigned without the fiscal-year check used for the ASP dates; its edit
      ' accepts the range of all fiscal years.
      txtEndDateFR.AEValue = mobjBenchmarking.FinancialRatiosEndDate


      'Cost of Production Screen
      cboCommodityCOP.AEValue = mobjBenchmarking.CostOfProductionCommodityID
      ' The crop year goes through AETrySet, unlike the other combos, whose values are assigned
      ' directly through AEValue.
      cboYearCOP.AETrySet(mobjBenchmarking.CostOfProductionCropYear)
      ' The stored COP quantity is converted to Decimal for the numeric edit; MapFromForm stores
      ' it back as an Int32.
      ctxtQuantityCOP.agxValue = CDec(mobjBenchmarking.CostOfProductionQuantity)

      ' End Generate MapToForm

   End Sub

   ''' <summary>
   ''' This is the reverse of MapToForm and must run before any insert or update, because the
   ''' manager calls receive mobjBenchmarking. Values are copied even from controls that EnableForm
   ''' has disabled, so hidden or disabled settings are still saved as they stand.
   ''' </summary>
   Private Sub MapFromForm()
      ' Start Generate MapFromForm

      'Production Unit Costing Tab
      If optTypeSummaryPUC.Checked Then
         mobjBenchmarking.ProductionUnitCostingReportType = "S"
      ElseIf optTypeAccountPUC.Checked Then
         mobjBenchmarking.ProductionUnitCostingReportType = "A"
      ElseIf optTypeEnterprisePUC.Checked Then
         mobjBenchmarking.ProductionUnitCostingReportType = "E"
      End If
      If optMethodCashPUC.Checked Then
         mobjBenchmarking.ProductionUnitCostingMethod = "C"
      Else
         mobjBenchmarking.ProductionUnitCostingMethod = "A"
      End If

      ' The PUC quantity keeps its decimals, unlike the COP quantity below.
      mobjBenchmarking.ProductionUnitCostingQuantity = CDec(ctxtQuantityPUC.Value)
      mobjBenchmarking.ProductionUnitCostingQuantityLabel = cboQuantityLabelPUC.AEValue
      If chkShowFiveYearPUC.Checked Then
         mobjBenchmarking.ProductionUnitCostingShowFiveYear = True
      Else
         mobjBenchmarking.ProductionUnitCostingShowFiveYear = False
      End If

      ' The fiscal year is stored even when the five-year option has disabled the combo.
      mobjBenchmarking.ProductionUnitCostingFiscalYearID = cboYearPUC.AEValue


      ' Average Sale Price Tab
      mobjBenchmarking.AverageSalePriceStartDate = txtStartDateASP.AEValue
      mobjBenchmarking.AverageSalePriceEndDate = txtEndDateASP.AEValue

      If chkShowZeroBalancesASP.Checked Then
         mobjBenchmarking.AverageSalePriceShowZero = True
      Else
         mobjBenchmarking.AverageSalePriceShowZero = False
      End If
      If chkShowFiveYearASP.Checked Then
         mobjBenchmarking.AverageSalePriceShowFiveYear = True
      Else
         mobjBenchmarking.AverageSalePriceShowFiveYear = False
      End If

      'Efficeincy Measures tab
      If optMethodCashEM.Checked Then
         mobjBenchmarking.EfficiencyMeasuresAccountingMethod = "C"
      Else
         mobjBenchmarking.EfficiencyMeasuresAccountingMethod = "A"
      End If
      If chkShowFiveYearEM.Checked Then
         mobjBenchmarking.EfficiencyMeasuresShowFiveYear = True
      Else
         mobjBenchmarking.EfficiencyMeasuresShowFiveYear = False
      End If
      If chkShowChartEM.Checked Then
         mobjBenchmarking.EfficiencyMeasuresShowChart = True
      Else
         mobjBenchmarking.EfficiencyMeasuresShowChart = False
      End If

      'Fimancial Ratios tab
      If optMethodCashFR.Checked Then
         mobjBenchmarking.FinancialRatiosAccountingMethod = "C"
      Else
         mobjBenchmarking.FinancialRatiosAccountingMethod = "A"
      End If

      If optBookValueFR.Checked Then
         mobjBenchmarking.FinancialRatiosBalanceSource = "B"
      Else
         mobjBenchmarking.FinancialRatiosBalanceSource = "F"
      End If
      mobjBenchmarking.FinancialRatiosEndDate = txtEndDateFR.AEValue
      If chkShowFiveYearFR.Checked Then
         mobjBenchmarking.FinancialRatiosShowFiveYear = True
      Else
         mobjBenchmarking.FinancialRatiosShowFiveYear = False
      End If


      'Cost of production sceen
      mobjBenchmarking.CostOfProductionCommodityID = cboCommodityCOP.AEValue
      ' Convert.ToInt32 rounds to the nearest whole number, and halves go to the even neighbour.
      ' So 12.345 is stored as 12, 2.5 as 2, and 3.5 as 4.
      mobjBenchmarking.CostOfProductionQuantity = Convert.ToInt32(ctxtQuantityCOP.agxValue)
      mobjBenchmarking.CostOfProductionCropYear = cboYearCOP.AEValue

      ' End Generate MapFromForm

   End Sub

   ''' <summary>
   ''' Enables or disables controls from the current options. It is called at the end of load and
   ''' whenever the PUC report type changes.
   ''' </summary>
   Private Sub EnableForm()
      'Production unit costing tab
      If optTypeEnterprisePUC.Checked Then

         lnkEnterprisesPUC.Visible = True

         ' When the user switches to enterprise summaries and no enterprise is selected yet, the
         ' selection opens straight away. The mblnLoading check stops this from happening while
         ' the form is loading.
         If Not mblnLoading And mlstEnterprisePUC.Count = 0 Then
            SelectEnterprisesPUC()
         End If


      Else
         lnkEnterprisesPUC.Visible = False
      End If

      ' The five-year option disables the single-year picker on the PUC tab and the date range on
      ' the ASP tab, and it hides the chart option on the EM tab.
      If chkShowFiveYearPUC.Checked Then
         cboYearPUC.Enabled = False

      Else
         cboYearPUC.Enabled = True
      End If
      'average sale price tab
      If chkShowFiveYearASP.Checked = False Then
         txtStartDateASP.Enabled = True
         txtEndDateASP.Enabled = True
         lnkDateRangeASP.Enabled = True
      Else
         txtStartDateASP.Enabled = False
         txtEndDateASP.Enabled = False
         lnkDateRangeASP.Enabled = False
      End If
      'Efficiency measures tab
      If chkShowFiveYearEM.Checked Then
         chkShowChartEM.Visible = False
      Else
         chkShowChartEM.Visible = True
      End If
      ' The FR end date is disabled if either fair market value or five years is chosen; it is
      ' enabled only for book value with the five-year option off.
      If optFairMarketValueFR.Checked Or chkShowFiveYearFR.Checked Then
         txtEndDateFR.Enabled = False
      Else
         txtEndDateFR.Enabled = True
      End If

   End Sub


#End Region

#End Region

#Region " Events "

#Region " Main Menu "

   ''' <summary>
   ''' The five menu labels act as tab navigation. All are cleared to Transparent, then the clicked
   ''' one takes the colour of lblBackColour. Each tab's report is generated the first time it is
   ''' shown; the mbln...Generated flags, set outside this method, prevent repeats.
   ''' </summary>
   Private Sub lblSteps_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMenuPUC.Click, lblMenuASP.Click, lblMenuEM.Click, lblMenuFR.Click, lblMenuCOP.Click

      ' Clear and Select the right menu item
      lblMenuPUC.BackColor = Color.Transparent
      lblMenuASP.BackColor = Color.Transparent
      lblMenuEM.BackColor = Color.Transparent
      lblMenuFR.BackColor = Color.Transparent
      lblMenuCOP.BackColor = Color.Transparent

      ' Show the correct tab and make sure the report is generated
      If sender Is lblMenuPUC Then
         lblMenuPUC.BackColor = lblBackColour.BackColor
         tabMain.SelectedTab = tbpPUC
         If Not mblnPUCGenerated Then GenerateReportPUC(False)
      ElseIf sender Is lblMenuASP Then
         lblMenuASP.BackColor = lblBackColour.BackColor
         tabMain.SelectedTab = tbpASP
         If Not mblnASPGenerated Then GenerateReportASP(False)
      ElseIf sender Is lblMenuEM Then
         lblMenuEM.BackColor = lblBackColour.BackColor
         tabMain.SelectedTab = tbpEM
         If Not mblnEMGenerated Then GenerateReportEM(False)
      ElseIf sender Is lblMenuFR Then
         lblMenuFR.BackColor = lblBackColour.BackColor
         tabMain.SelectedTab = tbpFR
         If Not mblnFRGenerated Then GenerateReportFR(False)
      ElseIf sender Is lblMenuCOP Then
         lblMenuCOP.BackColor = lblBackColour.BackColor
         tabMain.SelectedTab = tbpCOP
         If Not mblnCOPGenerated Then GenerateReportCOP(False)
      End If

   End Sub

#End Region

#Region " Buttons "

#Region " Generate "

   ''' <summary>
   ''' Generates the report for the visible tab with True, the argument used only here. It then
   ''' relies on that call leaving mobjReports.CurrentDocument and mstrCurrentReportTitle set.
   ''' </summary>
   Private Sub btnGenerate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGenerate.Click

      ' Generate the correct report
      If tabMain.SelectedTab Is tbpPUC Then
         GenerateReportPUC(True)
      ElseIf tabMain.SelectedTab Is tbpASP Then
         GenerateReportASP(True)
      ElseIf tabMain.SelectedTab Is tbpEM Then
         GenerateReportEM(True)
      ElseIf tabMain.SelectedTab Is tbpFR Then
         GenerateReportFR(True)
      ElseIf tabMain.SelectedTab Is tbpCOP Then
         GenerateReportCOP(True)
      End If


      ' Check if the report generated correctly and view it.
      If mobjReports.CurrentDocument Is Nothing Then
         utlMsg.ShowInformation(-9501905, "", "")
      Else
         Dim lfrmReportViewer As New frmReportViewer
         lfrmReportViewer.Viewer1.Document = mobjReports.CurrentDocument
         lfrmReportViewer.Text = mstrCurrentReportTitle
         lfrmReportViewer.Show()
      End If

   End Sub

#End Region

#Region " Save "

   ''' <summary>
   ''' Returns True only when the settings were written. On any failure it shows the pending error
   ''' and returns False, so callers such as Form_Closing can stop the close.
   ''' </summary>
   Private Function SaveData() As Boolean

      System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
      ' This checks the current control to ensure any last change are acted upon.
      If TypeOf Me.ActiveControl Is IAEInputControl Then
         ' A value still being typed in the focused control is committed first, so MapFromForm
         ' reads the latest value. If the control rejects it, nothing is saved.
         If Not DirectCast(Me.ActiveControl, IAEInputControl).agxCommitChange() Then
            glbError.ShowError()
            Return False
         End If
      End If

      ' Errors are cleared after the controls are mapped and before the database call, so
      ' ShowError below reports only problems from the insert or update.
      MapFromForm()

      ' Clear any Prior Errors
      glbError.ClearError()

      ' Every mode other than intNew is treated as an update. Both paths pass the setup object
      ' together with the same nine selection lists, in the same order.
      Select Case mintEditMode
         Case glbConstants.genmEditMode.intNew
            'Inserts a record into the table

            If Not mgrGXBenchmarking.InsertSetupObject(mobjBenchmarking, mlstIncomePUC, mlstExpensesPUC, mlstEnterprisePUC, _
                                                       mlstIncomeASP, mlstExpenseCategoryAccountsEM, mlstEnterpriseEM, _
                                                       mlstCurrentAssetsFR, mlstCurrentLiabilitiesFR, mlstCashEquivalentsFR) Then
               ' Errors are handled within the object.  
               glbError.ShowError()
               Return False
            End If

         Case Else

            If Not mgrGXBenchmarking.UpdateSetupObject(mobjBenchmarking, mlstIncomePUC, mlstExpensesPUC, mlstEnterprisePUC, _
                                                           mlstIncomeASP, mlstExpenseCategoryAccountsEM, mlstEnterpriseEM, _
                                                       mlstCurrentAssetsFR, mlstCurrentLiabilitiesFR, mlstCashEquivalentsFR) Then

               glbError.ShowError()
               Return False
            End If

      End Select


      ' Only mobjDirtyHelper is reset, which stops Form_Closing from asking again when btnOK_Click
      ' closes the form after a successful save.
      mobjDirtyHelper.IsDirty = False
      Return True


   End Function

#End Region

#End Region

#Region " Form "

   Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

      ' Yes saves and cancels the close if saving fails; Cancel stops the close. Any other answer
      ' falls through and closes without saving.
      If mobjDirtyHelper.IsDirty Then
         Me.BringToFront()
         Select Case utlMsg.ShowSaveConfirmation()
            Case System.Windows.Forms.DialogResult.Yes
               If Not SaveData() Then
                  e.Cancel = True
                  Exit Sub
               End If
            Case System.Windows.Forms.DialogResult.Cancel
               e.Cancel = True
               Exit Sub
         End Select
      End If


      ' Set the size.
      utlForm.SetPosition(Me)

   End Sub

   Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
      ' The form closes only after a successful save; on failure it stays open with the error
      ' shown.
      If SaveData() Then Me.Close()
   End Sub

   Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
      ' Closing goes through Form_Closing, so unsaved changes still bring up the save prompt.
      Me.Close()
   End Sub
   ''' <summary>
   ''' Gives the base form a help key for the selected tab. It returns an empty string when the
   ''' selected tab is none of the five.
   ''' </summary>
   Public Overrides Function AEGetHelpParam() As String
      ' Returns the Unique Help Parameter.
      Dim lstrParam As String
      If tabMain.SelectedTab Is tbpPUC Then
         lstrParam = "PUC"
      ElseIf tabMain.SelectedTab Is tbpASP Then
         lstrParam = "ASP"
      ElseIf tabMain.SelectedTab Is tbpEM Then
         lstrParam = "EM"
      ElseIf tabMain.SelectedTab Is tbpFR Then
         lstrParam = "FR"
      ElseIf tabMain.SelectedTab Is tbpCOP Then
         lstrParam = "COP"
      Else
         lstrParam = String.Empty
      End If
      Return lstrParam
   End Function

#End Region

#Region " Production Unit Costing Events "

   ''' <summary>
   ''' Changing the selection raises CheckedChanged on both the button being cleared and the one
   ''' being checked. Acting only on the checked sender refreshes the form and PUC report once per
   ''' change.
   ''' </summary>
   Private Sub optTypeSummary_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optTypeAccountPUC.CheckedChanged, optTypeEnterprisePUC.CheckedChanged, optTypeSummaryPUC.CheckedChanged
      ' Handles all the radio boxes on the PUC screen to only run once.
      If DirectCast(sender, RadioButton).Checked Then
         EnableForm()
         GenerateReportPUC(False)
      End If
   End Sub
#End Region

#End Region

End Class
#End Region
