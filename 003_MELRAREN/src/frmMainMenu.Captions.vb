' Fills in the text of the main form's menu items, sub-menu headings and help buttons, and sets
' the form's background image, all from the one private method SetCaptions. Most captions come
' from utlMsg.GetString, each keyed by a signed integer ID. Report menu items instead take the
' Text of report objects from mgrGXStatic.StReports, gathered once into a dictionary keyed by
' ReportID, with an ellipsis added. Statements run top to bottom. Where a control is given a
' caption more than once, the last assignment is the one that stays. The method only writes
' control and form properties and keeps no state of its own.
Partial Class frmMainMenu
    Inherits frmBase

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' sets captions for form
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Private Sub SetCaptions()

        ' The background image is set before any caption lookup, so it stays in place even if a
        ' later lookup throws part way through the method.
        Me.BackgroundImage = My.Resources.Resources.imgMainBkgnd

        ' form caption
        Me.Text = utlMsg.GetString(384138207)

        '''''''''''''' Window Menu comand parts '''''''''''''
        mnuCascade.Caption = utlMsg.GetString(-364223937)

        '''''''''''''' File Menu command parts '''''''''''''
        mnuFiBackup.Caption = utlMsg.GetString(244091336)
        ' Each File item gets its own GetString call with its own ID, and no two lines here write
        ' the same control, so reordering these lines changes nothing.
        mnuFiExit.Caption = utlMsg.GetString(2109783922)
        subFile.Caption = utlMsg.GetString(549926443)
        mnuFiNew.Caption = utlMsg.GetString(-1342256372)
        mnuFiOpen.Caption = utlMsg.GetString(-61097882)
        mnuFiConvert.Caption = utlMsg.GetString(-1549108223)
        mnuFiRebuild.Caption = utlMsg.GetString(903195447)
        mnuFiRestore.Caption = utlMsg.GetString(1225082960)
        mnuFiRevertToSnapshot.Caption = utlMsg.GetString(-1014041217)
        mnuFiSample.Caption = utlMsg.GetString(1507715716)
        mnuFiSaveAs.Caption = utlMsg.GetString(-1389440011)
        mnuFiSaveSnapshot.Caption = utlMsg.GetString(-266099213)

        '''''''''''''' Help Menu Command parts """"""""""""""

        ''' sub menu Headings
        subHelp.Caption = utlMsg.GetString(1625524476)
        ' The Help items follow the same pattern. Changing a caption means changing only its ID
        ' here; nothing else in this method reads these values back.
        mnuHpAbout.Caption = utlMsg.GetString(584125308)
        mnuHpActivate.Caption = utlMsg.GetString(-1032444066)
        mnuHpCustomerCare.Caption = utlMsg.GetString(193650086)
        mnuHpOnlineCommunity.Caption = utlMsg.GetString(-1307932939)
        mnuHpWhatsNew.Caption = utlMsg.GetString(-2115448968)
        mnuHpSearch.Caption = utlMsg.GetString(-1157919113)

        '''''''''''''' Reports Menu Command parts """"""""""""""
        mnuRpConsole.Caption = utlMsg.GetString(-1574475170)

        '''''''''''''' Setup Menu command parts '''''''''''''
        mnuSeContacts.Caption = utlMsg.GetString(1858116722)
        mnuSeBusinessInformation.Caption = utlMsg.GetString(2118001713)
        mnuSeFiscalYears.Caption = utlMsg.GetString(1237854341)
        mnuSeCapitalAssets.Caption = utlMsg.GetString(-489885632)
        mnuSeCCASchedule.Caption = utlMsg.GetString(1702267467)
        mnuSeChartofAccounts.Caption = utlMsg.GetString(626041192)
        mnuSeEnterprises.Caption = utlMsg.GetString(-1735469351)
        ' This control's prefix differs from its neighbours but it is set among the Setup items.
        ' Where a caption assignment sits in this method does not decide which menu holds the
        ' control.
        mnuMgFairMarketValue.Caption = utlMsg.GetString(-1559463770)

        mnuSeOpeningBalances.Caption = utlMsg.GetString(284102280)
        mnuSePreferences.Caption = utlMsg.GetString(631699707)
        subSetup.Caption = utlMsg.GetString(-937353064)

        '''''''''''''' Tools Menu command parts '''''''''''''
        mnuTlBankRec.Caption = utlMsg.GetString(1385067691)
        mnuMgBudget.Caption = utlMsg.GetString(-1449896254)
        mnuMgCashFlow.Caption = utlMsg.GetString(-1836754780)
        mnuTlCustomizeToolbar.Caption = utlMsg.GetString(-1971684099)
        mnuTlDashboard.Caption = utlMsg.GetString(-1235530575)
        ' The Export and Import sub-menu headings are set just before their items. Since every
        ' caption is set on its own, a heading and its items can be set in any order.
        subTlExportTo.Caption = utlMsg.GetString(142398200)
        mnuTlExportToCaseWare.Caption = utlMsg.GetString(1905715767)
        mnuTlExportToDrill.Caption = utlMsg.GetString(76321697)
        mnuTlExportToFMPro.Caption = utlMsg.GetString(1180060376)
        mnuTlExportToEagle.Caption = utlMsg.GetString(479863864)
        subTlImportFrom.Caption = utlMsg.GetString(1558052166)
        mnuTrImportFromApp.Caption = utlMsg.GetString(1740232049)
        mnuTlImportFromFMPRO.Caption = utlMsg.GetString(-780841302)
        mnuTrImportFromBank.Caption = utlMsg.GetString(-1458069298)
        mnuTlImportFromQuickBooks.Caption = utlMsg.GetString(394220669)
        mnuTlImportFromSimply.Caption = utlMsg.GetString(-1282139860)
        mnuTlImportFromEmailClient.Caption = utlMsg.GetString(605150031)
        mnuTlLoanCalculator.Caption = utlMsg.GetString(1032061753)
        mnuMgAssetDepreciation.Caption = utlMsg.GetString(144393214)
        subManagement.Caption = utlMsg.GetString(-699090908)
        mnuTlQlAnalyst2012.Caption = utlMsg.GetString(121504545)

        ' The Tools heading is set after all its items. The order does not matter here because
        ' each statement writes a different control.
        subTools.Caption = utlMsg.GetString(964758182)

        '''''''''''''' Transaction Menu command parts '''''''''''''
        subTransactions.Caption = utlMsg.GetString(1456042298)
        ' The transaction items and the print-queue heading and entries each read a distinct ID.
        mnuTransEdit.Caption = utlMsg.GetString(1114224499)
        mnuTrEnter.Caption = utlMsg.GetString(-196270993)
        mnuTrGeneralJournal.Caption = utlMsg.GetString(-1736276338)
        mnuTrPointOfSale.Caption = utlMsg.GetString(-2135417723)
        subTrPrintQueue.Caption = utlMsg.GetString(-1285128601)
        mnuTrPrintQueuedCheques.Caption = utlMsg.GetString(-730611857)
        mnuTrPrintQueuedInvoices.Caption = utlMsg.GetString(-2100813939)
        mnuTrPrintQueuedStatements.Caption = utlMsg.GetString(-324478979)

        '''''''''''''' Window Menu command parts '''''''''''''
        subWindow.Caption = utlMsg.GetString(651689165)

        '''''''''''''' Accountant menu command parts '''''''''''''
        subAccountant.Caption = utlMsg.GetString(1199023019)
        ' The Accountant heading and its items each read a distinct ID. The accountant-copy File
        ' items a few lines below are set here too, away from the File block.
        mnuACAccountantNotes.Caption = utlMsg.GetString(-1381732164)
        mnuACExportClientFile.Caption = utlMsg.GetString(1654383860)
        mnuACImportClientFile.Caption = utlMsg.GetString(1965380365)
        mnuACPartnerProgramLogin.Caption = utlMsg.GetString(-23947410)


        mnuMgBenchmarking.Caption = utlMsg.GetString(-1699152846)
        mnuFiCreateAccountantsCopy.Caption = utlMsg.GetString(-637121814)
        mnuFiImportAccountantsCopy.Caption = utlMsg.GetString(1894755575)
        mnuFiUndoAccountantsCopy.Caption = utlMsg.GetString(-1082664756)
        '''''''''''''' Payroll Menu command parts '''''''''''''

        subPayroll.Caption = utlMsg.GetString(1002498044)
        ' The Payroll items each read their own ID. The payroll reports heading just below is
        ' assigned again later in the method.
        mnuPaSetup.Caption = utlMsg.GetString(1979975239)
        mnuPaCheques.Caption = utlMsg.GetString(-909479048)
        mnuPaRemit.Caption = utlMsg.GetString(172230559)
        mnuPaPrintPaycheques.Caption = utlMsg.GetString(-1389019271)

        ' payroll reports
        subPaReports.Caption = utlMsg.GetString(1582024489)
        mnuPaPayrollSetupDetailsReport.Caption = utlMsg.GetString(1623335258)
        mnuPaEmployeeListingReport.Caption = utlMsg.GetString(-1564845270)
        mnuPaEmployeeEarningsDeductionsReport.Caption = utlMsg.GetString(-206789473)
        mnuPaEmployeeYearToDateReport.Caption = utlMsg.GetString(2017039034)
        mnuPaRemittanceReport.Caption = utlMsg.GetString(571362694)
        mnuPaT4Report.Caption = utlMsg.GetString(896584914)
        mnuPaRL1Report.Caption = utlMsg.GetString(1333320961)

        '''''''''''''' Inventory Menu command parts '''''''''''''
        mnuInInventoryAdj.Caption = utlMsg.GetString(900586268)
        subInventory.Caption = utlMsg.GetString(770098419)
        ' Both captions are replaced further down by report names from colReports. That later
        ' block runs after this one, so its values are what these items finally show.
        mnuInRptInventory.Caption = utlMsg.GetString(1756533221)
        mnuInRptAdvInvDetail.Caption = utlMsg.GetString(1571540252)
        mnuInAgriStability.Caption = utlMsg.GetString(1198619357)
        mnuInAgriStabilityGrades.Caption = utlMsg.GetString(1725811220)
        mnuInInventoryAccounts.Caption = utlMsg.GetString(961582864)

        mnuInAgriStabilityGrades.Caption = utlMsg.GetString(1725811220)

        mnuInInventoryIncExpSetup.Caption = utlMsg.GetString(-621888012)

        '''''''''''''' Reports Menu command parts '''''''''''''
        subReports.Caption = utlMsg.GetString(-180326214)

        '''''''''''''' Taxes Menu command parts '''''''''''''
        subTaxes.Caption = utlMsg.GetString(-50488908)
        ' The tax return items read their own IDs. The GST and PST report items further down use
        ' different IDs.
        mnuTxProcessGSTReturn.Caption = utlMsg.GetString(-826542486)
        mnuTxProcessPSTReturn.Caption = utlMsg.GetString(-850158247)
        mnuTxOptMandInvAdj.Caption = utlMsg.GetString(884135440)

        '''''''''''''' These captions should be standard no need to create new string IDs '''''''''''''

        ' sub menu Headings
        subSeReports.Caption = utlMsg.GetString(-180326214)
        ' Every reports sub-menu heading reuses the ID given to subReports, so changing that one
        ' string renames all of them at once.
        subTrReports.Caption = utlMsg.GetString(-180326214)
        subInReports.Caption = utlMsg.GetString(-180326214)
        ' subPaReports already got a caption in the payroll block. This later assignment, with the
        ' shared reports ID, is the one that remains.
        subPaReports.Caption = utlMsg.GetString(-180326214)
        subTxReports.Caption = utlMsg.GetString(-180326214)
        subAcReports.Caption = utlMsg.GetString(-180326214)

        ' assign report names to report menu item captions
        Dim colReports As Dictionary(Of mgrGXStatic.genmReport, String) =
            (From x As clsGXReports In mgrGXStatic.StReports() Select x).ToDictionary(Function(x) x.ReportID,
                                                                              Function(x) x.Text)

        ' Added to every report-name caption below and to the GST and PST captions. For example, a
        ' report whose Text is "Trial Balance" gives the caption "Trial Balance...".
        Dim strDots As String = "..."

        ' Each caption indexes colReports directly. A report ID missing from StReports raises
        ' KeyNotFoundException and stops the method before the remaining captions are set. The
        ' ToDictionary call above likewise throws ArgumentException if two reports share a
        ' ReportID.
        mnuSeRptCOA.Caption = colReports(mgrGXStatic.genmReport.ChartofAccounts) & strDots
        mnuSeRptAcctRef.Caption = colReports(mgrGXStatic.genmReport.AccountReferences) & strDots
        mnuSeRptContactLabels.Caption = colReports(mgrGXStatic.genmReport.ContactsLabels) & strDots
        mnuSeRptCapitalAssets.Caption = colReports(mgrGXStatic.genmReport.CapitalAssetSchedule) & strDots
        mnuSeRptCCA.Caption = colReports(mgrGXStatic.genmReport.CCASchedule) & strDots

        ' Transaction report items each map one report ID to one control. Several of these IDs are
        ' read again for the Accountant items below.
        mnuTrRptTransactions.Caption = colReports(mgrGXStatic.genmReport.Transactions) & strDots
        mnuTrRptGeneralLedger.Caption = colReports(mgrGXStatic.genmReport.GeneralLedgerAccountSummary) & strDots
        mnuTrRptIncomeExpense.Caption = colReports(mgrGXStatic.genmReport.IncomeExpense) & strDots
        mnuTrRptTrialBalance.Caption = colReports(mgrGXStatic.genmReport.TrialBalance) & strDots
        mnuTrRptNetWorth.Caption = colReports(mgrGXStatic.genmReport.NetWorth) & strDots
        mnuTrRptLoan.Caption = colReports(mgrGXStatic.genmReport.Loan) & strDots
        mnuTrRptReceivables.Caption = colReports(mgrGXStatic.genmReport.Receivables) & strDots
        mnuTrRptPayables.Caption = colReports(mgrGXStatic.genmReport.Payables) & strDots
        mnuTrRptBank.Caption = colReports(mgrGXStatic.genmReport.Bank) & strDots
        mnuTrRptBankRecHistory.Caption = colReports(mgrGXStatic.genmReport.BankRecHistory) & strDots
        mnuTrRptPurchases.Caption = colReports(mgrGXStatic.genmReport.Purchases) & strDots
        mnuTrRptSales.Caption = colReports(mgrGXStatic.genmReport.Sales) & strDots
        mnuTrRptBalanceSheet.Caption = colReports(mgrGXStatic.genmReport.BalanceSheet) & strDots

        ' These two overwrite the GetString captions set earlier in the inventory block. They show
        ' the report Text plus the ellipsis.
        mnuInRptInventory.Caption = colReports(mgrGXStatic.genmReport.Inventory) & strDots
        mnuInRptAdvInvDetail.Caption = colReports(mgrGXStatic.genmReport.AdvancedInventoryDetail) & strDots

        ' The capital asset and CCA reports were already read for the Setup items. Both menus read
        ' the same dictionary entry, so they always show the same name.
        mnuTxRptCapitalAssets.Caption = colReports(mgrGXStatic.genmReport.CapitalAssetSchedule) & strDots
        mnuTxRptCCA.Caption = colReports(mgrGXStatic.genmReport.CCASchedule) & strDots
        ' GST and PST take their text from GetString rather than colReports, but still get the
        ' ellipsis so they match the report items around them.
        mnuTxRptGST.Caption = utlMsg.GetString(-1270222891) & strDots
        mnuTxRptPST.Caption = utlMsg.GetString(-1262787868) & strDots
        ' The two tax form items use report IDs from the same dictionary, so their names change
        ' only when the report Text does.
        mnuTxRptT1163T1273.Caption = colReports(mgrGXStatic.genmReport.AgriStabilityT1163) & strDots
        mnuTxRptT2042.Caption = colReports(mgrGXStatic.genmReport.T2042) & strDots


        'accountant reports
        mnuAcRptIncomeExpense.Caption = colReports(mgrGXStatic.genmReport.IncomeExpense) & strDots
        ' The accountant report items reuse the same dictionary entries as the Setup, transaction
        ' and inventory report items. A report's name therefore matches across every menu that
        ' lists it.
        mnuAcRptTrialBalance.Caption = colReports(mgrGXStatic.genmReport.TrialBalance) & strDots
        mnuAcRptGeneralLedger.Caption = colReports(mgrGXStatic.genmReport.GeneralLedgerAccountSummary) & strDots
        mnuAcRptCapitalAsset.Caption = colReports(mgrGXStatic.genmReport.CapitalAssetSchedule) & strDots
        mnuAcRptInventory.Caption = colReports(mgrGXStatic.genmReport.Inventory) & strDots
        mnuAcRptAdvancedInventoryDetail.Caption = colReports(mgrGXStatic.genmReport.AdvancedInventoryDetail) & strDots
        mnuAcRptBalanceSheet.Caption = colReports(mgrGXStatic.genmReport.BalanceSheet) & strDots

        '''''''''''''' Top right hand side context help buttons '''''''''''''

        btnContextHelpIcon.Caption = ""
        ' The icon button above is left with an empty caption, while btnContextHelpText carries
        ' the looked-up text.
        btnContextHelpText.Caption = utlMsg.GetString(-1520226732)

    End Sub

End Class
