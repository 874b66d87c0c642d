Partial Class frmMainMenu
    Inherits MELRAREN.frmBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainMenu))
        Me.lblGridPeek = New MELRAREN.agxLabel()
        Me.imgMain = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.imgMainFr = New System.Windows.Forms.ImageList(Me.components)
        Me.tmrFileOpen = New System.Windows.Forms.Timer(Me.components)
        Me.lafDefault = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.bwCheckForUpdates = New System.ComponentModel.BackgroundWorker()
        Me.bwPreLoadControls = New System.ComponentModel.BackgroundWorker()
        Me.barManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barStatus = New DevExpress.XtraBars.Bar()
        Me.btnContextHelpIcon = New DevExpress.XtraBars.BarButtonItem()
        Me.btnContextHelpText = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAbout = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFiscalYears = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYearEnd = New DevExpress.XtraBars.BarButtonItem()
        Me.barMainMenu = New DevExpress.XtraBars.Bar()
        Me.subFile = New DevExpress.XtraBars.BarSubItem()
        Me.mnuFiNew = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuFiOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuFiSample = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuFiConvert = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuFiSaveAs = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuFiBackup = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuFiRestore = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuFiRebuild = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuFiSaveSnapshot = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuFiRevertToSnapshot = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuFiCreateAccountantsCopy = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuFiImportAccountantsCopy = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuFiUndoAccountantsCopy = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuFiRecentFilesList = New DevExpress.XtraBars.BarListItem()
        Me.mnuFiExit = New DevExpress.XtraBars.BarButtonItem()
        Me.subSetup = New DevExpress.XtraBars.BarSubItem()
        Me.mnuSeBusinessInformation = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSeFiscalYears = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSeEnterprises = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSeChartofAccounts = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSeContacts = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSeOpeningBalances = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSeCapitalAssets = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSeCCASchedule = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSePreferences = New DevExpress.XtraBars.BarButtonItem()
        Me.subSeReports = New DevExpress.XtraBars.BarSubItem()
        Me.mnuSeRptAcctRef = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSeRptCapitalAssets = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSeRptCCA = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSeRptCOA = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSeRptContactLabels = New DevExpress.XtraBars.BarButtonItem()
        Me.subTransactions = New DevExpress.XtraBars.BarSubItem()
        Me.mnuTrEnter = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTransEdit = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrGeneralJournal = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrPointOfSale = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTlBankRec = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrImportFromBank = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrImportFromApp = New DevExpress.XtraBars.BarButtonItem()
        Me.subTrPrintQueue = New DevExpress.XtraBars.BarSubItem()
        Me.mnuTrPrintQueuedCheques = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrPrintQueuedInvoices = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrPrintQueuedStatements = New DevExpress.XtraBars.BarButtonItem()
        Me.subTrReports = New DevExpress.XtraBars.BarSubItem()
        Me.mnuTrRptBalanceSheet = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrRptBank = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrRptBankRecHistory = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrRptGeneralLedger = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrRptIncomeExpense = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrRptLoan = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrRptNetWorth = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrRptPayables = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrRptPurchases = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrRptReceivables = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrRptSales = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrRptTransactions = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTrRptTrialBalance = New DevExpress.XtraBars.BarButtonItem()
        Me.subInventory = New DevExpress.XtraBars.BarSubItem()
        Me.mnuInInventoryAdj = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuInInventoryIncExpSetup = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuInInventoryAccounts = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuInAgriStability = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuInAgriStabilityGrades = New DevExpress.XtraBars.BarButtonItem()
        Me.subInReports = New DevExpress.XtraBars.BarSubItem()
        Me.mnuInRptAdvInvDetail = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuInRptInventory = New DevExpress.XtraBars.BarButtonItem()
        Me.subPayroll = New DevExpress.XtraBars.BarSubItem()
        Me.mnuPaSetup = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuPaCheques = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuPaRemit = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuPaPrintPaycheques = New DevExpress.XtraBars.BarButtonItem()
        Me.subPaReports = New DevExpress.XtraBars.BarSubItem()
        Me.mnuPaEmployeeListingReport = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuPaEmployeeEarningsDeductionsReport = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuPaEmployeeYearToDateReport = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuPaPayrollSetupDetailsReport = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuPaRemittanceReport = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuPaT4Report = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuPaRL1Report = New DevExpress.XtraBars.BarButtonItem()
        Me.subReports = New DevExpress.XtraBars.BarSubItem()
        Me.mnuRpConsole = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuRpRecentReportsList = New DevExpress.XtraBars.BarListItem()
        Me.subTaxes = New DevExpress.XtraBars.BarSubItem()
        Me.mnuTxProcessGSTReturn = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTxProcessPSTReturn = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTxOptMandInvAdj = New DevExpress.XtraBars.BarButtonItem()
        Me.subTxReports = New DevExpress.XtraBars.BarSubItem()
        Me.mnuTxRptCapitalAssets = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTxRptCCA = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTxRptGST = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTxRptPST = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTxRptT1163T1273 = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTxRptT2042 = New DevExpress.XtraBars.BarButtonItem()
        Me.subManagement = New DevExpress.XtraBars.BarSubItem()
        Me.mnuMgBudget = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuMgCashFlow = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuMgAssetDepreciation = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuMgFairMarketValue = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuMgBenchmarking = New DevExpress.XtraBars.BarButtonItem()
        Me.subTools = New DevExpress.XtraBars.BarSubItem()
        Me.mnuTlLoanCalculator = New DevExpress.XtraBars.BarButtonItem()
        Me.subTlImportFrom = New DevExpress.XtraBars.BarSubItem()
        Me.mnuTlImportFromFMPRO = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTlImportFromSimply = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTlImportFromQuickBooks = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTlImportFromEmailClient = New DevExpress.XtraBars.BarButtonItem()
        Me.subTlExportTo = New DevExpress.XtraBars.BarSubItem()
        Me.mnuTlExportToFMPro = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTlExportToCaseWare = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTlExportToDrill = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTlExportToEagle = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTlCustomizeToolbar = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTlQlAnalyst2012 = New DevExpress.XtraBars.BarButtonItem()
        Me.subAccountant = New DevExpress.XtraBars.BarSubItem()
        Me.mnuACImportClientFile = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuACExportClientFile = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuACAccountantNotes = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuACPartnerProgramLogin = New DevExpress.XtraBars.BarButtonItem()
        Me.subAcReports = New DevExpress.XtraBars.BarSubItem()
        Me.mnuAcRptAdvancedInventoryDetail = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuAcRptBalanceSheet = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuAcRptCapitalAsset = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuAcRptGeneralLedger = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuAcRptIncomeExpense = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuAcRptInventory = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuAcRptTrialBalance = New DevExpress.XtraBars.BarButtonItem()
        Me.subWindow = New DevExpress.XtraBars.BarSubItem()
        Me.mnuTlDashboard = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuCascade = New DevExpress.XtraBars.BarButtonItem()
        Me.barMDIChildren = New DevExpress.XtraBars.BarMdiChildrenListItem()
        Me.subHelp = New DevExpress.XtraBars.BarSubItem()
        Me.mnuHpSearch = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHpOnlineCommunity = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHpCustomerCare = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHpWhatsNew = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHpActivate = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHpAbout = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.tlbMain = New System.Windows.Forms.ToolBar()
        CType(Me.barManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblGridPeek
        '
        Me.lblGridPeek.agxText = "Grid Peek"
        Me.lblGridPeek.BackColor = System.Drawing.Color.Transparent
        Me.lblGridPeek.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblGridPeek.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGridPeek.Location = New System.Drawing.Point(-200, 0)
        Me.lblGridPeek.Name = "lblGridPeek"
        Me.lblGridPeek.Size = New System.Drawing.Size(100, 20)
        Me.lblGridPeek.TabIndex = 4
        Me.lblGridPeek.Text = "Grid Peek"
        '
        'imgMain
        '
        Me.imgMain.ImageStream = CType(resources.GetObject("imgMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgMain.TransparentColor = System.Drawing.Color.Silver
        Me.imgMain.Images.SetKeyName(0, "00new.png")
        Me.imgMain.Images.SetKeyName(1, "01open.png")
        Me.imgMain.Images.SetKeyName(2, "02saveas.png")
        Me.imgMain.Images.SetKeyName(3, "03Snapsh00.png")
        Me.imgMain.Images.SetKeyName(4, "04backup.gif")
        Me.imgMain.Images.SetKeyName(5, "05coasetup.png")
        Me.imgMain.Images.SetKeyName(6, "06Tr_enter.png")
        Me.imgMain.Images.SetKeyName(7, "07general.png")
        Me.imgMain.Images.SetKeyName(8, "08pos.png")
        Me.imgMain.Images.SetKeyName(9, "09proll.png")
        Me.imgMain.Images.SetKeyName(10, "10gstrpt.png")
        Me.imgMain.Images.SetKeyName(11, "11pstrpt.png")
        Me.imgMain.Images.SetKeyName(12, "12genstmt.png")
        Me.imgMain.Images.SetKeyName(13, "13bank.png")
        Me.imgMain.Images.SetKeyName(14, "14budget.png")
        Me.imgMain.Images.SetKeyName(15, "15cashflow.png")
        Me.imgMain.Images.SetKeyName(16, "16taxforecstr.png")
        Me.imgMain.Images.SetKeyName(17, "17loancalc.png")
        Me.imgMain.Images.SetKeyName(18, "18ratio.png")
        Me.imgMain.Images.SetKeyName(19, "")
        Me.imgMain.Images.SetKeyName(20, "")
        Me.imgMain.Images.SetKeyName(21, "21fmexport.png")
        Me.imgMain.Images.SetKeyName(22, "")
        Me.imgMain.Images.SetKeyName(23, "23fmicon.bmp")
        Me.imgMain.Images.SetKeyName(24, "24help.png")
        Me.imgMain.Images.SetKeyName(25, "25Calcultr.png")
        Me.imgMain.Images.SetKeyName(26, "")
        Me.imgMain.Images.SetKeyName(27, "27cheque.png")
        Me.imgMain.Images.SetKeyName(28, "28invoice.png")
        Me.imgMain.Images.SetKeyName(29, "29statment.png")
        Me.imgMain.Images.SetKeyName(30, "")
        Me.imgMain.Images.SetKeyName(31, "31personal.png")
        Me.imgMain.Images.SetKeyName(32, "32balance.ico")
        Me.imgMain.Images.SetKeyName(33, "33income.ico")
        Me.imgMain.Images.SetKeyName(34, "34worth.ico")
        Me.imgMain.Images.SetKeyName(35, "35coarpt.ico")
        Me.imgMain.Images.SetKeyName(36, "36trialbal.png")
        Me.imgMain.Images.SetKeyName(37, "37Assetlst.png")
        Me.imgMain.Images.SetKeyName(38, "38invrpt.png")
        Me.imgMain.Images.SetKeyName(39, "39loanrpt.ico")
        Me.imgMain.Images.SetKeyName(40, "40recvble.ico")
        Me.imgMain.Images.SetKeyName(41, "41payable.ico")
        Me.imgMain.Images.SetKeyName(42, "42transreport.ico")
        Me.imgMain.Images.SetKeyName(43, "43glrpt.ico")
        Me.imgMain.Images.SetKeyName(44, "44bankrpt.ico")
        Me.imgMain.Images.SetKeyName(45, "45t2042.ico")
        Me.imgMain.Images.SetKeyName(46, "")
        Me.imgMain.Images.SetKeyName(47, "47ccarpt.ico")
        Me.imgMain.Images.SetKeyName(48, "48cashrec.gif")
        Me.imgMain.Images.SetKeyName(49, "49t1163.ico")
        Me.imgMain.Images.SetKeyName(50, "50invadj.png")
        Me.imgMain.Images.SetKeyName(51, "51invadvrpt.png")
        Me.imgMain.Images.SetKeyName(52, "52dashboard.bmp")
        Me.imgMain.Images.SetKeyName(53, "53editreverse.png")
        '
        'imgMainFr
        '
        Me.imgMainFr.ImageStream = CType(resources.GetObject("imgMainFr.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgMainFr.TransparentColor = System.Drawing.Color.Silver
        Me.imgMainFr.Images.SetKeyName(0, "00new.png")
        Me.imgMainFr.Images.SetKeyName(1, "01open.png")
        Me.imgMainFr.Images.SetKeyName(2, "02saveas.png")
        Me.imgMainFr.Images.SetKeyName(3, "03Snapsh00.png")
        Me.imgMainFr.Images.SetKeyName(4, "04backup.gif")
        Me.imgMainFr.Images.SetKeyName(5, "05coasetup.png")
        Me.imgMainFr.Images.SetKeyName(6, "06Tr_enter.png")
        Me.imgMainFr.Images.SetKeyName(7, "07general.png")
        Me.imgMainFr.Images.SetKeyName(8, "08pos.png")
        Me.imgMainFr.Images.SetKeyName(9, "09proll.png")
        Me.imgMainFr.Images.SetKeyName(10, "10gstrpt.png")
        Me.imgMainFr.Images.SetKeyName(11, "11pstrpt.png")
        Me.imgMainFr.Images.SetKeyName(12, "12genstmt.png")
        Me.imgMainFr.Images.SetKeyName(13, "13bank.png")
        Me.imgMainFr.Images.SetKeyName(14, "14budget.png")
        Me.imgMainFr.Images.SetKeyName(15, "15cashflow.png")
        Me.imgMainFr.Images.SetKeyName(16, "")
        Me.imgMainFr.Images.SetKeyName(17, "17loancalc.png")
        Me.imgMainFr.Images.SetKeyName(18, "18ratio.png")
        Me.imgMainFr.Images.SetKeyName(19, "")
        Me.imgMainFr.Images.SetKeyName(20, "")
        Me.imgMainFr.Images.SetKeyName(21, "21fmexport.png")
        Me.imgMainFr.Images.SetKeyName(22, "")
        Me.imgMainFr.Images.SetKeyName(23, "23fmicon.bmp")
        Me.imgMainFr.Images.SetKeyName(24, "24help.png")
        Me.imgMainFr.Images.SetKeyName(25, "25Calcultr.png")
        Me.imgMainFr.Images.SetKeyName(26, "")
        Me.imgMainFr.Images.SetKeyName(27, "27cheque.png")
        Me.imgMainFr.Images.SetKeyName(28, "28invoice.png")
        Me.imgMainFr.Images.SetKeyName(29, "29statment.png")
        Me.imgMainFr.Images.SetKeyName(30, "")
        Me.imgMainFr.Images.SetKeyName(31, "31personal.png")
        Me.imgMainFr.Images.SetKeyName(32, "32balancefr.ico")
        Me.imgMainFr.Images.SetKeyName(33, "33incomefr.ico")
        Me.imgMainFr.Images.SetKeyName(34, "34worthfr.ico")
        Me.imgMainFr.Images.SetKeyName(35, "35coarptfr.ico")
        Me.imgMainFr.Images.SetKeyName(36, "36trialbal.png")
        Me.imgMainFr.Images.SetKeyName(37, "37Assetlst.png")
        Me.imgMainFr.Images.SetKeyName(38, "38invrpt.png")
        Me.imgMainFr.Images.SetKeyName(39, "39loanrptfr.ico")
        Me.imgMainFr.Images.SetKeyName(40, "40recvblefr.ico")
        Me.imgMainFr.Images.SetKeyName(41, "41payablefr.ico")
        Me.imgMainFr.Images.SetKeyName(42, "42transreport.ico")
        Me.imgMainFr.Images.SetKeyName(43, "43glrpt.ico")
        Me.imgMainFr.Images.SetKeyName(44, "44bankrptfr.ico")
        Me.imgMainFr.Images.SetKeyName(45, "45t2042.ico")
        Me.imgMainFr.Images.SetKeyName(46, "")
        Me.imgMainFr.Images.SetKeyName(47, "47ccarptfr.ico")
        Me.imgMainFr.Images.SetKeyName(48, "48cashrec.gif")
        Me.imgMainFr.Images.SetKeyName(49, "49t1163fr.ico")
        Me.imgMainFr.Images.SetKeyName(50, "50invadj.png")
        Me.imgMainFr.Images.SetKeyName(51, "51invadvrpt.png")
        Me.imgMainFr.Images.SetKeyName(52, "52dashboard.bmp")
        Me.imgMainFr.Images.SetKeyName(53, "53editreverse.png")
        '
        'lafDefault
        '
        Me.lafDefault.LookAndFeel.SkinName = "Office 2013 Light Gray"
        '
        'bwPreLoadControls
        '
        Me.bwPreLoadControls.WorkerSupportsCancellation = True
        '
        'barManager
        '
        Me.barManager.AllowCustomization = False
        Me.barManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barStatus, Me.barMainMenu})
        Me.barManager.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Built-in Menus", New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")), New DevExpress.XtraBars.BarManagerCategory("Commands", New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f"))})
        Me.barManager.DockControls.Add(Me.barDockControlTop)
        Me.barManager.DockControls.Add(Me.barDockControlBottom)
        Me.barManager.DockControls.Add(Me.barDockControlLeft)
        Me.barManager.DockControls.Add(Me.barDockControlRight)
        Me.barManager.Form = Me
        Me.barManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.subFile, Me.mnuFiNew, Me.mnuFiOpen, Me.mnuFiSample, Me.mnuFiConvert, Me.mnuFiSaveAs, Me.mnuFiBackup, Me.mnuFiRestore, Me.mnuFiRebuild, Me.mnuFiSaveSnapshot, Me.mnuFiRevertToSnapshot, Me.mnuFiCreateAccountantsCopy, Me.mnuFiImportAccountantsCopy, Me.mnuFiUndoAccountantsCopy, Me.mnuFiExit, Me.subSetup, Me.mnuSeBusinessInformation, Me.mnuSeFiscalYears, Me.mnuSeEnterprises, Me.mnuSeChartofAccounts, Me.mnuSeContacts, Me.mnuSeOpeningBalances, Me.mnuSeCapitalAssets, Me.mnuSeCCASchedule, Me.mnuSePreferences, Me.subSeReports, Me.mnuSeRptAcctRef, Me.mnuSeRptCapitalAssets, Me.mnuSeRptCCA, Me.mnuSeRptCOA, Me.mnuSeRptContactLabels, Me.subTransactions, Me.mnuTrEnter, Me.mnuTransEdit, Me.mnuTrGeneralJournal, Me.mnuTrPointOfSale, Me.mnuTlBankRec, Me.mnuTrImportFromBank, Me.mnuTrImportFromApp, Me.subTrPrintQueue, Me.mnuTrPrintQueuedCheques, Me.mnuTrPrintQueuedInvoices, Me.mnuTrPrintQueuedStatements, Me.subTrReports, Me.mnuTrRptBalanceSheet, Me.mnuTrRptBank, Me.mnuTrRptBankRecHistory, Me.mnuTrRptGeneralLedger, Me.mnuTrRptIncomeExpense, Me.mnuTrRptLoan, Me.mnuTrRptNetWorth, Me.mnuTrRptPayables, Me.mnuTrRptPurchases, Me.mnuTrRptReceivables, Me.mnuTrRptSales, Me.mnuTrRptTransactions, Me.mnuTrRptTrialBalance, Me.subInventory, Me.mnuInInventoryAdj, Me.mnuInAgriStability, Me.mnuInAgriStabilityGrades, Me.subInReports, Me.mnuInRptAdvInvDetail, Me.mnuInRptInventory, Me.subPayroll, Me.mnuPaSetup, Me.mnuPaCheques, Me.mnuPaRemit, Me.mnuPaPrintPaycheques, Me.subPaReports, Me.mnuPaEmployeeListingReport, Me.mnuPaEmployeeEarningsDeductionsReport, Me.mnuPaEmployeeYearToDateReport, Me.mnuPaPayrollSetupDetailsReport, Me.mnuPaRemittanceReport, Me.mnuPaT4Report, Me.mnuPaRL1Report, Me.subReports, Me.mnuRpConsole, Me.subTaxes, Me.mnuTxProcessGSTReturn, Me.mnuTxProcessPSTReturn, Me.mnuTxOptMandInvAdj, Me.subTxReports, Me.mnuTxRptCapitalAssets, Me.mnuTxRptCCA, Me.mnuTxRptGST, Me.mnuTxRptPST, Me.mnuTxRptT1163T1273, Me.mnuTxRptT2042, Me.subManagement, Me.mnuMgBudget, Me.mnuMgCashFlow, Me.mnuMgAssetDepreciation, Me.mnuMgFairMarketValue, Me.mnuMgBenchmarking, Me.subTools, Me.mnuTlLoanCalculator, Me.subTlImportFrom, Me.mnuTlImportFromFMPRO, Me.mnuTlImportFromSimply, Me.mnuTlImportFromQuickBooks, Me.mnuTlImportFromEmailClient, Me.subTlExportTo, Me.mnuTlExportToFMPro, Me.mnuTlExportToCaseWare, Me.mnuTlExportToDrill, Me.mnuTlExportToEagle, Me.mnuTlCustomizeToolbar, Me.mnuTlQlAnalyst2012, Me.subAccountant, Me.mnuACImportClientFile, Me.mnuACExportClientFile, Me.mnuACAccountantNotes, Me.subAcReports, Me.mnuAcRptAdvancedInventoryDetail, Me.mnuAcRptBalanceSheet, Me.mnuAcRptCapitalAsset, Me.mnuAcRptGeneralLedger, Me.mnuAcRptIncomeExpense, Me.mnuAcRptInventory, Me.mnuAcRptTrialBalance, Me.subWindow, Me.mnuTlDashboard, Me.mnuCascade, Me.subHelp, Me.mnuHpSearch, Me.mnuHpOnlineCommunity, Me.mnuHpCustomerCare, Me.mnuHpWhatsNew, Me.mnuHpActivate, Me.mnuHpAbout, Me.mnuFiRecentFilesList, Me.barMDIChildren, Me.mnuRpRecentReportsList, Me.btnContextHelpIcon, Me.btnContextHelpText, Me.btnFiscalYears, Me.btnAbout, Me.btnYearEnd, Me.mnuInInventoryAccounts, Me.mnuInInventoryIncExpSetup, Me.mnuACPartnerProgramLogin})
        Me.barManager.MainMenu = Me.barMainMenu
        Me.barManager.MaxItemId = 166
        Me.barManager.StatusBar = Me.barStatus
        '
        'barStatus
        '
        Me.barStatus.BarName = "Status bar"
        Me.barStatus.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.barStatus.DockCol = 0
        Me.barStatus.DockRow = 0
        Me.barStatus.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.barStatus.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnContextHelpIcon), New DevExpress.XtraBars.LinkPersistInfo(Me.btnContextHelpText), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAbout), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFiscalYears, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnYearEnd, True)})
        Me.barStatus.OptionsBar.AllowQuickCustomization = False
        Me.barStatus.OptionsBar.DrawDragBorder = False
        Me.barStatus.OptionsBar.UseWholeRow = True
        Me.barStatus.Text = "Status bar"
        '
        'btnContextHelpIcon
        '
        Me.btnContextHelpIcon.Caption = "Help"
        Me.btnContextHelpIcon.Glyph = CType(resources.GetObject("btnContextHelpIcon.Glyph"), System.Drawing.Image)
        Me.btnContextHelpIcon.Id = 150
        Me.btnContextHelpIcon.LargeGlyph = CType(resources.GetObject("btnContextHelpIcon.LargeGlyph"), System.Drawing.Image)
        Me.btnContextHelpIcon.Name = "btnContextHelpIcon"
        '
        'btnContextHelpText
        '
        Me.btnContextHelpText.Caption = "F1 Online Help"
        Me.btnContextHelpText.Id = 151
        Me.btnContextHelpText.ItemAppearance.Disabled.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.btnContextHelpText.ItemAppearance.Disabled.Options.UseFont = True
        Me.btnContextHelpText.ItemAppearance.Hovered.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.btnContextHelpText.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnContextHelpText.ItemAppearance.Normal.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.btnContextHelpText.ItemAppearance.Normal.Options.UseFont = True
        Me.btnContextHelpText.ItemAppearance.Pressed.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.btnContextHelpText.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnContextHelpText.Name = "btnContextHelpText"
        '
        'btnAbout
        '
        Me.btnAbout.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.btnAbout.Caption = "AgExpert Analyst 2016-01 BETA"
        Me.btnAbout.Id = 159
        Me.btnAbout.ItemAppearance.Normal.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.btnAbout.ItemAppearance.Normal.Options.UseFont = True
        Me.btnAbout.Name = "btnAbout"
        '
        'btnFiscalYears
        '
        Me.btnFiscalYears.Caption = "Fiscal Year"
        Me.btnFiscalYears.Id = 157
        Me.btnFiscalYears.ItemAppearance.Normal.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.btnFiscalYears.ItemAppearance.Normal.Options.UseFont = True
        Me.btnFiscalYears.Name = "btnFiscalYears"
        '
        'btnYearEnd
        '
        Me.btnYearEnd.Caption = "Year End"
        Me.btnYearEnd.Id = 160
        Me.btnYearEnd.ItemAppearance.Normal.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.btnYearEnd.ItemAppearance.Normal.Options.UseFont = True
        Me.btnYearEnd.Name = "btnYearEnd"
        '
        'barMainMenu
        '
        Me.barMainMenu.BarName = "barMainMenu"
        Me.barMainMenu.DockCol = 0
        Me.barMainMenu.DockRow = 0
        Me.barMainMenu.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barMainMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.subFile), New DevExpress.XtraBars.LinkPersistInfo(Me.subSetup), New DevExpress.XtraBars.LinkPersistInfo(Me.subTransactions), New DevExpress.XtraBars.LinkPersistInfo(Me.subInventory), New DevExpress.XtraBars.LinkPersistInfo(Me.subPayroll), New DevExpress.XtraBars.LinkPersistInfo(Me.subReports), New DevExpress.XtraBars.LinkPersistInfo(Me.subTaxes), New DevExpress.XtraBars.LinkPersistInfo(Me.subManagement), New DevExpress.XtraBars.LinkPersistInfo(Me.subTools), New DevExpress.XtraBars.LinkPersistInfo(Me.subAccountant), New DevExpress.XtraBars.LinkPersistInfo(Me.subWindow), New DevExpress.XtraBars.LinkPersistInfo(Me.subHelp)})
        Me.barMainMenu.OptionsBar.AllowQuickCustomization = False
        Me.barMainMenu.OptionsBar.DisableClose = True
        Me.barMainMenu.OptionsBar.DisableCustomization = True
        Me.barMainMenu.OptionsBar.DrawDragBorder = False
        Me.barMainMenu.OptionsBar.DrawSizeGrip = True
        Me.barMainMenu.OptionsBar.MultiLine = True
        Me.barMainMenu.OptionsBar.UseWholeRow = True
        Me.barMainMenu.Text = "Main Menu"
        '
        'subFile
        '
        Me.subFile.Caption = "!!&File!!"
        Me.subFile.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subFile.Id = 0
        Me.subFile.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFiNew), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFiOpen), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFiSample), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFiConvert), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFiSaveAs, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFiBackup, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFiRestore), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFiRebuild), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFiSaveSnapshot, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFiRevertToSnapshot), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFiCreateAccountantsCopy, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFiImportAccountantsCopy), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFiUndoAccountantsCopy), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFiRecentFilesList, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFiExit, True)})
        Me.subFile.Name = "subFile"
        '
        'mnuFiNew
        '
        Me.mnuFiNew.Caption = "!!&New...!!"
        Me.mnuFiNew.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuFiNew.Id = 1
        Me.mnuFiNew.Name = "mnuFiNew"
        '
        'mnuFiOpen
        '
        Me.mnuFiOpen.Caption = "!!&Open...!!"
        Me.mnuFiOpen.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuFiOpen.Id = 2
        Me.mnuFiOpen.Name = "mnuFiOpen"
        '
        'mnuFiSample
        '
        Me.mnuFiSample.Caption = "!!Open the Sample data file...!!"
        Me.mnuFiSample.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuFiSample.Id = 3
        Me.mnuFiSample.Name = "mnuFiSample"
        '
        'mnuFiConvert
        '
        Me.mnuFiConvert.Caption = "!!&Convert AgExpert Analyst 2012-04 data file...!!"
        Me.mnuFiConvert.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuFiConvert.Id = 4
        Me.mnuFiConvert.Name = "mnuFiConvert"
        '
        'mnuFiSaveAs
        '
        Me.mnuFiSaveAs.Caption = "!!Save &As...!!"
        Me.mnuFiSaveAs.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuFiSaveAs.Id = 5
        Me.mnuFiSaveAs.Name = "mnuFiSaveAs"
        '
        'mnuFiBackup
        '
        Me.mnuFiBackup.Caption = "!!&Backup...!!"
        Me.mnuFiBackup.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuFiBackup.Id = 6
        Me.mnuFiBackup.Name = "mnuFiBackup"
        '
        'mnuFiRestore
        '
        Me.mnuFiRestore.Caption = "!!&Restore...!!"
        Me.mnuFiRestore.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuFiRestore.Id = 7
        Me.mnuFiRestore.Name = "mnuFiRestore"
        '
        'mnuFiRebuild
        '
        Me.mnuFiRebuild.Caption = "!!R&ebuild...!!"
        Me.mnuFiRebuild.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuFiRebuild.Id = 8
        Me.mnuFiRebuild.Name = "mnuFiRebuild"
        '
        'mnuFiSaveSnapshot
        '
        Me.mnuFiSaveSnapshot.Caption = "!!&Save Snapshot...!!"
        Me.mnuFiSaveSnapshot.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuFiSaveSnapshot.Id = 9
        Me.mnuFiSaveSnapshot.Name = "mnuFiSaveSnapshot"
        '
        'mnuFiRevertToSnapshot
        '
        Me.mnuFiRevertToSnapshot.Caption = "!!Re&vert to Snapshot...!!"
        Me.mnuFiRevertToSnapshot.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuFiRevertToSnapshot.Id = 10
        Me.mnuFiRevertToSnapshot.Name = "mnuFiRevertToSnapshot"
        '
        'mnuFiCreateAccountantsCopy
        '
        Me.mnuFiCreateAccountantsCopy.Caption = "!!Create &Accountant's Copy..."
        Me.mnuFiCreateAccountantsCopy.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuFiCreateAccountantsCopy.Id = 11
        Me.mnuFiCreateAccountantsCopy.Name = "mnuFiCreateAccountantsCopy"
        '
        'mnuFiImportAccountantsCopy
        '
        Me.mnuFiImportAccountantsCopy.Caption = "!!&Import Accountant's Copy..."
        Me.mnuFiImportAccountantsCopy.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuFiImportAccountantsCopy.Id = 12
        Me.mnuFiImportAccountantsCopy.Name = "mnuFiImportAccountantsCopy"
        '
        'mnuFiUndoAccountantsCopy
        '
        Me.mnuFiUndoAccountantsCopy.Caption = "!!&Undo Accountant's Copy..."
        Me.mnuFiUndoAccountantsCopy.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuFiUndoAccountantsCopy.Id = 13
        Me.mnuFiUndoAccountantsCopy.Name = "mnuFiUndoAccountantsCopy"
        '
        'mnuFiRecentFilesList
        '
        Me.mnuFiRecentFilesList.Caption = "Recent Files"
        Me.mnuFiRecentFilesList.Id = 143
        Me.mnuFiRecentFilesList.Name = "mnuFiRecentFilesList"
        Me.mnuFiRecentFilesList.ShowNumbers = True
        '
        'mnuFiExit
        '
        Me.mnuFiExit.Caption = "!!E&xit!!"
        Me.mnuFiExit.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuFiExit.Id = 19
        Me.mnuFiExit.Name = "mnuFiExit"
        '
        'subSetup
        '
        Me.subSetup.Caption = "!!&Setup!!"
        Me.subSetup.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subSetup.Id = 20
        Me.subSetup.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSeBusinessInformation), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSeFiscalYears), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSeEnterprises), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSeChartofAccounts), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSeContacts), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSeOpeningBalances), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSeCapitalAssets), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSeCCASchedule), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSePreferences), New DevExpress.XtraBars.LinkPersistInfo(Me.subSeReports, True)})
        Me.subSetup.Name = "subSetup"
        '
        'mnuSeBusinessInformation
        '
        Me.mnuSeBusinessInformation.Caption = "!!&Business Setup...!!"
        Me.mnuSeBusinessInformation.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuSeBusinessInformation.Id = 21
        Me.mnuSeBusinessInformation.Name = "mnuSeBusinessInformation"
        '
        'mnuSeFiscalYears
        '
        Me.mnuSeFiscalYears.Caption = "!!Fiscal &Years...!!"
        Me.mnuSeFiscalYears.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuSeFiscalYears.Id = 22
        Me.mnuSeFiscalYears.Name = "mnuSeFiscalYears"
        '
        'mnuSeEnterprises
        '
        Me.mnuSeEnterprises.Caption = "!!&Enterprises...!!"
        Me.mnuSeEnterprises.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuSeEnterprises.Id = 23
        Me.mnuSeEnterprises.Name = "mnuSeEnterprises"
        '
        'mnuSeChartofAccounts
        '
        Me.mnuSeChartofAccounts.Caption = "!!&Chart of Accounts...!!"
        Me.mnuSeChartofAccounts.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuSeChartofAccounts.Id = 24
        Me.mnuSeChartofAccounts.Name = "mnuSeChartofAccounts"
        '
        'mnuSeContacts
        '
        Me.mnuSeContacts.Caption = "!!Co&ntacts...!!"
        Me.mnuSeContacts.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuSeContacts.Id = 25
        Me.mnuSeContacts.Name = "mnuSeContacts"
        '
        'mnuSeOpeningBalances
        '
        Me.mnuSeOpeningBalances.Caption = "!!&Opening Balances...!!"
        Me.mnuSeOpeningBalances.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuSeOpeningBalances.Id = 26
        Me.mnuSeOpeningBalances.Name = "mnuSeOpeningBalances"
        '
        'mnuSeCapitalAssets
        '
        Me.mnuSeCapitalAssets.Caption = "!!Capital &Assets...!!"
        Me.mnuSeCapitalAssets.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuSeCapitalAssets.Id = 27
        Me.mnuSeCapitalAssets.Name = "mnuSeCapitalAssets"
        '
        'mnuSeCCASchedule
        '
        Me.mnuSeCCASchedule.Caption = "!!CCA Sc&hedule....!!"
        Me.mnuSeCCASchedule.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuSeCCASchedule.Id = 28
        Me.mnuSeCCASchedule.Name = "mnuSeCCASchedule"
        '
        'mnuSePreferences
        '
        Me.mnuSePreferences.Caption = "!!Prefere&nces...!!"
        Me.mnuSePreferences.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuSePreferences.Id = 29
        Me.mnuSePreferences.Name = "mnuSePreferences"
        '
        'subSeReports
        '
        Me.subSeReports.Caption = "!!&Reports!!"
        Me.subSeReports.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subSeReports.Id = 30
        Me.subSeReports.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSeRptAcctRef), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSeRptCapitalAssets), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSeRptCCA), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSeRptCOA), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSeRptContactLabels)})
        Me.subSeReports.Name = "subSeReports"
        '
        'mnuSeRptAcctRef
        '
        Me.mnuSeRptAcctRef.Caption = "!!Account &References!!"
        Me.mnuSeRptAcctRef.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuSeRptAcctRef.Id = 31
        Me.mnuSeRptAcctRef.Name = "mnuSeRptAcctRef"
        '
        'mnuSeRptCapitalAssets
        '
        Me.mnuSeRptCapitalAssets.Caption = "!!Ca&pital Assets!!"
        Me.mnuSeRptCapitalAssets.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuSeRptCapitalAssets.Id = 32
        Me.mnuSeRptCapitalAssets.Name = "mnuSeRptCapitalAssets"
        '
        'mnuSeRptCCA
        '
        Me.mnuSeRptCCA.Caption = "!!&CCA/Depreciation!!"
        Me.mnuSeRptCCA.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuSeRptCCA.Id = 33
        Me.mnuSeRptCCA.Name = "mnuSeRptCCA"
        '
        'mnuSeRptCOA
        '
        Me.mnuSeRptCOA.Caption = "!!Chart &of Accounts!!"
        Me.mnuSeRptCOA.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuSeRptCOA.Id = 34
        Me.mnuSeRptCOA.Name = "mnuSeRptCOA"
        '
        'mnuSeRptContactLabels
        '
        Me.mnuSeRptContactLabels.Caption = "!!Contact &Labels!!"
        Me.mnuSeRptContactLabels.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuSeRptContactLabels.Id = 35
        Me.mnuSeRptContactLabels.Name = "mnuSeRptContactLabels"
        '
        'subTransactions
        '
        Me.subTransactions.Caption = "!!&Transactions!!"
        Me.subTransactions.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subTransactions.Id = 36
        Me.subTransactions.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrEnter), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTransEdit), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrGeneralJournal), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrPointOfSale), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTlBankRec, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrImportFromBank), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrImportFromApp), New DevExpress.XtraBars.LinkPersistInfo(Me.subTrPrintQueue, True), New DevExpress.XtraBars.LinkPersistInfo(Me.subTrReports)})
        Me.subTransactions.Name = "subTransactions"
        '
        'mnuTrEnter
        '
        Me.mnuTrEnter.Caption = "!!&Enter Transaction...!!"
        Me.mnuTrEnter.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrEnter.Id = 37
        Me.mnuTrEnter.Name = "mnuTrEnter"
        '
        'mnuTransEdit
        '
        Me.mnuTransEdit.Caption = "!!E&dit/Reverse Transaction...!!"
        Me.mnuTransEdit.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTransEdit.Id = 38
        Me.mnuTransEdit.Name = "mnuTransEdit"
        '
        'mnuTrGeneralJournal
        '
        Me.mnuTrGeneralJournal.Caption = "!!General &Journal...!!"
        Me.mnuTrGeneralJournal.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrGeneralJournal.Id = 39
        Me.mnuTrGeneralJournal.Name = "mnuTrGeneralJournal"
        '
        'mnuTrPointOfSale
        '
        Me.mnuTrPointOfSale.Caption = "!!Point &Of Sale...!!"
        Me.mnuTrPointOfSale.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrPointOfSale.Id = 40
        Me.mnuTrPointOfSale.Name = "mnuTrPointOfSale"
        '
        'mnuTlBankRec
        '
        Me.mnuTlBankRec.Caption = "!!Bank &Rec...!!"
        Me.mnuTlBankRec.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTlBankRec.Id = 41
        Me.mnuTlBankRec.Name = "mnuTlBankRec"
        '
        'mnuTrImportFromBank
        '
        Me.mnuTrImportFromBank.Caption = "!!Import From &Bank...!!"
        Me.mnuTrImportFromBank.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrImportFromBank.Id = 42
        Me.mnuTrImportFromBank.Name = "mnuTrImportFromBank"
        '
        'mnuTrImportFromApp
        '
        Me.mnuTrImportFromApp.Caption = "!!Import From &AgExpert Mobile...!!"
        Me.mnuTrImportFromApp.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrImportFromApp.Id = 43
        Me.mnuTrImportFromApp.Name = "mnuTrImportFromApp"
        '
        'subTrPrintQueue
        '
        Me.subTrPrintQueue.Caption = "!!Print &Queue!!"
        Me.subTrPrintQueue.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subTrPrintQueue.Id = 44
        Me.subTrPrintQueue.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrPrintQueuedCheques), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrPrintQueuedInvoices), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrPrintQueuedStatements)})
        Me.subTrPrintQueue.Name = "subTrPrintQueue"
        '
        'mnuTrPrintQueuedCheques
        '
        Me.mnuTrPrintQueuedCheques.Caption = "!!Print Queued &Cheques...!!"
        Me.mnuTrPrintQueuedCheques.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrPrintQueuedCheques.Id = 45
        Me.mnuTrPrintQueuedCheques.Name = "mnuTrPrintQueuedCheques"
        '
        'mnuTrPrintQueuedInvoices
        '
        Me.mnuTrPrintQueuedInvoices.Caption = "!!Print Queued &Invoices...!!"
        Me.mnuTrPrintQueuedInvoices.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrPrintQueuedInvoices.Id = 46
        Me.mnuTrPrintQueuedInvoices.Name = "mnuTrPrintQueuedInvoices"
        '
        'mnuTrPrintQueuedStatements
        '
        Me.mnuTrPrintQueuedStatements.Caption = "!!Print Queued &Statements...!!"
        Me.mnuTrPrintQueuedStatements.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrPrintQueuedStatements.Id = 47
        Me.mnuTrPrintQueuedStatements.Name = "mnuTrPrintQueuedStatements"
        '
        'subTrReports
        '
        Me.subTrReports.Caption = "!!&Reports!!"
        Me.subTrReports.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subTrReports.Id = 48
        Me.subTrReports.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrRptBalanceSheet), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrRptBank), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrRptBankRecHistory), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrRptGeneralLedger), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrRptIncomeExpense), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrRptLoan), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrRptNetWorth), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrRptPayables), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrRptPurchases), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrRptReceivables), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrRptSales), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrRptTransactions), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrRptTrialBalance)})
        Me.subTrReports.Name = "subTrReports"
        '
        'mnuTrRptBalanceSheet
        '
        Me.mnuTrRptBalanceSheet.Caption = "!!B&alance Sheet!!"
        Me.mnuTrRptBalanceSheet.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrRptBalanceSheet.Id = 49
        Me.mnuTrRptBalanceSheet.Name = "mnuTrRptBalanceSheet"
        '
        'mnuTrRptBank
        '
        Me.mnuTrRptBank.Caption = "!!Ban&k!!"
        Me.mnuTrRptBank.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrRptBank.Id = 50
        Me.mnuTrRptBank.Name = "mnuTrRptBank"
        '
        'mnuTrRptBankRecHistory
        '
        Me.mnuTrRptBankRecHistory.Caption = "!!Bank Reconciliation &History!!"
        Me.mnuTrRptBankRecHistory.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrRptBankRecHistory.Id = 51
        Me.mnuTrRptBankRecHistory.Name = "mnuTrRptBankRecHistory"
        '
        'mnuTrRptGeneralLedger
        '
        Me.mnuTrRptGeneralLedger.Caption = "!!&General Ledger!!"
        Me.mnuTrRptGeneralLedger.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrRptGeneralLedger.Id = 52
        Me.mnuTrRptGeneralLedger.Name = "mnuTrRptGeneralLedger"
        '
        'mnuTrRptIncomeExpense
        '
        Me.mnuTrRptIncomeExpense.Caption = "!!Income and E&xpense!!"
        Me.mnuTrRptIncomeExpense.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrRptIncomeExpense.Id = 53
        Me.mnuTrRptIncomeExpense.Name = "mnuTrRptIncomeExpense"
        '
        'mnuTrRptLoan
        '
        Me.mnuTrRptLoan.Caption = "!!&Loan!!"
        Me.mnuTrRptLoan.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrRptLoan.Id = 54
        Me.mnuTrRptLoan.Name = "mnuTrRptLoan"
        '
        'mnuTrRptNetWorth
        '
        Me.mnuTrRptNetWorth.Caption = "!!Net &Worth!!"
        Me.mnuTrRptNetWorth.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrRptNetWorth.Id = 55
        Me.mnuTrRptNetWorth.Name = "mnuTrRptNetWorth"
        '
        'mnuTrRptPayables
        '
        Me.mnuTrRptPayables.Caption = "!!&Payables!!"
        Me.mnuTrRptPayables.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrRptPayables.Id = 56
        Me.mnuTrRptPayables.Name = "mnuTrRptPayables"
        '
        'mnuTrRptPurchases
        '
        Me.mnuTrRptPurchases.Caption = "!!P&urchases!!"
        Me.mnuTrRptPurchases.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrRptPurchases.Id = 57
        Me.mnuTrRptPurchases.Name = "mnuTrRptPurchases"
        '
        'mnuTrRptReceivables
        '
        Me.mnuTrRptReceivables.Caption = "!!Re&ceivables!!"
        Me.mnuTrRptReceivables.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrRptReceivables.Id = 58
        Me.mnuTrRptReceivables.Name = "mnuTrRptReceivables"
        '
        'mnuTrRptSales
        '
        Me.mnuTrRptSales.Caption = "!!&Sales!!"
        Me.mnuTrRptSales.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrRptSales.Id = 59
        Me.mnuTrRptSales.Name = "mnuTrRptSales"
        '
        'mnuTrRptTransactions
        '
        Me.mnuTrRptTransactions.Caption = "!!Tra&nsactions!!"
        Me.mnuTrRptTransactions.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrRptTransactions.Id = 60
        Me.mnuTrRptTransactions.Name = "mnuTrRptTransactions"
        '
        'mnuTrRptTrialBalance
        '
        Me.mnuTrRptTrialBalance.Caption = "!!Tr&ial Balance!!"
        Me.mnuTrRptTrialBalance.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTrRptTrialBalance.Id = 61
        Me.mnuTrRptTrialBalance.Name = "mnuTrRptTrialBalance"
        '
        'subInventory
        '
        Me.subInventory.Caption = "!!&Inventory!!"
        Me.subInventory.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subInventory.Id = 62
        Me.subInventory.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuInInventoryAdj), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuInInventoryIncExpSetup), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuInInventoryAccounts, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuInAgriStability), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuInAgriStabilityGrades), New DevExpress.XtraBars.LinkPersistInfo(Me.subInReports, True)})
        Me.subInventory.Name = "subInventory"
        '
        'mnuInInventoryAdj
        '
        Me.mnuInInventoryAdj.Caption = "!!In&ventory Adjustment...!!"
        Me.mnuInInventoryAdj.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuInInventoryAdj.Id = 63
        Me.mnuInInventoryAdj.Name = "mnuInInventoryAdj"
        '
        'mnuInInventoryIncExpSetup
        '
        Me.mnuInInventoryIncExpSetup.Caption = "!!Setup Inventory Accounts...!!"
        Me.mnuInInventoryIncExpSetup.Id = 164
        Me.mnuInInventoryIncExpSetup.Name = "mnuInInventoryIncExpSetup"
        '
        'mnuInInventoryAccounts
        '
        Me.mnuInInventoryAccounts.Caption = "!!Detailed Inventory Manager...!!"
        Me.mnuInInventoryAccounts.Id = 161
        Me.mnuInInventoryAccounts.Name = "mnuInInventoryAccounts"
        '
        'mnuInAgriStability
        '
        Me.mnuInAgriStability.Caption = "!!&Agristability Supplementary...!!"
        Me.mnuInAgriStability.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuInAgriStability.Id = 65
        Me.mnuInAgriStability.Name = "mnuInAgriStability"
        '
        'mnuInAgriStabilityGrades
        '
        Me.mnuInAgriStabilityGrades.Caption = "!!AgriStability Grades...!!"
        Me.mnuInAgriStabilityGrades.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuInAgriStabilityGrades.Id = 66
        Me.mnuInAgriStabilityGrades.Name = "mnuInAgriStabilityGrades"
        '
        'subInReports
        '
        Me.subInReports.Caption = "!!&Reports!!"
        Me.subInReports.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subInReports.Id = 67
        Me.subInReports.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuInRptAdvInvDetail), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuInRptInventory)})
        Me.subInReports.Name = "subInReports"
        '
        'mnuInRptAdvInvDetail
        '
        Me.mnuInRptAdvInvDetail.Caption = "!!&Advanced Inventory Detail Report!!"
        Me.mnuInRptAdvInvDetail.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuInRptAdvInvDetail.Id = 68
        Me.mnuInRptAdvInvDetail.Name = "mnuInRptAdvInvDetail"
        '
        'mnuInRptInventory
        '
        Me.mnuInRptInventory.Caption = "!!I&nventory Report!!"
        Me.mnuInRptInventory.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuInRptInventory.Id = 69
        Me.mnuInRptInventory.Name = "mnuInRptInventory"
        '
        'subPayroll
        '
        Me.subPayroll.Caption = "!!&Payroll!!"
        Me.subPayroll.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subPayroll.Id = 70
        Me.subPayroll.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPaSetup), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPaCheques), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPaRemit), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPaPrintPaycheques), New DevExpress.XtraBars.LinkPersistInfo(Me.subPaReports, True)})
        Me.subPayroll.Name = "subPayroll"
        '
        'mnuPaSetup
        '
        Me.mnuPaSetup.Caption = "!!&Setup!!"
        Me.mnuPaSetup.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuPaSetup.Id = 71
        Me.mnuPaSetup.Name = "mnuPaSetup"
        '
        'mnuPaCheques
        '
        Me.mnuPaCheques.Caption = "!!&Create Pay Cheques...!!"
        Me.mnuPaCheques.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuPaCheques.Id = 72
        Me.mnuPaCheques.Name = "mnuPaCheques"
        '
        'mnuPaRemit
        '
        Me.mnuPaRemit.Caption = "!!Remit &Deductions...!!"
        Me.mnuPaRemit.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuPaRemit.Id = 73
        Me.mnuPaRemit.Name = "mnuPaRemit"
        '
        'mnuPaPrintPaycheques
        '
        Me.mnuPaPrintPaycheques.Caption = "!!&Print Paycheques...!!"
        Me.mnuPaPrintPaycheques.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuPaPrintPaycheques.Id = 74
        Me.mnuPaPrintPaycheques.Name = "mnuPaPrintPaycheques"
        '
        'subPaReports
        '
        Me.subPaReports.Caption = "!!&Reports!!"
        Me.subPaReports.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subPaReports.Id = 75
        Me.subPaReports.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPaEmployeeListingReport), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPaEmployeeEarningsDeductionsReport), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPaEmployeeYearToDateReport), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPaPayrollSetupDetailsReport), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPaRemittanceReport), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPaT4Report), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPaRL1Report)})
        Me.subPaReports.Name = "subPaReports"
        '
        'mnuPaEmployeeListingReport
        '
        Me.mnuPaEmployeeListingReport.Caption = "!!Employee &Listing Report!!"
        Me.mnuPaEmployeeListingReport.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuPaEmployeeListingReport.Id = 76
        Me.mnuPaEmployeeListingReport.Name = "mnuPaEmployeeListingReport"
        '
        'mnuPaEmployeeEarningsDeductionsReport
        '
        Me.mnuPaEmployeeEarningsDeductionsReport.Caption = "!!Employee Earnings && &Deductions Report!! "
        Me.mnuPaEmployeeEarningsDeductionsReport.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuPaEmployeeEarningsDeductionsReport.Id = 77
        Me.mnuPaEmployeeEarningsDeductionsReport.Name = "mnuPaEmployeeEarningsDeductionsReport"
        '
        'mnuPaEmployeeYearToDateReport
        '
        Me.mnuPaEmployeeYearToDateReport.Caption = "!!Employee &Year-To-Date Report!!"
        Me.mnuPaEmployeeYearToDateReport.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuPaEmployeeYearToDateReport.Id = 78
        Me.mnuPaEmployeeYearToDateReport.Name = "mnuPaEmployeeYearToDateReport"
        '
        'mnuPaPayrollSetupDetailsReport
        '
        Me.mnuPaPayrollSetupDetailsReport.Caption = "!!P&ayroll Setup Details Report!!"
        Me.mnuPaPayrollSetupDetailsReport.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuPaPayrollSetupDetailsReport.Id = 79
        Me.mnuPaPayrollSetupDetailsReport.Name = "mnuPaPayrollSetupDetailsReport"
        '
        'mnuPaRemittanceReport
        '
        Me.mnuPaRemittanceReport.Caption = "!!Remi&ttance Report!!"
        Me.mnuPaRemittanceReport.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuPaRemittanceReport.Id = 80
        Me.mnuPaRemittanceReport.Name = "mnuPaRemittanceReport"
        '
        'mnuPaT4Report
        '
        Me.mnuPaT4Report.Caption = "!!T&4 Report!!"
        Me.mnuPaT4Report.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuPaT4Report.Id = 81
        Me.mnuPaT4Report.Name = "mnuPaT4Report"
        '
        'mnuPaRL1Report
        '
        Me.mnuPaRL1Report.Caption = "!!RL-&1 Report!!"
        Me.mnuPaRL1Report.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuPaRL1Report.Id = 82
        Me.mnuPaRL1Report.Name = "mnuPaRL1Report"
        '
        'subReports
        '
        Me.subReports.Caption = "!!&Reports!!"
        Me.subReports.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subReports.Id = 83
        Me.subReports.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuRpConsole), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuRpRecentReportsList, True)})
        Me.subReports.Name = "subReports"
        '
        'mnuRpConsole
        '
        Me.mnuRpConsole.Caption = "!!Report &Console...!!"
        Me.mnuRpConsole.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuRpConsole.Id = 84
        Me.mnuRpConsole.Name = "mnuRpConsole"
        '
        'mnuRpRecentReportsList
        '
        Me.mnuRpRecentReportsList.Caption = "Recent Reports"
        Me.mnuRpRecentReportsList.Id = 145
        Me.mnuRpRecentReportsList.Name = "mnuRpRecentReportsList"
        Me.mnuRpRecentReportsList.ShowNumbers = True
        '
        'subTaxes
        '
        Me.subTaxes.Caption = "!!Ta&xes!!"
        Me.subTaxes.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subTaxes.Id = 90
        Me.subTaxes.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys))
        Me.subTaxes.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTxProcessGSTReturn), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTxProcessPSTReturn), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTxOptMandInvAdj), New DevExpress.XtraBars.LinkPersistInfo(Me.subTxReports, True)})
        Me.subTaxes.Name = "subTaxes"
        '
        'mnuTxProcessGSTReturn
        '
        Me.mnuTxProcessGSTReturn.Caption = "!!Process &GST/HST Return...!!"
        Me.mnuTxProcessGSTReturn.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTxProcessGSTReturn.Id = 91
        Me.mnuTxProcessGSTReturn.Name = "mnuTxProcessGSTReturn"
        '
        'mnuTxProcessPSTReturn
        '
        Me.mnuTxProcessPSTReturn.Caption = "!!&Process PST Return...!!"
        Me.mnuTxProcessPSTReturn.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTxProcessPSTReturn.Id = 92
        Me.mnuTxProcessPSTReturn.Name = "mnuTxProcessPSTReturn"
        '
        'mnuTxOptMandInvAdj
        '
        Me.mnuTxOptMandInvAdj.Caption = "!!&Optional/Mandatory Inventory Adjustments...!!"
        Me.mnuTxOptMandInvAdj.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTxOptMandInvAdj.Id = 93
        Me.mnuTxOptMandInvAdj.Name = "mnuTxOptMandInvAdj"
        '
        'subTxReports
        '
        Me.subTxReports.Caption = "!!&Reports!!"
        Me.subTxReports.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subTxReports.Id = 94
        Me.subTxReports.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTxRptCapitalAssets), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTxRptCCA), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTxRptGST), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTxRptPST), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTxRptT1163T1273), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTxRptT2042)})
        Me.subTxReports.Name = "subTxReports"
        '
        'mnuTxRptCapitalAssets
        '
        Me.mnuTxRptCapitalAssets.Caption = "!!&Capital Assets!!"
        Me.mnuTxRptCapitalAssets.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTxRptCapitalAssets.Id = 95
        Me.mnuTxRptCapitalAssets.Name = "mnuTxRptCapitalAssets"
        '
        'mnuTxRptCCA
        '
        Me.mnuTxRptCCA.Caption = "!!CCA/&Depreciation!!"
        Me.mnuTxRptCCA.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTxRptCCA.Id = 96
        Me.mnuTxRptCCA.Name = "mnuTxRptCCA"
        '
        'mnuTxRptGST
        '
        Me.mnuTxRptGST.Caption = "!!G&ST!!"
        Me.mnuTxRptGST.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTxRptGST.Id = 97
        Me.mnuTxRptGST.Name = "mnuTxRptGST"
        '
        'mnuTxRptPST
        '
        Me.mnuTxRptPST.Caption = "!!&PST!!"
        Me.mnuTxRptPST.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTxRptPST.Id = 98
        Me.mnuTxRptPST.Name = "mnuTxRptPST"
        '
        'mnuTxRptT1163T1273
        '
        Me.mnuTxRptT1163T1273.Caption = "!!&T1163/T1273!!"
        Me.mnuTxRptT1163T1273.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTxRptT1163T1273.Id = 99
        Me.mnuTxRptT1163T1273.Name = "mnuTxRptT1163T1273"
        '
        'mnuTxRptT2042
        '
        Me.mnuTxRptT2042.Caption = "!!T&2042!!"
        Me.mnuTxRptT2042.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTxRptT2042.Id = 100
        Me.mnuTxRptT2042.Name = "mnuTxRptT2042"
        '
        'subManagement
        '
        Me.subManagement.Caption = "!!&Management!!"
        Me.subManagement.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subManagement.Id = 101
        Me.subManagement.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuMgBudget), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuMgCashFlow), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuMgAssetDepreciation), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuMgFairMarketValue), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuMgBenchmarking)})
        Me.subManagement.Name = "subManagement"
        '
        'mnuMgBudget
        '
        Me.mnuMgBudget.Caption = "!!&Budget...!!"
        Me.mnuMgBudget.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuMgBudget.Id = 102
        Me.mnuMgBudget.Name = "mnuMgBudget"
        '
        'mnuMgCashFlow
        '
        Me.mnuMgCashFlow.Caption = "!!&Cash Flow...!!"
        Me.mnuMgCashFlow.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuMgCashFlow.Id = 103
        Me.mnuMgCashFlow.Name = "mnuMgCashFlow"
        '
        'mnuMgAssetDepreciation
        '
        Me.mnuMgAssetDepreciation.Caption = "!!&Asset Depreciation...!!"
        Me.mnuMgAssetDepreciation.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuMgAssetDepreciation.Id = 104
        Me.mnuMgAssetDepreciation.Name = "mnuMgAssetDepreciation"
        '
        'mnuMgFairMarketValue
        '
        Me.mnuMgFairMarketValue.Caption = "!!&Fair Market Value...!!"
        Me.mnuMgFairMarketValue.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuMgFairMarketValue.Id = 105
        Me.mnuMgFairMarketValue.Name = "mnuMgFairMarketValue"
        '
        'mnuMgBenchmarking
        '
        Me.mnuMgBenchmarking.Caption = "!!&Operational Benchmarking...!!"
        Me.mnuMgBenchmarking.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuMgBenchmarking.Id = 106
        Me.mnuMgBenchmarking.Name = "mnuMgBenchmarking"
        '
        'subTools
        '
        Me.subTools.Caption = "!!Too&ls!!"
        Me.subTools.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subTools.Id = 107
        Me.subTools.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTlLoanCalculator), New DevExpress.XtraBars.LinkPersistInfo(Me.subTlImportFrom, True), New DevExpress.XtraBars.LinkPersistInfo(Me.subTlExportTo), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTlCustomizeToolbar, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTlQlAnalyst2012, True)})
        Me.subTools.Name = "subTools"
        '
        'mnuTlLoanCalculator
        '
        Me.mnuTlLoanCalculator.Caption = "!!&Loan Calculator...!!"
        Me.mnuTlLoanCalculator.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTlLoanCalculator.Id = 108
        Me.mnuTlLoanCalculator.Name = "mnuTlLoanCalculator"
        '
        'subTlImportFrom
        '
        Me.subTlImportFrom.Caption = "!!&Import from!!"
        Me.subTlImportFrom.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subTlImportFrom.Id = 109
        Me.subTlImportFrom.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTlImportFromFMPRO), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTlImportFromSimply), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTlImportFromQuickBooks), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTlImportFromEmailClient)})
        Me.subTlImportFrom.Name = "subTlImportFrom"
        '
        'mnuTlImportFromFMPRO
        '
        Me.mnuTlImportFromFMPRO.Caption = "!!&Field Manager PRO...!!"
        Me.mnuTlImportFromFMPRO.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTlImportFromFMPRO.Id = 110
        Me.mnuTlImportFromFMPRO.Name = "mnuTlImportFromFMPRO"
        '
        'mnuTlImportFromSimply
        '
        Me.mnuTlImportFromSimply.Caption = "!!&Simply Accounting...!!"
        Me.mnuTlImportFromSimply.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTlImportFromSimply.Id = 111
        Me.mnuTlImportFromSimply.Name = "mnuTlImportFromSimply"
        '
        'mnuTlImportFromQuickBooks
        '
        Me.mnuTlImportFromQuickBooks.Caption = "!!&QuickBooks®...!!"
        Me.mnuTlImportFromQuickBooks.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTlImportFromQuickBooks.Id = 112
        Me.mnuTlImportFromQuickBooks.Name = "mnuTlImportFromQuickBooks"
        '
        'mnuTlImportFromEmailClient
        '
        Me.mnuTlImportFromEmailClient.Caption = "!!&Email Contacts...!!"
        Me.mnuTlImportFromEmailClient.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTlImportFromEmailClient.Id = 113
        Me.mnuTlImportFromEmailClient.Name = "mnuTlImportFromEmailClient"
        '
        'subTlExportTo
        '
        Me.subTlExportTo.Caption = "!!&Export to!!"
        Me.subTlExportTo.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subTlExportTo.Id = 114
        Me.subTlExportTo.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTlExportToFMPro), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTlExportToCaseWare), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTlExportToDrill), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTlExportToEagle)})
        Me.subTlExportTo.Name = "subTlExportTo"
        '
        'mnuTlExportToFMPro
        '
        Me.mnuTlExportToFMPro.Caption = "!!Export to &Field Manager PRO...!!"
        Me.mnuTlExportToFMPro.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTlExportToFMPro.Id = 115
        Me.mnuTlExportToFMPro.Name = "mnuTlExportToFMPro"
        '
        'mnuTlExportToCaseWare
        '
        Me.mnuTlExportToCaseWare.Caption = "!!Export to Case&Ware...!!"
        Me.mnuTlExportToCaseWare.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTlExportToCaseWare.Id = 116
        Me.mnuTlExportToCaseWare.Name = "mnuTlExportToCaseWare"
        '
        'mnuTlExportToDrill
        '
        Me.mnuTlExportToDrill.Caption = "!!Export to Accountant's &Drill...!!"
        Me.mnuTlExportToDrill.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTlExportToDrill.Id = 117
        Me.mnuTlExportToDrill.Name = "mnuTlExportToDrill"
        '
        'mnuTlExportToEagle
        '
        Me.mnuTlExportToEagle.Caption = "!!Export to &Backswath EAGLE...!!"
        Me.mnuTlExportToEagle.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTlExportToEagle.Id = 118
        Me.mnuTlExportToEagle.Name = "mnuTlExportToEagle"
        '
        'mnuTlCustomizeToolbar
        '
        Me.mnuTlCustomizeToolbar.Caption = "!!&Customize Toolbar...!!"
        Me.mnuTlCustomizeToolbar.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTlCustomizeToolbar.Id = 119
        Me.mnuTlCustomizeToolbar.Name = "mnuTlCustomizeToolbar"
        '
        'mnuTlQlAnalyst2012
        '
        Me.mnuTlQlAnalyst2012.Caption = "!!&Analyst 2012...!!"
        Me.mnuTlQlAnalyst2012.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTlQlAnalyst2012.Id = 120
        Me.mnuTlQlAnalyst2012.Name = "mnuTlQlAnalyst2012"
        '
        'subAccountant
        '
        Me.subAccountant.Caption = "!!&Accountant!!"
        Me.subAccountant.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subAccountant.Id = 121
        Me.subAccountant.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuACImportClientFile), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuACExportClientFile), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuACAccountantNotes), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuACPartnerProgramLogin, True), New DevExpress.XtraBars.LinkPersistInfo(Me.subAcReports, True)})
        Me.subAccountant.Name = "subAccountant"
        '
        'mnuACImportClientFile
        '
        Me.mnuACImportClientFile.Caption = "!!&Import Client File..."
        Me.mnuACImportClientFile.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuACImportClientFile.Id = 122
        Me.mnuACImportClientFile.Name = "mnuACImportClientFile"
        '
        'mnuACExportClientFile
        '
        Me.mnuACExportClientFile.Caption = "!!&Export Client File..."
        Me.mnuACExportClientFile.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuACExportClientFile.Id = 123
        Me.mnuACExportClientFile.Name = "mnuACExportClientFile"
        '
        'mnuACAccountantNotes
        '
        Me.mnuACAccountantNotes.Caption = "!!&Notes for Client..."
        Me.mnuACAccountantNotes.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuACAccountantNotes.Id = 124
        Me.mnuACAccountantNotes.Name = "mnuACAccountantNotes"
        '
        'mnuACPartnerProgramLogin
        '
        Me.mnuACPartnerProgramLogin.Caption = "!!&Partner Program Login..."
        Me.mnuACPartnerProgramLogin.Id = 165
        Me.mnuACPartnerProgramLogin.Name = "mnuACPartnerProgramLogin"
        '
        'subAcReports
        '
        Me.subAcReports.Caption = "!!&Reports!!"
        Me.subAcReports.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subAcReports.Id = 125
        Me.subAcReports.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAcRptAdvancedInventoryDetail), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAcRptBalanceSheet), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAcRptCapitalAsset), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAcRptGeneralLedger), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAcRptIncomeExpense), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAcRptInventory), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAcRptTrialBalance)})
        Me.subAcReports.Name = "subAcReports"
        '
        'mnuAcRptAdvancedInventoryDetail
        '
        Me.mnuAcRptAdvancedInventoryDetail.Caption = "!!&Advanced Inventory Detail!!"
        Me.mnuAcRptAdvancedInventoryDetail.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuAcRptAdvancedInventoryDetail.Id = 126
        Me.mnuAcRptAdvancedInventoryDetail.Name = "mnuAcRptAdvancedInventoryDetail"
        '
        'mnuAcRptBalanceSheet
        '
        Me.mnuAcRptBalanceSheet.Caption = "!!&Balance Sheet!!"
        Me.mnuAcRptBalanceSheet.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuAcRptBalanceSheet.Id = 127
        Me.mnuAcRptBalanceSheet.Name = "mnuAcRptBalanceSheet"
        '
        'mnuAcRptCapitalAsset
        '
        Me.mnuAcRptCapitalAsset.Caption = "!!&Capital Asset!!"
        Me.mnuAcRptCapitalAsset.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuAcRptCapitalAsset.Id = 128
        Me.mnuAcRptCapitalAsset.Name = "mnuAcRptCapitalAsset"
        '
        'mnuAcRptGeneralLedger
        '
        Me.mnuAcRptGeneralLedger.Caption = "!!&General Ledger!!"
        Me.mnuAcRptGeneralLedger.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuAcRptGeneralLedger.Id = 129
        Me.mnuAcRptGeneralLedger.Name = "mnuAcRptGeneralLedger"
        '
        'mnuAcRptIncomeExpense
        '
        Me.mnuAcRptIncomeExpense.Caption = "!!Income and E&xpense!!"
        Me.mnuAcRptIncomeExpense.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuAcRptIncomeExpense.Id = 130
        Me.mnuAcRptIncomeExpense.Name = "mnuAcRptIncomeExpense"
        '
        'mnuAcRptInventory
        '
        Me.mnuAcRptInventory.Caption = "!!In&ventory!!"
        Me.mnuAcRptInventory.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuAcRptInventory.Id = 131
        Me.mnuAcRptInventory.Name = "mnuAcRptInventory"
        '
        'mnuAcRptTrialBalance
        '
        Me.mnuAcRptTrialBalance.Caption = "!!&Trial Balance!!"
        Me.mnuAcRptTrialBalance.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuAcRptTrialBalance.Id = 132
        Me.mnuAcRptTrialBalance.Name = "mnuAcRptTrialBalance"
        '
        'subWindow
        '
        Me.subWindow.Caption = "!!&Window!!"
        Me.subWindow.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subWindow.Id = 133
        Me.subWindow.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTlDashboard), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuCascade, True), New DevExpress.XtraBars.LinkPersistInfo(Me.barMDIChildren)})
        Me.subWindow.Name = "subWindow"
        '
        'mnuTlDashboard
        '
        Me.mnuTlDashboard.Caption = "!!AgExpert Analyst &Dashboard!!"
        Me.mnuTlDashboard.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuTlDashboard.Id = 134
        Me.mnuTlDashboard.Name = "mnuTlDashboard"
        '
        'mnuCascade
        '
        Me.mnuCascade.Caption = "!!&Cascade!!"
        Me.mnuCascade.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuCascade.Id = 135
        Me.mnuCascade.Name = "mnuCascade"
        '
        'barMDIChildren
        '
        Me.barMDIChildren.Caption = "MDI Children"
        Me.barMDIChildren.Id = 144
        Me.barMDIChildren.Name = "barMDIChildren"
        '
        'subHelp
        '
        Me.subHelp.Caption = "!!&Help!!"
        Me.subHelp.CategoryGuid = New System.Guid("8ae9e726-63e2-48ab-a56b-1c93b93d04b9")
        Me.subHelp.Id = 136
        Me.subHelp.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHpSearch), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHpOnlineCommunity), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHpCustomerCare), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHpWhatsNew), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHpActivate, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHpAbout, True)})
        Me.subHelp.Name = "subHelp"
        '
        'mnuHpSearch
        '
        Me.mnuHpSearch.Caption = "!!&Search online help...!!"
        Me.mnuHpSearch.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuHpSearch.Id = 137
        Me.mnuHpSearch.Name = "mnuHpSearch"
        '
        'mnuHpOnlineCommunity
        '
        Me.mnuHpOnlineCommunity.Caption = "!!&Online Community....!!"
        Me.mnuHpOnlineCommunity.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuHpOnlineCommunity.Id = 138
        Me.mnuHpOnlineCommunity.Name = "mnuHpOnlineCommunity"
        '
        'mnuHpCustomerCare
        '
        Me.mnuHpCustomerCare.Caption = "!!Connect to &SYTATO Customer Care...!!"
        Me.mnuHpCustomerCare.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuHpCustomerCare.Id = 139
        Me.mnuHpCustomerCare.Name = "mnuHpCustomerCare"
        '
        'mnuHpWhatsNew
        '
        Me.mnuHpWhatsNew.Caption = "!!What's New...!!"
        Me.mnuHpWhatsNew.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuHpWhatsNew.Id = 140
        Me.mnuHpWhatsNew.Name = "mnuHpWhatsNew"
        '
        'mnuHpActivate
        '
        Me.mnuHpActivate.Caption = "!!Activate Ag&Expert Analyst!!"
        Me.mnuHpActivate.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuHpActivate.Id = 141
        Me.mnuHpActivate.Name = "mnuHpActivate"
        '
        'mnuHpAbout
        '
        Me.mnuHpAbout.Caption = "!!&About AgExpert Analyst...!!"
        Me.mnuHpAbout.CategoryGuid = New System.Guid("f8bd451f-3ffa-41dc-accb-0dca359b9b2f")
        Me.mnuHpAbout.Id = 142
        Me.mnuHpAbout.Name = "mnuHpAbout"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(882, 24)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 503)
        Me.barDockControlBottom.Size = New System.Drawing.Size(882, 28)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 24)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 479)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(882, 24)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 479)
        '
        'tlbMain
        '
        Me.tlbMain.ButtonSize = New System.Drawing.Size(39, 36)
        Me.tlbMain.DropDownArrows = True
        Me.tlbMain.ImageList = Me.imgMain
        Me.tlbMain.Location = New System.Drawing.Point(0, 24)
        Me.tlbMain.Name = "tlbMain"
        Me.tlbMain.ShowToolTips = True
        Me.tlbMain.Size = New System.Drawing.Size(882, 42)
        Me.tlbMain.TabIndex = 2
        '
        'frmMainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(882, 531)
        Me.Controls.Add(Me.tlbMain)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Name = "frmMainMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Tag = "MainForm"
        Me.Text = "!!AgExpert Analyst!!"
        CType(Me.barManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
