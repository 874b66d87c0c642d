Partial Class frmMainMenu
    Inherits frmBase

    Friend WithEvents mnuTlLoanCalculator As DevExpress.XtraBars.BarButtonItem

    Friend WithEvents subTlImportFrom As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuTlImportFromFMPRO As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTlImportFromSimply As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTlImportFromQuickBooks As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTlImportFromEmailClient As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subTlExportTo As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuTlExportToFMPro As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTlExportToCaseWare As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTlExportToDrill As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTlExportToEagle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTlCustomizeToolbar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTlQlAnalyst2012 As DevExpress.XtraBars.BarButtonItem

    Friend WithEvents subAccountant As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuACImportClientFile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuACExportClientFile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuACAccountantNotes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subAcReports As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuAcRptAdvancedInventoryDetail As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAcRptBalanceSheet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAcRptCapitalAsset As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAcRptGeneralLedger As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAcRptIncomeExpense As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAcRptInventory As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAcRptTrialBalance As DevExpress.XtraBars.BarButtonItem

    Friend WithEvents subWindow As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuTlDashboard As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuCascade As DevExpress.XtraBars.BarButtonItem

    Friend WithEvents subHelp As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuHpSearch As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHpOnlineCommunity As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHpCustomerCare As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHpWhatsNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHpActivate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHpAbout As DevExpress.XtraBars.BarButtonItem
End Class
