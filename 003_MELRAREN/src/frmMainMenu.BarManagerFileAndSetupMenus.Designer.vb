Partial Class frmMainMenu
    Inherits frmBase

    Friend WithEvents bwCheckForUpdates As System.ComponentModel.BackgroundWorker
    Private WithEvents bwPreLoadControls As System.ComponentModel.BackgroundWorker
    Friend WithEvents barManager As DevExpress.XtraBars.BarManager
    Friend WithEvents barStatus As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barMainMenu As DevExpress.XtraBars.Bar
    Friend WithEvents subFile As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuFiNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuFiOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuFiSample As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuFiConvert As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuFiSaveAs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuFiBackup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuFiRestore As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuFiRebuild As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuFiSaveSnapshot As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuFiRevertToSnapshot As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuFiCreateAccountantsCopy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuFiImportAccountantsCopy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuFiUndoAccountantsCopy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuFiExit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subSetup As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuSeBusinessInformation As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSeFiscalYears As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSeEnterprises As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSeChartofAccounts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSeContacts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSeOpeningBalances As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSeCapitalAssets As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSeCCASchedule As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSePreferences As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents subSeReports As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuSeRptAcctRef As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSeRptCapitalAssets As DevExpress.XtraBars.BarButtonItem
End Class
