' Builds, on demand, the fixed bilingual lookup lists that the class keeps in its shared
' dictionary mdicILists, keyed by genmIStatic values: financial ratio definitions, farm plan
' expense sections, invoice templates, payroll activation modes, payroll remittance types, posting
' filters, remittance frequencies and the report catalogue. Each Init method creates a List(Of
' AEListItemInteger), registers it under its key, then appends items whose first argument is an
' integer id followed by English and then French text. clsGXFinancialRatio, clsGXInvoiceTemplate
' and clsGXReports items go into that same list type, so they must be assignable to
' AEListItemInteger. Every method except InitReport returns at once when its key is already
' present, so only the first call builds the list; InitReport rebuilds its list on every call.
#Region "Imports"

Imports System.Data.SqlClient
Imports GARDENIA
Imports GARDENIA.AEMath
Imports GARDENIA.General

#End Region 'Imports

Partial Friend Class mgrGXStatic

#Region "Variables"

    '############################################################
    'Use this Dictionary of Integer Lists to easily retrieve
    'lists by type

#End Region

#Region "Constants"

    ''' <summary>
    ''' Shared by the Init methods below as the text for items that have no caption in one or both
    ''' languages. An example is the blank entry 0 of the farm plan sections. InitPostable and
    ''' InitReport use the literal "" or String.Empty instead, with the same effect.
    ''' </summary>
    Private Const EMPTY_STRING As String = ""

#End Region 'Constants

#Region "Private Shared Methods"

    ''' <summary>
    ''' Registers the list of financial ratio definitions under genmIStatic.FinancialRatio, with ids
    ''' 1 to 7 in ascending order. Each clsGXFinancialRatio takes, in order: id, English and French
    ''' name, English and French category (Liquidity, Solvency or Profitability), English and French
    ''' numerator item, English and French denominator item, then English and French description.
    ''' The numerator comes before the denominator, as the descriptions confirm: ratio 1 is
    ''' described as cash to current liabilities and gets "Cash Equivalents" then "Current
    ''' Liabilities".
    ''' </summary>
    Private Shared Sub InitFinancialRatio()
        ' This guard makes the method idempotent. A second call finds the key and leaves the
        ' existing list untouched, so no duplicate items are added and Dictionary.Add never throws
        ' on a duplicate key.
        If mdicILists.ContainsKey(genmIStatic.FinancialRatio) Then Exit Sub
        Dim objList As New List(Of AEListItemInteger)
        ' The list is registered before it is filled. Because List is a reference type, the
        ' dictionary entry holds the same list that the following Add calls fill. If an item
        ' constructor throws partway through, the partly filled list stays registered, and the
        ' guard above will then skip rebuilding it on later calls.
        mdicILists.Add(genmIStatic.FinancialRatio, objList)
        ' Ratios 1 to 3 share the Liquidity category. The category text is repeated in each item
        ' rather than referenced, so renaming a category means editing every item that uses it.
        objList.Add(New clsGXFinancialRatio(1,
                                            "Acid Test or Quick Ratio", "Ratio de liquidité relative", "Liquidity", "liquidités",
                                            "Cash Equivalents", "Quasi-espèces", "Current Liabilities", "Passif à court terme",
                                            "This ratio is a measure of the proportion of cash (or cash equivalents) to current liabilities.  Unlike the current ratio, the quick ratio doesn't include inventories and assets which disrupt normal business operations when converted to cash.",
                                            "Le ratio de liquidité relative est égal au quotient de l'actif disponible et réalisable (ou quasi-espèces) divisé par le total du passif à court terme. Contrairement au ratio de liquidité générale, le ratio de liquidité relative ne comprend pas les stocks et autres actifs qui ne sont pas facilement convertibles en espèces sans perturber le cours normal de l'exploitation."))

        ' Ratio 2 and ratio 1 share the denominator "Current Liabilities" and differ only in the
        ' numerator: "Current Assets" here, "Cash Equivalents" there.
        objList.Add(New clsGXFinancialRatio(2,
                                            "Current Ratio", "Ratio de liquidité générale", "Liquidity", "liquidités",
                                            "Current Assets", "Actif à court terme", "Current Liabilities", "Passif à court terme",
                                            "This ratio is a measure of a business's ability to meet financial obligations without disrupting normal business operations.  If the ratio is greater than 1, the business is considered to be liquid.  If the ratio is less than 1 the business may have a liquidity problem.",
                                            "Le ratio de liquidité générale mesure la capacité d'une entreprise à remplir ses engagements financiers dans les temps sans perturber le cours normal de l'exploitation.  Si le ratio est supérieur à 1, l'entreprise est considérée comme liquide. Un ratio de moins de 1 peut indiquer un problème de liquidité."))

        ' Here "Current Liabilities" becomes the numerator and "Total Liabilities" the
        ' denominator. The same item can therefore appear on either side of different ratios.
        objList.Add(New clsGXFinancialRatio(3,
                                            "Debt Structure Ratio", "Ratio de structure de la dette", "Liquidity", "liquidités",
                                            "Current Liabilities", "Passif à court terme", "Total Liabilities", "Total du passif",
                                            "This ratio is a measure of the proportion of total debt due and payable within the current year. This ratio, in conjunction with the current ratio, provides information about the relative solvency of the business.",
                                            "Ce ratio est égal au quotient de la dette à court terme (à payer au cours de l'année) divisé par la dette totale. Ce ratio, comme le ratio de liquidité générale, fournit de l'information sur la solvabilité de l'entreprise."))

        ' Ratios 4 to 6 form the Solvency group. Ratios 4 and 5 share the denominator "Total
        ' Assets", and ratio 6 pairs the numerator of ratio 4 with the numerator of ratio 5.
        objList.Add(New clsGXFinancialRatio(4,
                                         "Debt to Asset Ratio", "Ratio actif/emprunts", "Solvency", "solvabilité",
                                         "Total Liabilities", "Total du passif", "Total Assets", "Total de l'actif",
                                         "This ratio is a measure of the extent of creditor financing used by the business.  It measures the proportion of total assets financed by debt.  The higher the value of the ratio, the higher the financial risk.",
                                         "Le ratio actif/emprunts indique l'importance des capitaux empruntés dans le financement de l'entreprise. Il mesure la proportion de l'actif total financé par les emprunts. Plus le ratio est élevé, plus le risque financier est grand."))

        ' Uses "Total Equity" as the numerator. Ratio 6 uses the same item as its denominator.
        objList.Add(New clsGXFinancialRatio(5,
                                         "Equity Ratio", "Ratio des capitaux propres", "Solvency", "solvabilité",
                                         "Total Equity", "Total des capitaux propres", "Total Assets", "Total de l'actif",
                                         "This ratio is a measure of the extent of leverage being used by the business.  It considers the proportion of total assets financed by the owners versus those financed by creditors.  The higher the ratio means the more resources are supplied by the owners than by creditors and, in most cases, the business is more solvent.",
                                         "Le ratio des capitaux propres indique l'importance du financement par emprunt utilisé par l'entreprise. Il mesure la proportion de l'actif total financé par les propriétaires et celui financé par les créanciers. Un ratio élevé indique que les ressources fournies par les propriétaires sont plus importantes que celles fournies par les créanciers et, dans la plupart des cas, que l'entreprise est plus solvable."))

        ' The French name "Ratio de levier" is not a word-for-word match of the English name. Each
        ' language string is stored as given, with no translation step in code.
        objList.Add(New clsGXFinancialRatio(6,
                                         "Debt to Equity Ratio", "Ratio de levier", "Solvency", "solvabilité",
                                         "Total Liabilities", "Total du passif", "Total Equity", "Total des capitaux propres",
                                         "This ratio is a measure of the extent to which creditors have financed the business compared to the owners.  The higher the ratio, the greater the proportion of financing that has been provided by creditors.",
                                         "Le ratio de levier indique la proportion relative du financement par emprunt et du financement par capitaux propres de l'entreprise. Plus le ratio est élevé, plus la proportion du financement par emprunt est importante."))

        ' This is the only Profitability ratio. It is also the only ratio that uses "Total
        ' Revenue", with "Total Assets" again as the denominator.
        objList.Add(New clsGXFinancialRatio(7,
                                         "Capital Turnover Ratio", "Ratio de rotation des capitaux", "Profitability", "rentabilité",
                                         "Total Revenue", "Total des revenus", "Total Assets", "Total de l'actif",
                                         "This ratio is a measure of the extent to which a business uses its assets to generate revenue.  The higher the ratio, the better the assets are being used to generate revenue.",
                                         "Ce ratio indique jusqu'à quel point une entreprise utilise son actif pour produire un revenu. Plus le ratio est élevé, plus l'actif est utilisé pour produire un revenu."))
    End Sub

    ''' <summary>
    ''' Registers the farm plan expense sections under genmIStatic.FMPROFarmPlanSection as plain
    ''' AEListItemInteger items, with an id, an English caption and a French caption. The ids run
    ''' from 0 to 22 with no gaps and in list order, so here an item's position in the list equals
    ''' its id.
    ''' </summary>
    Private Shared Sub InitFMPROFarmPlanSection()
        ' This uses the same one-time guard as the other Init methods. The list is built only on
        ' the first call for this key.
        If mdicILists.ContainsKey(genmIStatic.FMPROFarmPlanSection) Then Exit Sub
        Dim objList As New List(Of AEListItemInteger)
        mdicILists.Add(genmIStatic.FMPROFarmPlanSection, objList)
        ' Item 0 has empty captions in both languages and is the first item in the list. It gives
        ' a selectable blank entry ahead of the real sections 1 to 22.
        objList.Add(New AEListItemInteger(0, EMPTY_STRING, EMPTY_STRING))
        ' Sections are numbered in a fixed order that is not alphabetical. For example, the
        ' Miscellaneous Expense entries are 11, 13, 14 and 15, with Equipment Licensing at 12. Any
        ' stored section value refers to these ids, so existing numbers must not be renumbered.
        objList.Add(New AEListItemInteger(1, "Equipment Repairs/Maintenance", "Réparations/Maintenance de l'équipement"))
        objList.Add(New AEListItemInteger(2, "General Farm Insurance", "Assurance générale agricole"))
        objList.Add(New AEListItemInteger(3, "Accounting & Legal Fees", "Frais comptables et juridiques"))
        objList.Add(New AEListItemInteger(4, "Utilities (Power/Phone/Gas/Water)", "Services publics (électricité/téléphone/gaz/eau)"))
        objList.Add(New AEListItemInteger(5, "Property Taxes", "Impôts fonciers"))
        objList.Add(New AEListItemInteger(6, "Interest on Operating Credit", "Intérêt sur crédit d'exploitation"))
        objList.Add(New AEListItemInteger(7, "Interest on Capital Credit", "Intérêt sur crédit d'établissement"))
        objList.Add(New AEListItemInteger(8, "Principal Payments", "Paiements de capital"))
        objList.Add(New AEListItemInteger(9, "Depreciation - Equipment", "Amortissement - Équipement"))
        objList.Add(New AEListItemInteger(10, "Depreciation - Buildings", "Amortissement - Bâtiments"))
        objList.Add(New AEListItemInteger(11, "Miscellaneous Expense 1", "Dépenses diverses 1"))
        objList.Add(New AEListItemInteger(12, "Equipment Licensing & Insurance", "Licences et assurances de l'équipement"))
        objList.Add(New AEListItemInteger(13, "Miscellaneous Expense 2", "Dépenses diverses 2"))
        objList.Add(New AEListItemInteger(14, "Miscellaneous Expense 3", "Dépenses diverses 3"))
        objList.Add(New AEListItemInteger(15, "Miscellaneous Expense 4", "Dépenses diverses 4"))
        objList.Add(New AEListItemInteger(16, "Building Repairs/Maintenance", "Réparations/Maintenance des bâtiments"))
        objList.Add(New AEListItemInteger(17, "Rent - Equipment", "Location - Équipement"))
        objList.Add(New AEListItemInteger(18, "Rent - Land", "Location - Terrain"))
        objList.Add(New AEListItemInteger(19, "Fuel & Lubricants", "Carburant et lubrifiants"))
        objList.Add(New AEListItemInteger(20, "Freight & Trucking", "Transport et camionnage"))
        objList.Add(New AEListItemInteger(21, "Tools & Supplies", "Outils et approvisionnements"))
        objList.Add(New AEListItemInteger(22, "Wages & Benefits", "Salaires et avantages sociaux"))
    End Sub

    ''' <summary>
    ''' Registers six invoice templates under genmIStatic.InvoiceTemplate, with ids 1 to 6. Each
    ''' clsGXInvoiceTemplate gets empty English and French captions, the font name "Arial", an
    ''' integer value, and two images from My.Resources: an imgInvoiceN image and a matching
    ''' imgInvoiceNDim image.
    ''' </summary>
    Private Shared Sub InitInvoiceTemplate()
        If mdicILists.ContainsKey(genmIStatic.InvoiceTemplate) Then Exit Sub
        Dim objList As New List(Of AEListItemInteger)
        mdicILists.Add(genmIStatic.InvoiceTemplate, objList)
        ' Each template's image pair is chosen by its id, so template N always uses imgInvoiceN
        ' and imgInvoiceNDim. Adding a template means adding both resources under the same
        ' numbering.
        objList.Add(New clsGXInvoiceTemplate(1, EMPTY_STRING, EMPTY_STRING, "Arial", -8586240, My.Resources.imgInvoice1, My.Resources.imgInvoice1Dim))
        ' Template 2 passes the same integer as template 1 and differs only in its images.
        ' Templates 3 to 6 each pass a different integer.
        objList.Add(New clsGXInvoiceTemplate(2, EMPTY_STRING, EMPTY_STRING, "Arial", -8586240, My.Resources.imgInvoice2, My.Resources.imgInvoice2Dim))
        objList.Add(New clsGXInvoiceTemplate(3, EMPTY_STRING, EMPTY_STRING, "Arial", -2031617, My.Resources.imgInvoice3, My.Resources.imgInvoice3Dim))
        objList.Add(New clsGXInvoiceTemplate(4, EMPTY_STRING, EMPTY_STRING, "Arial", -12156236, My.Resources.imgInvoice4, My.Resources.imgInvoice4Dim))
        objList.Add(New clsGXInvoiceTemplate(5, EMPTY_STRING, EMPTY_STRING, "Arial", -47872, My.Resources.imgInvoice5, My.Resources.imgInvoice5Dim))
        objList.Add(New clsGXInvoiceTemplate(6, EMPTY_STRING, EMPTY_STRING, "Arial", -65536, My.Resources.imgInvoice6, My.Resources.imgInvoice6Dim))
    End Sub

    ''' <summary>
    ''' Registers two payroll activation modes under genmIStatic.PayrollActivationMode: 1 for not
    ''' activated and 2 for activated. Both items have only an English caption, and the French text
    ''' is EMPTY_STRING.
    ''' </summary>
    Private Shared Sub InitPayrollActivationMode()
        If mdicILists.ContainsKey(genmIStatic.PayrollActivationMode) Then Exit Sub
        Dim objList As New List(Of AEListItemInteger)
        mdicILists.Add(genmIStatic.PayrollActivationMode, objList)
        ' The numbering starts at 1, not 0, so a zero value matches neither item in this list.
        objList.Add(New AEListItemInteger(1, "Not Activated", EMPTY_STRING))
        objList.Add(New AEListItemInteger(2, "Activated", EMPTY_STRING))
    End Sub

    ''' <summary>
    ''' Registers four payroll remittance types under genmIStatic.PayrollRemittanceType, with ids 1
    ''' to 4 in order.
    ''' </summary>
    Private Shared Sub InitPayrollRemittanceType()
        If mdicILists.ContainsKey(genmIStatic.PayrollRemittanceType) Then Exit Sub
        Dim objList As New List(Of AEListItemInteger)
        mdicILists.Add(genmIStatic.PayrollRemittanceType, objList)
        ' For ids 1 and 3 the French caption differs from the English caption. Id 2 uses the same
        ' text in both languages.
        objList.Add(New AEListItemInteger(1, "CRA", "ARC"))
        objList.Add(New AEListItemInteger(2, "WCB", "WCB"))
        objList.Add(New AEListItemInteger(3, "Quebec", "Québec"))
        objList.Add(New AEListItemInteger(4, "Custom", "Personnalisées"))
    End Sub

    ''' <summary>
    ''' Registers three posting filter values under genmIStatic.Postable, with ids 1 to 3. They
    ''' carry English captions only, and the French text is the literal "".
    ''' </summary>
    Private Shared Sub InitPostable()
        If mdicILists.ContainsKey(genmIStatic.Postable) Then Exit Sub
        Dim objList As New List(Of AEListItemInteger)
        mdicILists.Add(genmIStatic.Postable, objList)
        ' Id 1, "All", comes first, ahead of the narrower "Postable" (2) and "UserPostable" (3)
        ' filters.
        objList.Add(New AEListItemInteger(1, "All", ""))
        objList.Add(New AEListItemInteger(2, "Postable", ""))
        objList.Add(New AEListItemInteger(3, "UserPostable", ""))
    End Sub

    ''' <summary>
    ''' Registers remittance frequencies under genmIStatic.RemittanceCRA. The list order (Never,
    ''' Weekly, Monthly, Bi-Monthly, Quarterly) is not the numeric order of the ids (1, 6, 2, 7, 4).
    ''' Ids 3 and 5 do not appear in this list.
    ''' </summary>
    Private Shared Sub InitRemittanceCRA()
        If mdicILists.ContainsKey(genmIStatic.RemittanceCRA) Then Exit Sub
        Dim objList As New List(Of AEListItemInteger)
        mdicILists.Add(genmIStatic.RemittanceCRA, objList)
        ' The ids are fixed codes, not positions. For example, "Monthly" is id 2 but sits third in
        ' the list, after "Weekly" (id 6). Reordering these lines changes only the display order,
        ' while changing a number changes the stored code.
        objList.Add(New AEListItemInteger(1, "Never", "Jamais"))
        ' The ids 1 (Never), 2 (Monthly) and 4 (Quarterly) match those in InitRemittanceWCB. Only
        ' Weekly (6) and Bi-Monthly (7) are unique to this list.
        objList.Add(New AEListItemInteger(6, "Weekly", "Hebdomadaire"))
        objList.Add(New AEListItemInteger(2, "Monthly", "Mensuelle"))
        objList.Add(New AEListItemInteger(7, "Bi-Monthly", "Bimensuelle"))
        objList.Add(New AEListItemInteger(4, "Quarterly", "Trimestrielle"))
    End Sub

    ''' <summary>
    ''' Registers remittance frequencies under genmIStatic.RemittanceWCB, with ids 1 to 5. The list
    ''' order (Never, Monthly, Annually, Quarterly, Semi annually) differs slightly from the natural
    ''' order of the periods.
    ''' </summary>
    Private Shared Sub InitRemittanceWCB()
        If mdicILists.ContainsKey(genmIStatic.RemittanceWCB) Then Exit Sub
        Dim objList As New List(Of AEListItemInteger)
        mdicILists.Add(genmIStatic.RemittanceWCB, objList)
        ' This uses the same codes as the CRA list for Never (1), Monthly (2) and Quarterly (4).
        ' Annually (3) and Semi annually (5) fill the codes the CRA list leaves unused.
        objList.Add(New AEListItemInteger(1, "Never", "Jamais"))
        objList.Add(New AEListItemInteger(2, "Monthly", "Mensuelle"))
        objList.Add(New AEListItemInteger(3, "Annually", "Annuelle"))
        objList.Add(New AEListItemInteger(4, "Quarterly", "Trimestrielle"))
        objList.Add(New AEListItemInteger(5, "Semi annually", "Semestrielle"))
    End Sub

    ''' <summary>
    ''' Builds the report catalogue under genmIStatic.Report. Items with True as their third
    ''' argument have empty descriptions and act as headings. Items with False carry a description,
    ''' and each one's second argument matches a heading's second argument. For example, heading
    ''' Inventory (0, 5) pairs with Inventory (11, 5) and Advanced Inventory Detail (21, 5), and
    ''' heading Financial (2, 1) pairs with Income/Expense, Balance Sheet, Trial Balance, Net Worth,
    ''' Cash Flow, Cover Page, Loan and Retained Earnings.
    ''' </summary>
    Private Shared Sub InitReport()
        ' Unlike the other Init methods, this one does not exit when the key exists. It removes
        ' the old list and rebuilds it, so the StTax and utlMsg texts below are evaluated again on
        ' every call.
        If mdicILists.ContainsKey(genmIStatic.Report) Then mdicILists.Remove(genmIStatic.Report)
        Dim objList As New List(Of AEListItemInteger)
        ' A fresh list is registered each time. Anything still holding the previous list keeps the
        ' old items, because Remove drops only the dictionary entry.
        mdicILists.Add(genmIStatic.Report, objList)
        ' In the heading items the first argument is the heading id (0 to 9) and the second is the
        ' group value. For example, Inventory is heading 0 but group 5, and Financial is heading 2
        ' but group 1.
        objList.Add(New clsGXReports(0, 5, True, "Inventory", "Stocks", String.Empty, String.Empty))
        objList.Add(New clsGXReports(1, 9, True, "Contacts", "Contacts", String.Empty, String.Empty))
        objList.Add(New clsGXReports(2, 1, True, "Financial", "Information financière", String.Empty, String.Empty))
        objList.Add(New clsGXReports(3, 2, True, "Transaction / Account Information", "Information sur les comptes et les transactions", String.Empty, String.Empty))
        objList.Add(New clsGXReports(4, 6, True, "Banking", "Activités bancaires", String.Empty, String.Empty))
        objList.Add(New clsGXReports(5, 3, True, "Tax Information", "Renseignements fiscaux", String.Empty, String.Empty))
        objList.Add(New clsGXReports(6, 4, True, "Receivables and Payables", "Comptes débiteurs et créditeurs", String.Empty, String.Empty))
        objList.Add(New clsGXReports(7, 7, True, "Payroll", "Paye", String.Empty, String.Empty))
        ' Recent Reports uses group 0. No report item below uses group 0.
        objList.Add(New clsGXReports(8, 0, True, "Recent Reports", "Rapports récents", String.Empty, String.Empty))
        ' This heading uses a four-argument constructor. It passes only a single utlMsg.GetString
        ' result instead of separate English and French captions and descriptions, and its group
        ' value is 99, which no report item below uses.
        objList.Add(New clsGXReports(9, 99, True, utlMsg.GetString(SS.L_globalr_aljvoj96678, "", "", "")))


        ' Report items start at id 10. The |GST| markers in all four texts are passed through
        ' StTax before storage, and the same is done for the |PST| report at id 19.
        objList.Add(New clsGXReports(10, 3, False, StTax("|GST| Report"), StTax("Rapport |GST|"),
                                     StTax("Use this selection to access previously processed |GST| returns for the current fiscal year."),
                                     StTax("Cette section du panneau de configuration vous permet de consulter les déclarations de |GST| déjà traitées pour l’exercice en cours.")))
        ' Group 5 (Inventory) comes before group 6 (Bank). Items of a group are scattered through
        ' the list, so grouping relies on the second argument rather than on position.
        objList.Add(New clsGXReports(11, 5, False, "Inventory", "Stocks",
                                     "Use this selection to produce inventory reports.",
                                     "Cette section du panneau de configuration vous permet de produire un rapport des valeurs de stocks."))
        objList.Add(New clsGXReports(12, 6, False, "Bank", "Banque",
                                     "Use this selection to produce a bank report. The bank report will display all transactions and the bank reconciliation status for a selected bank account.",
                                     "Cette section du panneau de configuration vous permet de produire un rapport des activités bancaires. Le rapport des activités bancaires affiche toutes les transactions imputées à un compte bancaire particulier. Il indique également si la transaction a été compensée à la suite d’un rapprochement bancaire."))
        objList.Add(New clsGXReports(13, 7, False, "Payroll Setup Details", "Détails de configuration de la paye",
                                     "Use this selection to provide detailed information about the set up of the payroll module.  The payroll setup details report verifies the accuracy of employee pay types, benefits and deductions.",
                                     "Cette section du panneau de configuration vous permet d’obtenir des renseignements détaillés sur la configuration du Module de paye. Grâce au rapport Détails de configuration de la paye, vous pouvez vérifier l’exactitude des types de paye, des avantages sociaux et des retenues applicables aux employés."))
        objList.Add(New clsGXReports(14, 4, False, "Receivables", "Comptes débiteurs",
                                     "Use this selection to display the Accounts Receivable transaction activity for the current year. A receivables report can be generated for a single customer or for all customers.",
                                     "Cette section du panneau de configuration vous permet d’afficher les transactions effectuées dans les comptes débiteurs au cours de l’exercice en cours. Vous pouvez produire un rapport des comptes débiteurs pour un client en particulier ou pour l’ensemble des clients."))
        objList.Add(New clsGXReports(15, 2, False, "Transactions", "Transactions",
                                     "Use this selection to display the transaction activity in the current data file. The primary purpose of this report is to produce an audit trail of activity.",
                                     "Cette section du panneau de configuration vous permet d’afficher les transactions saisies dans votre fichier de données en cours. L’objectif principal de ce rapport est de produire une piste de vérification des transactions effectuées dans les comptes."))
        objList.Add(New clsGXReports(16, 1, False, "Income/Expense", "Revenus et dépenses",
                                     "Use this selection to display a variety of income and expense statements for the current year. The amount of depreciation to be reported for the current fiscal year is automatically calculated by the report, based on the rate selected. You have the option of displaying a cash or accrual report.",
                                     "Cette section du panneau de configuration vous permet d’afficher différents états des résultats (revenus et dépenses) pour l’exercice en cours. Le rapport calcule automatiquement le montant d'amortissement à déclarer pour l'exercice en cours, selon le taux sélectionné. Vous pouvez afficher un rapport selon la méthode de comptabilité de caisse ou d’exercice."))
        objList.Add(New clsGXReports(17, 2, False, "General Ledger", "Grand livre",
                                     "Use this selection to display a report showing the general ledger activity for the current data file. The primary purpose of this report is to produce a detailed listing of the activity in each general ledger account.",
                                     "Cette section du panneau de configuration vous permet de produire un rapport faisant état des activités du grand livre enregistrées dans le fichier de données en cours. L’objectif principal de ce rapport est de fournir une liste détaillée des activités associées à chacun des comptes du grand livre."))
        objList.Add(New clsGXReports(18, 1, False, "Balance Sheet", "Bilan",
                                     "Use this selection to produce a balance sheet for the current year. A balance sheet is used to report the financial position of the business at a certain point in time.",
                                     "Cette section du panneau de configuration vous permet de produire un rapport du bilan pour l’exercice en cours. Le bilan présente la situation financière de l’entreprise à un moment particulier de l’exercice."))
        ' This report mirrors the GST report at id 10, using the same group 3 and the same StTax
        ' treatment of all four texts with |PST| markers.
        objList.Add(New clsGXReports(19, 3, False, StTax("|PST| Report"), StTax("Rapport |PST|"),
                                     StTax("Use this selection to access previously processed |PST| Returns for the current fiscal year."),
                                     StTax("Cette section du panneau de configuration vous permet de consulter les déclarations de |PST| déjà traitées pour l’exercice en cours.")))
        objList.Add(New clsGXReports(20, 9, False, "Labels", "Étiquettes",
                                     "Use this selection to produce mailing labels for the contacts in your personal address book.",
                                     "Utilisez cette section du panneau de configuration afin de produire des étiquettes d’envoi à partir des inscriptions figurant à votre carnet d’adresses personnel."))
        ' Group 5 now holds two report items, ids 11 and 21, both listed under the Inventory
        ' heading.
        objList.Add(New clsGXReports(21, 5, False, "Advanced Inventory Detail", "Détails sur les stocks",
                                     "Use this selection to produce an advanced inventory detail report, to assist you with filling out your AgriStability forms.",
                                     "Cette section du panneau de configuration vous permet de produire un rapport des détails sur les stocks qui vous aidera à remplir vos formulaires Agri-stabilité."))
        objList.Add(New clsGXReports(22, 6, False, "Bank Rec History", "Rapprochements bancaires antérieurs",
                                     "Use this selection to produce a bank reconciliation history report. This report will display all the cleared and outstanding transactions for a selected bank account based on the bank statement date.",
                                     "Cette section du panneau de configuration vous permet de produire le rapport d’un rapprochement bancaire antérieur. Ce rapport affiche toutes les transactions compensées et en circulation pour le compte bancaire sélectionné, selon la date du rapprochement bancaire."))
        objList.Add(New clsGXReports(23, 7, False, "Employee Listing", "Liste des employés",
                                     "Use this selection to provide year-to-date details on the personal information of employees. The employee listing report displays information such as date hired, employee status, year-to-date earnings, and deductions.",
                                     "Cette section du panneau de configuration vous permet d’obtenir des renseignements sur vos employés. Les données sont calculées depuis le début de l’année. Le rapport de la liste des employés comporte des renseignements personnels relatifs à un ou à plusieurs employés, comme la date d’embauche, l’état de l’employé ainsi que les gains et les retenues depuis le début de l’année."))
        objList.Add(New clsGXReports(24, 1, False, "Trial Balance", "Balance de vérification",
                                     "Use this selection to produce a trial balance report. The trial balance report will display all accounts in the chart of accounts, along with the year-to-date balance for each account.",
                                     "Cette section du panneau de configuration vous permet de produire un rapport de la balance de vérification. Le rapport de la balance de vérification affiche tous les comptes du plan comptable ainsi que leur solde cumulatif selon la période précisée."))
        objList.Add(New clsGXReports(25, 2, False, "Chart of Accounts", "Plan comptable",
                                     "Use this selection to display the chart of accounts being used by your accounting system. The primary purpose of this report is to produce a numerical listing of all general ledger accounts.",
                                     "Cette section du panneau de configuration vous permet d’afficher les comptes qui composent le plan comptable de votre fichier de données. L’objectif principal de ce rapport est d’afficher, en ordre numérique, tous les comptes du grand livre."))
        objList.Add(New clsGXReports(26, 7, False, "Employee Earnings and Deductions", "Gains et retenues des employés",
                                     "Use this selection to provide a detailed listing of paycheques that have been issued to employees. The employee earnings & deductions report includes the cheque date, cheque number, pay period, earnings, benefits and deductions.",
                                     "Cette section du panneau de configuration vous permet d’obtenir une liste détaillée des chèques de paye émis à l’ordre de vos employés. Le rapport des gains et des retenues des employés comprend les dates d’émission des chèques, les numéros de chèque, les périodes de paye, les gains, les avantages sociaux ainsi que les retenues."))
        ' The doubled quotes inside the English description are VB's escape for a literal quote
        ' character. The stored text contains quotes around the form name.
        objList.Add(New clsGXReports(27, 3, False, "T1163/T1273", "T1163/T1273",
                                     "Use this selection to produce a report that will aid you in completing your AgriStability ""Statement A"" for the current year.",
                                     "Cette section du panneau de configuration vous permet de produire un rapport qui vous aidera à remplir le formulaire Agri-stabilité (État A) pour l’exercice en cours."))
        objList.Add(New clsGXReports(28, 7, False, "Employee Year-To-Date", "Information sur les employés (depuis le début de l’année)",
                                     "Use this selection to provide a summary of each employee’s year-to-date earnings, benefits, deductions and Canada Revenue Agency (CRA) costs.",
                                     "Cette section du panneau de configuration vous permet de produire un rapport qui indique, pour chaque employé depuis le début de l’année, les gains touchés, les montants versés en avantages sociaux ainsi que les retenues salariales versées à l’Agence du revenu du Canada (ARC)."))
        objList.Add(New clsGXReports(29, 1, False, "Net Worth", "Valeur nette",
                                     "Use this selection to produce a net worth statement. In financial terms, your net worth is your assets minus your liabilities. The net worth statement will display general assets at their fair market value. If the fair market value has not been entered for an asset, the asset’s current book value will be displayed. Capital assets will always be displayed at their fair market value. Inventory will be shown using the current book value.",
                                     "Cette section du panneau de configuration vous permet de produire un état de la valeur nette. Sur le plan financier, votre valeur nette est votre actif moins votre passif. L’état de la valeur nette affiche l’actif général à sa juste valeur marchande. Si la juste valeur marchande d’un actif n’a pas été saisie, le logiciel utilisera sa valeur comptable actuelle. Cependant, les montants relatifs aux immobilisations tiennent toujours compte de la juste valeur marchande. Pour ce qui est des valeurs de stocks, le logiciel utilise la valeur comptable actuelle."))
        objList.Add(New clsGXReports(30, 2, False, "Account References", "Vérification – comptes",
                                     "Use this selection to generate a listing of account references that are currently set up in the program. This report helps you rectify problems that may arise from accounts that are mapped incorrectly.",
                                     "Cette section du panneau de configuration vous permet de vérifier si les comptes de votre fichier de données sont associés aux bons éléments (numéro de ligne, catégorie, etc.). Ce rapport vous aidera à corriger les problèmes pouvant découler d’un compte lié au mauvais élément."))
        objList.Add(New clsGXReports(31, 3, False, "T2042", "T2042",
                                     "Use this selection to automatically produce a CRA Statement of Farming Activities (T2042) for the current year.",
                                     "Cette section du panneau de configuration vous permet de produire pour l’exercice en cours un rapport servant à remplir le formulaire « État des résultats des activités d’une entreprise agricole » (T2042) de l’ARC."))
        ' This item belongs to group 4, like Receivables (id 14). Both fall under heading 6,
        ' "Receivables and Payables", which also uses group 4.
        objList.Add(New clsGXReports(32, 4, False, "Payables", "Comptes créditeurs", "Use this selection to display the accounts payable transaction activity for the current year. A payables report can be generated for a single supplier or for all suppliers.", "Cette section du panneau de configuration vous permet d’afficher les transactions effectuées dans les comptes créditeurs au cours de l’exercice en cours. Vous pouvez produire un rapport des comptes créditeurs pour un fournisseur en particulier ou pour l’ensemble des fournisseurs."))
        objList.Add(New clsGXReports(33, 3, False, "CCA/Depreciation", "Déduction pour amortissement (DPA)",
                                     "Use this selection to produce a Capital Cost Allowance (CCA) depreciation schedule (used for income tax).",
                                     "Cette section du panneau de configuration vous permet de produire un tableau de la déduction pour amortissement (DPA), qui est utilisé aux fins de l’impôt sur le revenu."))
        objList.Add(New clsGXReports(34, 1, False, "Cash Flow", "Trésorerie",
                                     "Use this selection to produce a cash flow report of up to 6 years, including the current years projected cashflow.",
                                     "Cette section du panneau de configuration vous permet de produire un rapport de trésorerie qui s’étale sur cinq exercices, y compris la trésorerie prévue pour l’exercice en cours."))
        objList.Add(New clsGXReports(35, 3, False, "Capital Assets", "Immobilisations",
                                     "Use this selection to produce a capital asset schedule. The capital asset schedule displays a listing of capital assets.",
                                     "Cette section du panneau de configuration vous permet d’obtenir la liste de vos immobilisations."))
        objList.Add(New clsGXReports(36, 7, False, "Remittance", "Versements",
                                     "Use this selection to access previously processed payroll remittances for the current calendar year. If you did not print out a payroll remittance when it was processed, it can be accessed and printed via this report.",
                                     "Cette section du panneau de configuration vous permet de produire un rapport faisant état des versements des prélèvements sur la paye déjà traités au cours de l’année civile en cours. Dans l’éventualité où vous n’auriez pas imprimé le rapport de versement des prélèvements sur la paye au moment de traiter le versement, cette fenêtre vous permettra de le consulter et de l’imprimer au besoin."))
        objList.Add(New clsGXReports(37, 7, False, "T4", "T4",
                                     "Use this selection to provide a T4 facsimile for employees.",
                                     "Cette section du panneau de configuration vous permet de produire une reproduction du feuillet T4 pour vos employés."))
        ' Ids jump from 37 to 40 at this point. Ids 38 and 39 are added after id 43, so the list
        ' position does not follow the id.
        objList.Add(New clsGXReports(40, 1, False, "Cover Page", "Page couverture",
                                     "Use this selection to generate a professional looking cover page to accompany your printed reports.",
                                     "Cette section du panneau de configuration vous permet de produire une page couverture qui donnera une apparence professionnelle aux rapports que vous imprimez."))
        ' The same utlMsg.GetString result is appended to both the English and the French
        ' description. The French text therefore ends with whatever that call returns.
        objList.Add(New clsGXReports(41, 7, False, "RL-1", "RL-1", "Use this selection to produce an RL-1 (Statement of Employment and Other Income) slip for employees. " & utlMsg.GetString(SS.L_homtxz_aapx, "", "", ""), "Cette section du panneau de configuration vous permet de produire un feuillet RL-1 (Revenus d’emploi et revenus divers) pour vos employés. " & utlMsg.GetString(SS.L_homtxz_aapx, "", "", "")))
        objList.Add(New clsGXReports(42, 4, False, "Cash Reconciliation", "Rapprochement de l’encaisse", "Use this selection to display a listing of income and expense accounts that have receivables or payables outstanding, reconciled to a cash basis.", "Cette section du panneau de configuration vous permet d’afficher la liste des comptes de revenus et de dépenses associés à des montants à recevoir ou à payer en souffrance, rapprochés selon la méthode de comptabilité de caisse."))
        objList.Add(New clsGXReports(43, 1, False, "Loan", "Prêt", "Use this selection to produce reports on your loan accounts. The accounts that will be displayed on this report are liability accounts set up with account type Loan.", "Cette section du panneau de configuration vous permet de produire un rapport faisant état de vos comptes de prêt. Les comptes inclus dans ce rapport sont des comptes de passif dont le type de compte est Prêt."))
        ' Purchases (38) and Sales (39) use group 9, the Contacts heading's group, together with
        ' Labels (20).
        objList.Add(New clsGXReports(38, 9, False, "Purchases", "Achats", "Use this selection to produce a purchases report. This report is to display all transactions in the specified date range for all suppliers.", "Cette section du panneau de configuration vous permet de produire un rapport des achats (AAV). Ce rapport d’analyse affiche toutes les transactions de l’exercice en cours pour un client ou un fournisseur particulier."))
        objList.Add(New clsGXReports(39, 9, False, "Sales", "Ventes", "Use this selection to produce a sales report. This report is to display all transactions in the specified date range for all customers.", "Cette section du panneau de configuration vous permet de produire un rapport des ventes (AAV). Ce rapport d’analyse affiche toutes les transactions de l’exercice en cours pour un client ou un fournisseur particulier."))
        objList.Add(New clsGXReports(44, 1, False, "Retained Earnings", "Bénéfices non répartis", "Use this section to produce a report that details your retained earnings.", "Cette section vous permet de produire un rapport détaillé de vos bénéfices non répartis."))
        ' ChrW(&HA0) inserts a non-breaking space between the two French sentences. The English
        ' description uses a regular space at that point.
        objList.Add(New clsGXReports(46, 2, False, "Imported Accountant Changes", "Modifications importées du comptable", "Use this selection to view past the accountant's changes reports. This report lists all transactions imported from the accountant and any errors that were reported at the time.", "Cette section du panneau de configuration vous permet de consulter les rapports des modifications du comptable." & ChrW(&HA0) & "Ce rapport contient une liste de toutes les transactions importées à partir de la version comptable et de toutes les erreurs signalées."))
        ' All four texts come from utlMsg.GetStringByLanguage. The same key is read with "E" for
        ' the English slot and "F" for the French slot, once for the caption and once for the
        ' description. This is the last item, and id 45 does not appear in the catalogue.
        objList.Add(New clsGXReports(47, 3, False, utlMsg.GetStringByLanguage(SS.L_avxn_xaf_jonpgau, "E", "", "", ""), utlMsg.GetStringByLanguage(SS.L_avxn_xaf_jonpgau, "F", "", "", ""), utlMsg.GetStringByLanguage(SS.L_nhppl_aonoz_alx, "E", "", "", ""), utlMsg.GetStringByLanguage(SS.L_nhppl_aonoz_alx, "F", "", "", "")))

    End Sub

#End Region 'Private Shared Methods

End Class
