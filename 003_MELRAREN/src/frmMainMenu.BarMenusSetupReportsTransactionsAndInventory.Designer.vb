Partial Class frmMainMenu
    Inherits MELRAREN.frmBase

    Friend WithEvents mnuSeRptCCA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSeRptCOA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSeRptContactLabels As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subTransactions As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuTrEnter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTransEdit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrGeneralJournal As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrPointOfSale As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTlBankRec As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrImportFromBank As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrImportFromApp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subTrPrintQueue As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuTrPrintQueuedCheques As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrPrintQueuedInvoices As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrPrintQueuedStatements As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subTrReports As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuTrRptBalanceSheet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrRptBank As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrRptBankRecHistory As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrRptGeneralLedger As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrRptIncomeExpense As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrRptLoan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrRptNetWorth As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrRptPayables As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrRptPurchases As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrRptReceivables As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrRptSales As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrRptTransactions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTrRptTrialBalance As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subInventory As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuInInventoryAdj As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuInAgriStability As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuInAgriStabilityGrades As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subInReports As DevExpress.XtraBars.BarSubItem
End Class
