Partial Class frmMainMenu
    Inherits frmBase

    Friend WithEvents mnuInRptAdvInvDetail As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuInRptInventory As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subPayroll As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuPaSetup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPaCheques As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPaRemit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPaPrintPaycheques As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subPaReports As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuPaEmployeeListingReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPaEmployeeEarningsDeductionsReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPaEmployeeYearToDateReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPaPayrollSetupDetailsReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPaRemittanceReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPaT4Report As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPaRL1Report As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subReports As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuRpConsole As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subTaxes As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuTxProcessGSTReturn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTxProcessPSTReturn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTxOptMandInvAdj As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subTxReports As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuTxRptCapitalAssets As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTxRptCCA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTxRptGST As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTxRptPST As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTxRptT1163T1273 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTxRptT2042 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subManagement As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuMgBudget As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuMgCashFlow As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuMgAssetDepreciation As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuMgFairMarketValue As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuMgBenchmarking As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subTools As DevExpress.XtraBars.BarSubItem
End Class
