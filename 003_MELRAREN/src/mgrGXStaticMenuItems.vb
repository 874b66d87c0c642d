''' <summary>
''' The toolbar buttons of the main window. Each value is the button's image index, the number
''' stored in the toolbar setting (frmMainMenu.menmToolBar numbers the same buttons).
''' </summary>
Friend Class mgrGXStaticMenuItems

    Friend Enum genmButtonID
        TrPointOfSale = 8
        TrPayPayroll = 9
        TrProcessPSTReturn = 11
        TlBankReconciliation = 13
        PaBudget = 14
        PaCashFlow = 15
        TlLoanCalculator = 17
        TlMaFinancialRatios = 18
        TlExportToFieldMaster = 21
        TlExportToCaseWare = 22
        TrPrintQueuedCheques = 27
        TrPrintQueuedInvoices = 28
        TrPrintQueuedStatements = 29
        RpCapitalAssetSchedule = 37
        RpCCASchedule = 47
    End Enum

End Class
