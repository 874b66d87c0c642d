' Builds lookup lists that other code reads from the shared dictionary mdicILists, each stored
' under a genmIStatic key: the report catalog, sync result labels, sync transaction message
' templates and tax remittance types. Each Init routine creates a List(Of agxListItemInteger),
' registers it in the dictionary first and then fills it. Because the dictionary holds a reference
' to that same list, the items added afterwards are visible through the dictionary. InitReport
' always replaces its list. The other three return early once their key exists, so repeat calls
' leave those lists as they are. The report entries are constructed as clsGXReports and placed in
' a list typed as agxListItemInteger.
Option Strict On
Option Explicit On
Imports System.Data.SqlServerCe
Imports System.IO
Imports AEDB.UI
Imports AEDB.mgrGXStatic

Namespace AEDB
Partial Friend Class mgrGXStatic

#Region " Shared Data "

    ''' <summary>
    ''' Rebuilds the report catalog on every call. Each clsGXReports entry takes an integer id, a
    ''' group number, a flag, an English caption, a French caption, an English description and a
    ''' French description. The nine True entries are group headings with empty descriptions. Every
    ''' False entry's group number matches the group number of one True entry; for example, Balance
    ''' Sheet uses 1, the same as Financial. No False entry uses 0, so Recent Reports (group 0) gets
    ''' no items from this list.
    ''' </summary>
    Private Shared Sub InitReport()

        ' Removing any existing entry lets the Add below succeed; without it, Dictionary.Add would
        ' throw on the duplicate key. A caller that kept a reference to the previous list still
        ' sees the old items, because that list is dropped rather than cleared.
        If mdicILists.ContainsKey(genmIStatic.Report) Then mdicILists.Remove(genmIStatic.Report)

        ' The list is registered before it is filled. The items added below are seen through the
        ' dictionary because it stores this same list object.
        Dim lstReport As New List(Of agxListItemInteger)
        mdicILists.Add(genmIStatic.Report, lstReport)

        ' The headings are added in the order Inventory, Contacts, Financial, Transaction/Account,
        ' Banking, Tax, Receivables/Payables, Payroll, Recent Reports. Their group numbers are 5,
        ' 9, 1, 2, 6, 3, 4, 7 and 0, so list order is not group order.
        lstReport.Add(New clsGXReports(CType(genmReport.HeaderInventory, Integer), 5, True, "Inventory", "Stocks", String.Empty, String.Empty))
        lstReport.Add(New clsGXReports(CType(genmReport.HeaderContacts, Integer), 9, True, "Contacts", "Contacts", String.Empty, String.Empty))
        lstReport.Add(New clsGXReports(CType(genmReport.HeaderFinancial, Integer), 1, True, "Financial", "Information financière", String.Empty, String.Empty))
        lstReport.Add(New clsGXReports(CType(genmReport.HeaderTransactionAccountInformation, Integer), 2, True, "Transaction/Account Information", "Information sur les comptes et les transactions", String.Empty, String.Empty))
        lstReport.Add(New clsGXReports(CType(genmReport.HeaderBanking, Integer), 6, True, "Banking", "Activités bancaires", String.Empty, String.Empty))
        lstReport.Add(New clsGXReports(CType(genmReport.HeaderTaxInformation, Integer), 3, True, "Tax Information", "Renseignements fiscaux", String.Empty, String.Empty))
        lstReport.Add(New clsGXReports(CType(genmReport.HeaderReceivablesandPayables, Integer), 4, True, "Receivables and Payables", "Comptes débiteurs et créditeurs", String.Empty, String.Empty))
        lstReport.Add(New clsGXReports(CType(genmReport.HeaderPayroll, Integer), 7, True, "Payroll", "Paye", String.Empty, String.Empty))
        ' Recent Reports is the only heading whose group number (0) has no matching False entry
        ' below.
        lstReport.Add(New clsGXReports(CType(genmReport.HeaderRecentReports, Integer), 0, True, "Recent Reports", "Rapports récents", String.Empty, String.Empty))

        ' The report items follow in no group order; a consumer that needs them grouped has to use
        ' the group number. The |GST| and |PST| tokens are stored verbatim in both the captions
        ' and the descriptions.
        lstReport.Add(New clsGXReports(CType(genmReport.GSTReport, Integer), 3, False, "|GST| Report", "Rapport |GST|", "Use this selection to access previously processed |GST| returns for the current fiscal year.", "Cette section du panneau de configuration vous permet de consulter les déclarations de |GST| déjà traitées pour l’exercice en cours."))
        ' This entry passes its id as the literal 10 rather than through CType of a genmReport
        ' member. It has the same captions as the Inventory/Stocks True entry, but it is flagged
        ' False and carries descriptions.
        lstReport.Add(New clsGXReports(10, 5, False, "Inventory", "Stocks", "Use this selection to produce inventory reports.", "Cette section du panneau de configuration vous permet de produire un rapport des valeurs de stocks."))
        ' From here each entry passes its id as a genmReport member cast to Integer, paired with a
        ' group number. For example, Bank uses 6, which places it with the Banking heading.
        lstReport.Add(New clsGXReports(CType(genmReport.Bank, Integer), 6, False, "Bank", "Banque", "Use this selection to produce a bank report. The bank report will display all transactions and the bank reconciliation status for a selected bank account.", "Cette section du panneau de configuration vous permet de produire un rapport des activités bancaires. Le rapport des activités bancaires affiche toutes les transactions imputées à un compte bancaire particulier. Il indique également si la transaction a été compensée à la suite d’un rapprochement bancaire."))
        ' Payroll items all use group 7: setup details, employee listing, earnings and deductions,
        ' year-to-date, remittance, T4 and RL-1.
        lstReport.Add(New clsGXReports(CType(genmReport.PayrollSetupDetails, Integer), 7, False, "Payroll Setup Details", "Détails de configuration de la paye", "Use this selection to provide detailed information about the set up of the payroll module.  The payroll setup details report verifies the accuracy of employee pay types, benefits and deductions.", "Cette section du panneau de configuration vous permet d’obtenir des renseignements détaillés sur la configuration du Module de paye. Grâce au rapport Détails de configuration de la paye, vous pouvez vérifier l’exactitude des types de paye, des avantages sociaux et des retenues applicables aux employés."))
        ' Receivables, Payables and Cash Reconciliation share group 4 with the Receivables and
        ' Payables heading.
        lstReport.Add(New clsGXReports(CType(genmReport.Receivables, Integer), 4, False, "Receivables", "Comptes débiteurs", "Use this selection to display the Accounts Receivable transaction activity for the current year. A receivables report can be generated for a single customer or for all customers.", "Cette section du panneau de configuration vous permet d’afficher les transactions effectuées dans les comptes débiteurs au cours de l’exercice en cours. Vous pouvez produire un rapport des comptes débiteurs pour un client en particulier ou pour l’ensemble des clients."))
        lstReport.Add(New clsGXReports(CType(genmReport.Transactions, Integer), 2, False, "Transactions", "Transactions", "Use this selection to display the transaction activity in the current data file. The primary purpose of this report is to produce an audit trail of activity.", "Cette section du panneau de configuration vous permet d’afficher les transactions saisies dans votre fichier de données en cours. L’objectif principal de ce rapport est de produire une piste de vérification des transactions effectuées dans les comptes."))
        ' Financial items use group 1: income/expense, balance sheet, trial balance, net worth,
        ' cash flow, cover page, loan and retained earnings.
        lstReport.Add(New clsGXReports(CType(genmReport.IncomeExpense, Integer), 1, False, "Income/Expense", "Revenus et dépenses", "Use this selection to display a variety of income and expense statements for the current year. The amount of depreciation to be reported for the current fiscal year is automatically calculated by the report, based on the rate selected. You have the option of displaying a cash or accrual report.", "Cette section du panneau de configuration vous permet d’afficher différents états des résultats (revenus et dépenses) pour l’exercice en cours. Le rapport calcule automatiquement le montant d'amortissement à déclarer pour l'exercice en cours, selon le taux sélectionné. Vous pouvez afficher un rapport selon la méthode de comptabilité de caisse ou d’exercice."))
        ' Group 2 collects General Ledger, Transactions, Chart of Accounts, Account References and
        ' Imported Accountant Changes.
        lstReport.Add(New clsGXReports(CType(genmReport.GeneralLedgerAccountSummary, Integer), 2, False, "General Ledger", "Grand livre", "Use this selection to display a report showing the general ledger activity for the current data file. The primary purpose of this report is to produce a detailed listing of the activity in each general ledger account.", "Cette section du panneau de configuration vous permet de produire un rapport faisant état des activités du grand livre enregistrées dans le fichier de données en cours. L’objectif principal de ce rapport est de fournir une liste détaillée des activités associées à chacun des comptes du grand livre."))
        lstReport.Add(New clsGXReports(CType(genmReport.BalanceSheet, Integer), 1, False, "Balance Sheet", "Bilan", "Use this selection to produce a balance sheet for the current year. A balance sheet is used to report the financial position of the business at a certain point in time.", "Cette section du panneau de configuration vous permet de produire un rapport du bilan pour l’exercice en cours. Le bilan présente la situation financière de l’entreprise à un moment particulier de l’exercice."))
        ' The |PST| entry mirrors the |GST| entry: both are in group 3 with the same sentence
        ' structure, and only the token differs.
        lstReport.Add(New clsGXReports(CType(genmReport.PSTReport, Integer), 3, False, "|PST| Report", "Rapport |PST|", "Use this selection to access previously processed |PST| Returns for the current fiscal year.", "Cette section du panneau de configuration vous permet de consulter les déclarations de |PST| déjà traitées pour l’exercice en cours."))
        ' Labels, Purchases and Sales use group 9, the Contacts heading's number.
        lstReport.Add(New clsGXReports(CType(genmReport.ContactsLabels, Integer), 9, False, "Labels", "Étiquettes", "Use this selection to produce mailing labels for the contacts in your personal address book.", "Utilisez cette section du panneau de configuration afin de produire des étiquettes d’envoi à partir des inscriptions figurant à votre carnet d’adresses personnel."))
        ' Advanced Inventory Detail joins group 5 alongside the literal-id Inventory entry above.
        lstReport.Add(New clsGXReports(CType(genmReport.AdvancedInventoryDetail, Integer), 5, False, "Advanced Inventory Detail", "Détails sur les stocks", "Use this selection to produce an advanced inventory detail report, to assist you with filling out your AgriStability forms.", "Cette section du panneau de configuration vous permet de produire un rapport des détails sur les stocks qui vous aidera à remplir vos formulaires Agri-stabilité."))
        ' Bank Rec History is the second and last group 6 item, after Bank.
        lstReport.Add(New clsGXReports(CType(genmReport.BankRecHistory, Integer), 6, False, "Bank Rec History", "Rapprochements bancaires antérieurs", "Use this selection to produce a bank reconciliation history report. This report will display all the cleared and outstanding transactions for a selected bank account based on the bank statement date.", "Cette section du panneau de configuration vous permet de produire le rapport d’un rapprochement bancaire antérieur. Ce rapport affiche toutes les transactions compensées et en circulation pour le compte bancaire sélectionné, selon la date du rapprochement bancaire."))
        lstReport.Add(New clsGXReports(CType(genmReport.EmployeeListing, Integer), 7, False, "Employee Listing", "Liste des employés", "Use this selection to provide year-to-date details on the personal information of employees. The employee listing report displays information such as date hired, employee status, year-to-date earnings, and deductions.", "Cette section du panneau de configuration vous permet d’obtenir des renseignements sur vos employés. Les données sont calculées depuis le début de l’année. Le rapport de la liste des employés comporte des renseignements personnels relatifs à un ou à plusieurs employés, comme la date d’embauche, l’état de l’employé ainsi que les gains et les retenues depuis le début de l’année."))
        lstReport.Add(New clsGXReports(CType(genmReport.TrialBalance, Integer), 1, False, "Trial Balance", "Balance de vérification", "Use this selection to produce a trial balance report. The trial balance report will display all accounts in the chart of accounts, along with the year-to-date balance for each account.", "Cette section du panneau de configuration vous permet de produire un rapport de la balance de vérification. Le rapport de la balance de vérification affiche tous les comptes du plan comptable ainsi que leur solde cumulatif selon la période précisée."))
        lstReport.Add(New clsGXReports(CType(genmReport.ChartofAccounts, Integer), 2, False, "Chart of Accounts", "Plan comptable", "Use this selection to display the chart of accounts being used by your accounting system. The primary purpose of this report is to produce a numerical listing of all general ledger accounts.", "Cette section du panneau de configuration vous permet d’afficher les comptes qui composent le plan comptable de votre fichier de données. L’objectif principal de ce rapport est d’afficher, en ordre numérique, tous les comptes du grand livre."))
        ' The English caption contains a doubled ampersand while the English description uses a
        ' single one. Where captions are shown as Windows Forms control text, && displays as one
        ' literal ampersand.
        lstReport.Add(New clsGXReports(CType(genmReport.EmployeeEarningsDeductions, Integer), 7, False, "Employee Earnings && Deductions", "Gains et retenues des employés", "Use this selection to provide a detailed listing of paycheques that have been issued to employees. The employee earnings & deductions report includes the cheque date, cheque number, pay period, earnings, benefits and deductions.", "Cette section du panneau de configuration vous permet d’obtenir une liste détaillée des chèques de paye émis à l’ordre de vos employés. Le rapport des gains et des retenues des employés comprend les dates d’émission des chèques, les numéros de chèque, les périodes de paye, les gains, les avantages sociaux ainsi que les retenues."))
        ' The doubled quotes inside the English description are Visual Basic's escape for a
        ' literal quotation mark. The stored text therefore reads "Statement A" in quotes.
        lstReport.Add(New clsGXReports(CType(genmReport.AgriStabilityT1163, Integer), 3, False, "T1163/T1273", "T1163/T1273", "Use this selection to produce a report that will aid you in completing your AgriStability ""Statement A"" for the current year.", "Cette section du panneau de configuration vous permet de produire un rapport qui vous aidera à remplir le formulaire Agri-stabilité (État A) pour l’exercice en cours."))
        lstReport.Add(New clsGXReports(CType(genmReport.EmployeeYearToDate, Integer), 7, False, "Employee Year-To-Date", "Information sur les employés (depuis le début de l’année)", "Use this selection to provide a summary of each employee’s year-to-date earnings, benefits, deductions and Canada Revenue Agency (CRA) costs.", "Cette section du panneau de configuration vous permet de produire un rapport qui indique, pour chaque employé depuis le début de l’année, les gains touchés, les montants versés en avantages sociaux ainsi que les retenues salariales versées à l’Agence du revenu du Canada (ARC)."))
        lstReport.Add(New clsGXReports(CType(genmReport.NetWorth, Integer), 1, False, "Net Worth", "Valeur nette", "Use this selection to produce a net worth statement. In financial terms, your net worth is your assets minus your liabilities. The net worth statement will display general assets at their fair market value. If the fair market value has not been entered for an asset, the asset’s current book value will be displayed. Capital assets will always be displayed at their fair market value. Inventory will be shown using the current book value.", "Cette section du panneau de configuration vous permet de produire un état de la valeur nette. Sur le plan financier, votre valeur nette est votre actif moins votre passif. L’état de la valeur nette affiche l’actif général à sa juste valeur marchande. Si la juste valeur marchande d’un actif n’a pas été saisie, le logiciel utilisera sa valeur comptable actuelle. Cependant, les montants relatifs aux immobilisations tiennent toujours compte de la juste valeur marchande. Pour ce qui est des valeurs de stocks, le logiciel utilise la valeur comptable actuelle."))
        lstReport.Add(New clsGXReports(CType(genmReport.AccountReferences, Integer), 2, False, "Account References", "Vérification – comptes", "Use this selection to generate a listing of account references that are currently set up in the program. This report helps you rectify problems that may arise from accounts that are mapped incorrectly.", "Cette section du panneau de configuration vous permet de vérifier si les comptes de votre fichier de données sont associés aux bons éléments (numéro de ligne, catégorie, etc.). Ce rapport vous aidera à corriger les problèmes pouvant découler d’un compte lié au mauvais élément."))
        ' The T2042 and T1163/T1273 entries keep the form number as the caption in both languages.
        lstReport.Add(New clsGXReports(CType(genmReport.T2042, Integer), 3, False, "T2042", "T2042", "Use this selection to automatically produce a CRA Statement of Farming Activities (T2042) for the current year.", "Cette section du panneau de configuration vous permet de produire pour l’exercice en cours un rapport servant à remplir le formulaire « État des résultats des activités d’une entreprise agricole » (T2042) de l’ARC."))
        lstReport.Add(New clsGXReports(CType(genmReport.Payables, Integer), 4, False, "Payables", "Comptes créditeurs", "Use this selection to display the accounts payable transaction activity for the current year. A payables report can be generated for a single supplier or for all suppliers.", "Cette section du panneau de configuration vous permet d’afficher les transactions effectuées dans les comptes créditeurs au cours de l’exercice en cours. Vous pouvez produire un rapport des comptes créditeurs pour un fournisseur en particulier ou pour l’ensemble des fournisseurs."))
        ' Group 3 holds the tax items: |GST|, |PST|, T1163/T1273, T2042, CCA/Depreciation and
        ' Capital Assets.
        lstReport.Add(New clsGXReports(CType(genmReport.CCASchedule, Integer), 3, False, "CCA/Depreciation", "Déduction pour amortissement (DPA)", "Use this selection to produce a Capital Cost Allowance (CCA) depreciation schedule (used for income tax).", "Cette section du panneau de configuration vous permet de produire un tableau de la déduction pour amortissement (DPA), qui est utilisé aux fins de l’impôt sur le revenu."))
        lstReport.Add(New clsGXReports(CType(genmReport.CashFlow, Integer), 1, False, "Cash Flow", "Trésorerie", "Use this selection to produce a cash flow report of up to 6 years, including the current years projected cashflow.", "Cette section du panneau de configuration vous permet de produire un rapport de trésorerie qui s’étale sur cinq exercices, y compris la trésorerie prévue pour l’exercice en cours."))
        lstReport.Add(New clsGXReports(CType(genmReport.CapitalAssetSchedule, Integer), 3, False, "Capital Assets", "Immobilisations", "Use this selection to produce a capital asset schedule. The capital asset schedule displays a listing of capital assets.", "Cette section du panneau de configuration vous permet d’obtenir la liste de vos immobilisations."))
        lstReport.Add(New clsGXReports(CType(genmReport.Remittance, Integer), 7, False, "Remittance", "Versements", "Use this selection to access previously processed payroll remittances for the current calendar year. If you did not print out a payroll remittance when it was processed, it can be accessed and printed via this report.", "Cette section du panneau de configuration vous permet de produire un rapport faisant état des versements des prélèvements sur la paye déjà traités au cours de l’année civile en cours. Dans l’éventualité où vous n’auriez pas imprimé le rapport de versement des prélèvements sur la paye au moment de traiter le versement, cette fenêtre vous permettra de le consulter et de l’imprimer au besoin."))
        lstReport.Add(New clsGXReports(CType(genmReport.T4, Integer), 7, False, "T4", "T4", "Use this selection to provide a T4 facsimile for employees.", "Cette section du panneau de configuration vous permet de produire une reproduction du feuillet T4 pour vos employés."))
        lstReport.Add(New clsGXReports(CType(genmReport.CoverPage, Integer), 1, False, "Cover Page", "Page couverture", "Use this selection to generate a professional looking cover page to accompany your printed reports.", "Cette section du panneau de configuration vous permet de produire une page couverture qui donnera une apparence professionnelle aux rapports que vous imprimez."))
        ' Message 5801 from utlMsg.GetString is appended after a trailing space to both the
        ' English and the French description. It is read each time InitReport runs, so the text
        ' reflects whatever utlMsg returns at that moment. The same id is used for both languages.
        lstReport.Add(New clsGXReports(CType(genmReport.RL1, Integer), 7, False, "RL-1", "RL-1", "Use this selection to produce an RL-1 (Statement of Employment and Other Income) slip for employees. " & utlMsg.GetString(5801), "Cette section du panneau de configuration vous permet de produire un feuillet RL-1 (Revenus d’emploi et revenus divers) pour vos employés. " & utlMsg.GetString(5801)))
        lstReport.Add(New clsGXReports(CType(genmReport.CashReconciliation, Integer), 4, False, "Cash Reconciliation", "Rapprochement de l’encaisse", "Use this selection to display a listing of income and expense accounts that have receivables or payables outstanding, reconciled to a cash basis.", "Cette section du panneau de configuration vous permet d’afficher la liste des comptes de revenus et de dépenses associés à des montants à recevoir ou à payer en souffrance, rapprochés selon la méthode de comptabilité de caisse."))
        lstReport.Add(New clsGXReports(CType(genmReport.Loan, Integer), 1, False, "Loan", "Prêt", "Use this selection to produce reports on your loan accounts. The accounts that will be displayed on this report are liability accounts set up with account type Loan.", "Cette section du panneau de configuration vous permet de produire un rapport faisant état de vos comptes de prêt. Les comptes inclus dans ce rapport sont des comptes de passif dont le type de compte est Prêt."))
        ' Purchases and Sales use the same French analysis sentence; only the English descriptions
        ' name suppliers versus customers.
        lstReport.Add(New clsGXReports(CType(genmReport.Purchases, Integer), 9, False, "Purchases", "Achats", "Use this selection to produce a purchases report. This report is to display all transactions in the specified date range for all suppliers.", "Cette section du panneau de configuration vous permet de produire un rapport des achats (AAV). Ce rapport d’analyse affiche toutes les transactions de l’exercice en cours pour un client ou un fournisseur particulier."))
        lstReport.Add(New clsGXReports(CType(genmReport.Sales, Integer), 9, False, "Sales", "Ventes", "Use this selection to produce a sales report. This report is to display all transactions in the specified date range for all customers.", "Cette section du panneau de configuration vous permet de produire un rapport des ventes (AAV). Ce rapport d’analyse affiche toutes les transactions de l’exercice en cours pour un client ou un fournisseur particulier."))
        lstReport.Add(New clsGXReports(CType(genmReport.RetainedEarnings, Integer), 1, False, "Retained Earnings", "Bénéfices non répartis", "Use this section to produce a report that details your retained earnings.", "Cette section vous permet de produire un rapport détaillé de vos bénéfices non répartis."))
        ' ChrW(&HA0) is a non-breaking space (U+00A0), joining the two French sentences. The
        ' English description joins its sentences with an ordinary space.
        lstReport.Add(New clsGXReports(CType(genmReport.AccountantsChanges, Integer), 2, False, "Imported Accountant Changes", "Modifications importées du comptable", "Use this selection to view past the accountant's changes reports. This report lists all transactions imported from the accountant and any errors that were reported at the time.", "Cette section du panneau de configuration vous permet de consulter les rapports des modifications du comptable." & ChrW(&HA0) & "Ce rapport contient une liste de toutes les transactions importées à partir de la version comptable et de toutes les erreurs signalées."))

    End Sub

    ''' <summary>
    ''' Builds the sync result labels once. Ids run from 1 to 10, each mapped to an English-only
    ''' label with no French text. Later calls return immediately because the key is already
    ''' present.
    ''' </summary>
    Private Shared Sub InitSyncResult()

        ' This early exit makes the routine idempotent. Unlike InitReport, an existing list is
        ' kept rather than replaced, so changes made to it elsewhere survive repeat calls.
        If mdicILists.ContainsKey(genmIStatic.SyncResult) Then Exit Sub

        ' The list is added to the dictionary before it is populated. The items below are still
        ' reachable through mdicILists because the same list object is stored.
        Dim lstResults As New List(Of agxListItemInteger)
        mdicILists.Add(genmIStatic.SyncResult, lstResults)

        ' Ids 1 to 6 describe outcomes of applying a row, for example 4 Deleted versus 5 Deleted
        ' by parent.
        lstResults.Add(New agxListItemInteger(1           , "Skipped"                      ))
        lstResults.Add(New agxListItemInteger(2           , "Inserted"                     ))
        lstResults.Add(New agxListItemInteger(3           , "Updated"                      ))
        lstResults.Add(New agxListItemInteger(4           , "Deleted"                      ))
        lstResults.Add(New agxListItemInteger(5           , "Deleted by parent"            ))
        lstResults.Add(New agxListItemInteger(6           , "Was deleted on client"        ))
        ' Ids 7 to 9 pair a validation error with the operation that raised it: 7 for insert, 8
        ' for update and 9 for delete.
        lstResults.Add(New agxListItemInteger(7           , "Insert Validation Error"      ))
        lstResults.Add(New agxListItemInteger(8           , "Update Validation Error"      ))
        lstResults.Add(New agxListItemInteger(9           , "Delete Validation Error"      ))
        ' Id 10 reports an insert whose row already exists, which is separate from the validation
        ' errors 7 to 9.
        lstResults.Add(New agxListItemInteger(10          , "Insert Already Exists"        ))

    End Sub

    ''' <summary>
    ''' Builds message templates for sync transactions, keyed 1 to 3 for added, updated and deleted.
    ''' Each template has two composite-format placeholders.
    ''' </summary>
    Private Shared Sub InitSyncTransactionType()

        ' As with InitSyncResult, an existing list is left untouched and nothing is re-added.
        If mdicILists.ContainsKey(genmIStatic.SyncTransactionType) Then Exit Sub

        Dim lstTypes As New List(Of agxListItemInteger)
        mdicILists.Add(genmIStatic.SyncTransactionType, lstTypes)

        ' The templates carry {0} and {1}. If formatted with String.Format, two arguments are
        ' needed, and supplying only one raises a FormatException. For example,
        ' String.Format(text, "Contacts", "Smith") gives "Added to Contacts: Smith.".
        lstTypes.Add(New agxListItemInteger(1, "Added to {0}: {1}."                    ))
        lstTypes.Add(New agxListItemInteger(2, "Updated {0}: {1}."                     ))
        ' Id 3 phrases the first argument as the source ("Deleted from"), while ids 1 and 2 phrase
        ' it as the target or subject.
        lstTypes.Add(New agxListItemInteger(3, "Deleted from {0}: {1}."                ))

    End Sub

    ''' <summary>
    ''' Builds the tax remittance type list once, with English-only text.
    ''' </summary>
    Private Shared Sub InitTaxRemittanceType()

        ' Once the key exists the routine returns at once, so these three items are added a single
        ' time per dictionary.
        If mdicILists.ContainsKey(genmIStatic.TaxRemittanceType) Then Exit Sub
        Dim lst As New List(Of agxListItemInteger)
        mdicILists.Add(genmIStatic.TaxRemittanceType, lst)
        ' Ids 1 and 2 name a single tax each; id 3 stands for both together.
        lst.Add(New agxListItemInteger(1, "GST"))
        lst.Add(New agxListItemInteger(2, "PST"))
        ' Id 3 is the last entry; the list holds no id 0 and no item for neither tax.
        lst.Add(New agxListItemInteger(3, "Both"))

    End Sub

#End Region

End Class
End Namespace
