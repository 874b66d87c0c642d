' Builds the fixed bilingual pick lists for mgrGXStatic and registers each one in the shared
' mdicSLists dictionary under its own genmSStatic key. Every Init method follows the same steps:
' check the key, create an empty list, add that list to the dictionary, then append items in
' order. Because the dictionary holds the list reference, the items appended afterwards land in
' the stored entry. Most methods return early when the key already exists, so repeated calls are
' harmless and the first list is kept. The PST, remittance, tax column and transaction detail
' methods instead remove the old entry and build a new list on every call. Items usually carry a
' code, an English label and a French label, and two lists store clsGXTransactionDetailType and
' clsGXTransactionType items with extra arguments in the same list type.
Namespace AEDB
Partial Friend Class mgrGXStatic

#Region " Static Variables"

#End Region

#Region " Lists of Codes used with GrandExt"

    Private Shared Sub InitProvince()
        'initializes the province with the 13 provinces and territories + the characters we want in required only to avoid another init function in agxholdbox.abrGXProvince drop down
        If mdicSLists.ContainsKey(genmSStatic.Province) Then Return
        ' The list is registered before it is filled. Because the dictionary stores this same list
        ' object, the Add calls below populate the stored entry directly and no second assignment
        ' is needed.
        Dim lstx As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.Province, lstx)
        ' The codes are the two-letter abbreviations, added in alphabetical order of code. The
        ' French label differs from the English one only where the names differ, so QC carries
        ' Quebec and Québec while ON carries Ontario twice.
        lstx.Add(New agxListItemString("AB", "Alberta", "Alberta"))
        lstx.Add(New agxListItemString("BC", "British Columbia", "Colombie-Britannique"))
        lstx.Add(New agxListItemString("MB", "Manitoba", "Manitoba"))
        lstx.Add(New agxListItemString("NB", "New Brunswick", "Nouveau-Brunswick"))
        lstx.Add(New agxListItemString("NL", "Newfoundland and Labrador", "Terre-Neuve-et-Labrador"))
        lstx.Add(New agxListItemString("NS", "Nova Scotia", "Nouvelle-Écosse"))
        lstx.Add(New agxListItemString("NT", "Northwest Territories", "Territoires du Nord-Ouest"))
        lstx.Add(New agxListItemString("NU", "Nunavut", "Nunavut"))
        lstx.Add(New agxListItemString("ON", "Ontario", "Ontario"))
        lstx.Add(New agxListItemString("PE", "Prince Edward Island", "Île-du-Prince-Édouard"))
        lstx.Add(New agxListItemString("QC", "Quebec", "Québec"))
        lstx.Add(New agxListItemString("SK", "Saskatchewan", "Saskatchewan"))
        lstx.Add(New agxListItemString("YT", "Yukon", "Yukon"))
    End Sub

    Private Shared Sub InitProvinceCode()
        'initializes the province code only the 2 character version of the above is stored in agxholdbox.abrGXProvince drop down
        If mdicSLists.ContainsKey(genmSStatic.ProvinceCode) Then Return
        ' The key check above means only the first call builds this list, and later calls keep
        ' that same list object.
        Dim lstx As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.ProvinceCode, lstx)
        ' These are the same thirteen codes in the same order as InitProvince, but each label
        ' equals its code, so either label yields the bare abbreviation, for example ON rather
        ' than Ontario.
        lstx.Add(New agxListItemString("AB", "AB", "AB"))
        lstx.Add(New agxListItemString("BC", "BC", "BC"))
        lstx.Add(New agxListItemString("MB", "MB", "MB"))
        lstx.Add(New agxListItemString("NB", "NB", "NB"))
        lstx.Add(New agxListItemString("NL", "NL", "NL"))
        lstx.Add(New agxListItemString("NS", "NS", "NS"))
        lstx.Add(New agxListItemString("NT", "NT", "NT"))
        lstx.Add(New agxListItemString("NU", "NU", "NU"))
        lstx.Add(New agxListItemString("ON", "ON", "ON"))
        lstx.Add(New agxListItemString("PE", "PE", "PE"))
        lstx.Add(New agxListItemString("QC", "QC", "QC"))
        lstx.Add(New agxListItemString("SK", "SK", "SK"))
        lstx.Add(New agxListItemString("YT", "YT", "YT"))
    End Sub

    Private Shared Sub InitPSTBasis()
        'initializes the PST basis
        If mdicSLists.ContainsKey(genmSStatic.PSTBasis) Then mdicSLists.Remove(genmSStatic.PSTBasis)
        ' The earlier entry, if any, has already been removed, so the Add below cannot meet an
        ' existing key and each call stores a brand-new list. Code that still holds the previous
        ' list keeps its old items.
        Dim lstx As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.PSTBasis, lstx)
        ' There are two choices: A uses the amount alone, and T uses the amount plus GST. The
        ' |GST| marker is kept literally in both the English and French labels.
        lstx.Add(New agxListItemString("A", "Amount", "Montant"))
        lstx.Add(New agxListItemString("T", "Amount plus |GST|", "Montant plus |GST|"))
    End Sub

    Private Shared Sub InitPSTDetail()
        'initializes how the PST is recorded
        If mdicSLists.ContainsKey(genmSStatic.PSTDetail) Then mdicSLists.Remove(genmSStatic.PSTDetail)
        ' Like PSTBasis, this list is rebuilt on every call rather than kept from the first one.
        Dim lstx As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.PSTDetail, lstx)
        ' C folds the PST into the transaction's expense account, and S records it separately in a
        ' PST Paid account. The |PST| marker appears literally inside both labels.
        lstx.Add(New agxListItemString("C", "Combine |PST| with the transaction expense account", "Imputer la |PST| au compte de dépenses lié à la transaction"))
        lstx.Add(New agxListItemString("S", "Separate |PST| to the |PST| Paid account", "Saisir la |PST| dans un compte de |PST| payée"))
    End Sub

    ''' <summary>
    ''' Rebuilds the remittance type list on every call, removing any earlier entry first. G, S and
    ''' P cover GST, PST and payroll, and each item passes an empty third argument, so no French
    ''' label is supplied.
    ''' </summary>
    Private Shared Sub InitRemittanceType()
        If mdicSLists.ContainsKey(genmSStatic.RemittanceType) Then mdicSLists.Remove(genmSStatic.RemittanceType)
        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.RemittanceType, lst)
        lst.Add(New agxListItemString("G", "|GST|", ""))
        lst.Add(New agxListItemString("S", "|PST|", ""))
        lst.Add(New agxListItemString("P", "Payroll", ""))
    End Sub

    ''' <summary>
    ''' Registers three report layouts once: S for summary, A by account and E by enterprise. Later
    ''' calls stop at the key check and keep the first list.
    ''' </summary>
    Private Shared Sub InitReportOption()
        If mdicSLists.ContainsKey(genmSStatic.ReportOption) Then Return
        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.ReportOption, lst)
        lst.Add(New agxListItemString("S", "Summary", ""))
        lst.Add(New agxListItemString("A", "By Account", ""))
        lst.Add(New agxListItemString("E", "By Enterprise", ""))
    End Sub


    Private Shared Sub InitRetainVacation()
        'initializes the retain vacation dictionary used for paycheques
        If mdicSLists.ContainsKey(genmSStatic.RetainVacation) Then Return
        ' Built only once, since later calls return at the key check above.
        Dim lstx As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.RetainVacation, lstx)
        ' The code 0 is the digit character, not a number, and it sits beside the letters N and Y.
        ' N pays vacation pay on every cheque, while Y holds it for a separate vacation cheque.
        lstx.Add(New agxListItemString("0", "Don't pay vacation pay", "Ne pas payer les indemnités de vacances"))
        lstx.Add(New agxListItemString("N", "Pay vacation pay on every paycheque", "Payer indemnités de vacances à chaque chèque"))
        lstx.Add(New agxListItemString("Y", "Hold vacation pay for vacation paycheque", "Retenir indemnités de vacances pour chèque de vacances"))
    End Sub

    ''' <summary>
    ''' Holds the two-letter source codes for RL1BoxOSource, each with English and French wording.
    ''' CA to CC come first, followed by the R series in alphabetical order, ending with RZ for
    ''' amounts from more than one source.
    ''' </summary>
    Private Shared Sub InitRL1BoxOSource()
        If mdicSLists.ContainsKey(genmSStatic.RL1BoxOSource) Then Return
        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.RL1BoxOSource, lst)
        ' Entries are appended in sequence and a List keeps insertion order, so anything
        ' enumerating this list sees CA first and RZ last.
        lst.Add(New agxListItemString("CA", "Wage Earner Protection Program (WEPP) payments", "Prestations du programme de protection des salariés"))
        lst.Add(New agxListItemString("CB", "Tax-free savings account (TFSA)", "Compte d'épargne libre d'impôt (CELI)"))
        lst.Add(New agxListItemString("CC", "Payments to the beneficiary of a registered disability savings plan (RDSP)", "Sommes versées au bénéficiaire d'un REEI"))
        lst.Add(New agxListItemString("RA", "Payments received under a supplementary unemployment benefit plan", "Prestations supplémentaires de chômage"))
        lst.Add(New agxListItemString("RB", "Scholarships, bursaries, fellowships and prizes", "Bourses d'études ou récompenses"))
        lst.Add(New agxListItemString("RC", "Research grants", "Subventions de recherche"))
        lst.Add(New agxListItemString("RD", "Fees for services rendered", "Honoraires"))
        lst.Add(New agxListItemString("RG", "Labour adjustment benefits", "Prestations d'adaptation pour les travailleurs"))
        lst.Add(New agxListItemString("RH", "Labour adjustment benefits for older workers and income assistance payments", "Prestations d'adaptation pour les travailleurs âgés et allocations de complément de ressources"))
        lst.Add(New agxListItemString("RI", "Benefits paid under a program established pursuant to an agreement under section 5 of the Department of Fisheries and Oceans Act (Statutes of Canada)", "Prestations versées dans le cadre d'un programme établi selon une entente conclue en vertu de l'article 5 de la Loi sur le ministère des Pêches et des Océans (loi du Canada)"))
        lst.Add(New agxListItemString("RJ", "Retiring allowance (including an amount paid in respect of the loss of employment)", "Allocation de retraite (y compris une somme versée pour compenser la perte d'un emploi)"))
        lst.Add(New agxListItemString("RK", "Death benefit", "Prestation au décès"))
        lst.Add(New agxListItemString("RL", "Patronage dividends", "Ristournes"))
        lst.Add(New agxListItemString("RM", "Commissions paid to a self-employed person", "Commissions versées à un travailleur autonome"))
        lst.Add(New agxListItemString("RN", "Benefits paid under a wage loss replacement plan", "Prestations d'un régime d'assurance salaire"))
        lst.Add(New agxListItemString("RO", "Benefits received by a shareholder", "Avantage en tant qu'actionnaire"))
        lst.Add(New agxListItemString("RP", "Benefits received by a partner", "Avantage en tant qu'associé"))
        lst.Add(New agxListItemString("RQ", "Amounts allocated under a retirement compensation arrangement", "Convention de retraite"))
        lst.Add(New agxListItemString("RR", "Payments for services rendered in Québec by a person not resident in Canada", "Services rendus au Québec par une personne ne résidant pas au Canada"))
        lst.Add(New agxListItemString("RS", "Financial assistance", "Soutien financier"))
        lst.Add(New agxListItemString("RT", "Other indemnities paid by the employer as a result of an industrial accident", "Autres indemnités versées par l'employeur à la suite d'un accident du travail"))
        lst.Add(New agxListItemString("RU", "Amounts paid to the beneficiary under a registered education savings plan (RESP)", "Sommes versées au bénéficiaire d'un régime enregistré d'épargne-études (REEE)"))
        lst.Add(New agxListItemString("RV", "Amounts paid to a subscriber under a registered education savings plan (RESP)", "Sommes versées à un souscripteur d'un régime enregistré d'épargne-études (REEE)"))
        lst.Add(New agxListItemString("RX", "Incentive subsidy to the apprentices", "Subvention incitative aux apprentis"))
        lst.Add(New agxListItemString("RZ", "Amount derived from more than one source", "Revenus de nature différente"))
    End Sub

    ''' <summary>
    ''' The codes are the strings 1 to 3. Code 3 combines the cases of 1 and 2: filing for yourself
    ''' and on behalf of other filers.
    ''' </summary>
    Private Shared Sub InitRL1TransmitterType()
        If mdicSLists.ContainsKey(genmSStatic.RL1TransmitterType) Then Return
        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.RL1TransmitterType, lst)
        lst.Add(New agxListItemString("1", "For yourself", "Pour vous-même"))
        lst.Add(New agxListItemString("2", "On behalf of other filers", "Pour d'autres déclarants"))
        lst.Add(New agxListItemString("3", "For yourself and on behalf of other filers", "Pour vous-même et pour d'autres déclarants"))
    End Sub

    Private Shared Sub InitStarterCategory()
        'initializes the starter categories. I use the word starter since I don't seem to be able to figure out
        'what some of these things really mean
        If mdicSLists.ContainsKey(genmSStatic.StarterCategory) Then Return
        ' The single-letter codes are not in alphabetical order. For example, L Pulse follows B
        ' Oilseeds, and Z Sheep comes before H Trucking. Since the list keeps insertion order,
        ' enumeration yields this sequence rather than code order.
        Dim lstx As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.StarterCategory, lstx)
        lstx.Add(New agxListItemString("A", "Grains", "Céréales"))
        lstx.Add(New agxListItemString("B", "Oilseeds", "Oléagineux"))
        lstx.Add(New agxListItemString("L", "Pulse", "Légumineuses"))
        lstx.Add(New agxListItemString("C", "Cattle", "Bovins"))
        lstx.Add(New agxListItemString("D", "Poultry", "Poulets"))
        lstx.Add(New agxListItemString("E", "Swine", "Porcs"))
        lstx.Add(New agxListItemString("G", "Potato", "Pommes de terre"))
        lstx.Add(New agxListItemString("I", "Dairy", "Lait"))
        lstx.Add(New agxListItemString("Z", "Sheep", "Moutons"))
        lstx.Add(New agxListItemString("H", "Trucking", "Camionnage"))
        lstx.Add(New agxListItemString("K", "Specialty - Livestock", "Spécialité - Bétail"))
        lstx.Add(New agxListItemString("M", "Other Poultry", "Autre volaille"))
        lstx.Add(New agxListItemString("U", "Horse", "Cheval"))
        lstx.Add(New agxListItemString("R", "Greenhouse", "Serre"))
        lstx.Add(New agxListItemString("V", "Vegetable", "Légumes"))
        lstx.Add(New agxListItemString("S", "Berry", "Petits fruits"))
        lstx.Add(New agxListItemString("T", "Woodlot", "Terre à bois"))
        lstx.Add(New agxListItemString("W", "Winery", "Établissement vinicole"))
        lstx.Add(New agxListItemString("O", "Orchard", "Verger"))
        lstx.Add(New agxListItemString("N", "Market Garden", "Produits maraîchers"))
        lstx.Add(New agxListItemString("Y", "Vineyard", "Vignoble"))
        lstx.Add(New agxListItemString("J", "Tobacco", "Tabac"))
        lstx.Add(New agxListItemString("F", "Aquaculture", "Aquaculture"))
        lstx.Add(New agxListItemString("X", "Floral Greenhouse", "Serre florale"))
    End Sub

    Private Shared Sub InitStatementFormat()
        'initializes the statement format drop down
        If mdicSLists.ContainsKey(genmSStatic.StatementFormat) Then Return
        ' The codes are the strings 1, 2 and 3, and only English labels are given.
        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.StatementFormat, lst)
        lst.Add(New agxListItemString("1", "Blank", ""))
        lst.Add(New agxListItemString("2", "U11", ""))
        lst.Add(New agxListItemString("3", "U07", ""))
    End Sub

    ''' <summary>
    ''' The codes CM, OI, EL and NL used here also appear in the T1163SectionReport list, which adds
    ''' further codes such as QI and GM.
    ''' </summary>
    Private Shared Sub InitT1163SectionEdit()
        If mdicSLists.ContainsKey(genmSStatic.T1163SectionEdit) Then Return
        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.T1163SectionEdit, lst)
        lst.Add(New agxListItemString("CM", "Commodity Sales and Program Payments", "Ventes de produits et paiements relatifs aux programmes"))
        lst.Add(New agxListItemString("CM", "Commodity Purchases and Repayment of Program Benefits", "Achats de produits et remboursements de paiements provenant de programmes"))
        lst.Add(New agxListItemString("OI", "Other Farming Income", "Autres revenus agricoles"))
        lst.Add(New agxListItemString("EL", "Allowable Expenses", "Dépenses admissibles"))
        lst.Add(New agxListItemString("NL", "Non-allowable Expenses", "Dépenses non admissibles"))
    End Sub

    ''' <summary>
    ''' Starts with XX for Unknown and holds thirteen codes in all, with English labels only. It
    ''' contains every code used by the T1163SectionEdit list, plus report-only codes such as QI,
    ''' NE, FA, TX, SE and GM.
    ''' </summary>
    Private Shared Sub InitT1163SectionReport()
        If mdicSLists.ContainsKey(genmSStatic.T1163SectionReport) Then Return
        Dim lstx As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.T1163SectionReport, lstx)
        lstx.Add(New agxListItemString("XX", "Unknown", ""))
        lstx.Add(New agxListItemString("CM", "Commodity Preliminary", ""))
        lstx.Add(New agxListItemString("QI", "Qualifying Income", ""))
        lstx.Add(New agxListItemString("NI", "Non Qualifying Income", ""))
        lstx.Add(New agxListItemString("QE", "Qualifying Expense", ""))
        lstx.Add(New agxListItemString("NE", "Non Qualifying Expense", ""))
        lstx.Add(New agxListItemString("OI", "Other Income", ""))
        lstx.Add(New agxListItemString("EL", "Eligible Expense", ""))
        lstx.Add(New agxListItemString("NL", "NonEligible Expense", ""))
        lstx.Add(New agxListItemString("FA", "Farm Activity", ""))
        lstx.Add(New agxListItemString("TX", "Tax Return", ""))
        lstx.Add(New agxListItemString("SE", "Shareholder Equity", ""))
        lstx.Add(New agxListItemString("GM", "Gross Margin", ""))
    End Sub

    Private Shared Sub InitT1163AccountType()
        'the t1163 can have an income account or an expense account or an income/expense account
        'if it only has income and expense we need to keep the income or expense part on a separate account
        If mdicSLists.ContainsKey(genmSStatic.T1163AccountType) Then Return
        ' Built once, keyed by T1163AccountType.
        Dim lstx As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.T1163AccountType, lstx)
        ' IE is a two-letter code for accounts carrying both income and expense. Code that
        ' compares these codes must not assume they are a single character.
        lstx.Add(New agxListItemString("I", "Income", "Revenus"))
        lstx.Add(New agxListItemString("E", "Expense", "Dépenses"))
        lstx.Add(New agxListItemString("IE", "Income and Expense", "Revenus et dépenses"))
    End Sub

    Private Shared Sub InitT2042AccountType()
        If mdicSLists.ContainsKey(genmSStatic.T2042AccountType) Then Return
        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.T2042AccountType, lst)
        lst.Add(New agxListItemString("I", "Income", "Revenus"))
        lst.Add(New agxListItemString("E", "Expense", "Dépenses"))
    End Sub

    Private Shared Sub InitTaxesColumn()
        'when making a transaction the amount selected could be before or after the taxes
        'N = None, G = GST in the column amount, P = PST in the column amount, B = both
        If mdicSLists.ContainsKey(genmSStatic.TaxesColumn) Then mdicSLists.Remove(genmSStatic.TaxesColumn)
        ' Rebuilt on every call, like the PST lists.
        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.TaxesColumn, lst)
        ' The French labels repeat the |GST| and |PST| markers unchanged, and only N and B have
        ' French wording of their own.
        lst.Add(New agxListItemString("N", "None", "Aucune"))
        lst.Add(New agxListItemString("G", "|GST|", "|GST|"))
        lst.Add(New agxListItemString("P", "|PST|", "|PST|"))
        lst.Add(New agxListItemString("B", "Both", "Les deux taxes"))
    End Sub

    Private Shared Sub InitTaxesColumnTrans()
        'when making a transaction the amount selected could be before or after the taxes
        If mdicSLists.ContainsKey(genmSStatic.TaxesColumnTrans) Then mdicSLists.Remove(genmSStatic.TaxesColumnTrans)
        ' Rebuilt on every call. It extends the TaxesColumn codes B, N, G and P with T, A and U.
        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.TaxesColumnTrans, lst)
        ' Each English label starts with its code letter, but the French labels show their own
        ' letters, such as D for code B and M for code N. The visible French letter is therefore
        ' not the stored code, and only T and A keep the same letter in both languages.
        lst.Add(New agxListItemString("B", "B - Both taxes in amount", "D - Montant avec |GST| et |PST|"))
        lst.Add(New agxListItemString("N", "N - No Taxes (add |GST|/|PST|)", "M - Montant sans taxes (ajout de la |GST|/|PST|)"))
        lst.Add(New agxListItemString("G", "G - |GST| in amount (|PST| exempt)", "P - Montant avec |GST| (|PST| exclue)"))
        lst.Add(New agxListItemString("P", "P - |PST| in amount (add |GST|)", "V - Montant avec |PST| (ajout de la |GST|)"))
        lst.Add(New agxListItemString("T", "T - |GST| in amount (add |PST|)", "T - Montant avec |GST| (ajout de la |PST|)"))
        lst.Add(New agxListItemString("A", "A - Add |GST| (|PST| exempt)", "A - Ajout de la |GST| (|PST| exclue)"))
        ' U is registered with empty labels in both languages, so it can be matched by code but
        ' carries no text.
        lst.Add(New agxListItemString("U", "", ""))
    End Sub

    Private Shared Sub InitTaxUse()
        ' Built once. N, Y and Z answer whether a tax applies, with Z marking the zero-rated case
        ' as distinct from a plain No.
        If mdicSLists.ContainsKey(genmSStatic.TaxUse) Then Return
        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.TaxUse, lst)
        lst.Add(New agxListItemString("N", "No", "Non"))
        lst.Add(New agxListItemString("Y", "Yes", "Oui"))
        lst.Add(New agxListItemString("Z", "Zero rated", "Taux nul"))
    End Sub

    Private Shared Sub InitTransactionDetailType()
        'initializes the transaction detail type... Most of these are not used by GrandExt
        If mdicSLists.ContainsKey(genmSStatic.TransactionDetailType) Then mdicSLists.Remove(genmSStatic.TransactionDetailType)

        ' The list is declared as agxListItemString yet filled with clsGXTransactionDetailType
        ' items, which it accepts in place of plain items. Code reading an entry through this list
        ' sees it typed as agxListItemString.
        Dim lst As New List(Of agxListItemString)

        ' The earlier entry was removed above, so every call stores a fresh list under this key.
        mdicSLists.Add(genmSStatic.TransactionDetailType, lst)
        ' Each item takes nine arguments: the code, English and French labels, and a pair of short
        ' codes whose letters follow the English and French names (OB and SO here). These are
        ' followed by a string made from the letters W, D, R, P or B, a single-letter code, a
        ' genmContactType, and a final D, C or empty value.
        lst.Add(New clsGXTransactionDetailType("O", "Opening Balance", "Solde d'ouverture", "OB", "SO", "", "", genmContactType.None, ""))
        'NORMAL/SPLIT = These can be chosen in the select box of account types
        'No linked banking or contact information
        lst.Add(New clsGXTransactionDetailType("E", "Expense", "Dépenses", "EX", "DP", "WDRP", "E", genmContactType.None, "D"))
        lst.Add(New clsGXTransactionDetailType("I", "Income", "Revenus", "IN", "RV", "WDRP", "I", genmContactType.None, "C"))
        lst.Add(New clsGXTransactionDetailType("B", "Bank", "Banque", "BK", "BQ", "B", "B", genmContactType.None, "D"))
        lst.Add(New clsGXTransactionDetailType("V", "Inventory", "Stocks", "IV", "ST", "", "V", genmContactType.None, "D"))
        'capital assets for balance sheets
        lst.Add(New clsGXTransactionDetailType("C", "Capital Asset Purchase", "Achat d’une immobilisation", "C+", "I+", "WDP", "C", genmContactType.None, "D"))
        lst.Add(New clsGXTransactionDetailType("F", "Capital Asset Sale", "Vente d’une immobilisation", "C-", "I-", "WDRP", "C", genmContactType.None, "C"))
        ' Loan Payment has code N and Loan Addition has code L, yet both carry N as their sixth
        ' argument, so the first and sixth arguments are separate fields and must not be confused.
        lst.Add(New clsGXTransactionDetailType("N", "Loan Payment", "Paiement de prêt", "L-", "P-", "WDRP", "N", genmContactType.None, "D"))
        lst.Add(New clsGXTransactionDetailType("L", "Loan Addition", "Acquisition de prêt", "L+", "P+", "WDP", "N", genmContactType.None, "C"))
        lst.Add(New clsGXTransactionDetailType("A", "Asset Purchase", "Achat d'actif", "A+", "A+", "WDP", "A", genmContactType.None, "D"))
        lst.Add(New clsGXTransactionDetailType("K", "Asset Sale", "Vente d'actif ", "A-", "A-", "WDRP", "A", genmContactType.None, "C"))
        ' Equity is the only balance sheet entry limited to WD in the fifth argument.
        lst.Add(New clsGXTransactionDetailType("Q", "Equity", "Capitaux propres", "EQ", "CE", "WD", "Q", genmContactType.None, "C"))
        lst.Add(New clsGXTransactionDetailType("D", "Personal Draw", "Retrait personnel ", "PD", "RP", "WDRP", "D", genmContactType.None, "D"))
        lst.Add(New clsGXTransactionDetailType("S", "Personal Advance", "Avance personnelle", "PA", "AP", "WDRP", "P", genmContactType.None, "C"))

        ' The receivable and payable entries are the only ones given a contact type: Customer for
        ' G and H, and Supplier for X and Y. The charges leave the fifth argument empty, while the
        ' payments use WD.
        lst.Add(New clsGXTransactionDetailType("G", "Receivable Charge", "Montant à recevoir", "RC", "MR", "", "", genmContactType.Customer, "D"))
        lst.Add(New clsGXTransactionDetailType("H", "Receivable Payment", "Paiement à recevoir", "RP", "PR", "WD", "", genmContactType.Customer, "C"))
        lst.Add(New clsGXTransactionDetailType("X", "Payable Charge", "Montant à payer ", "PC", "MP", "", "", genmContactType.Supplier, "C"))
        lst.Add(New clsGXTransactionDetailType("Y", "Payable Payment", "Paiement exigible ", "PP", "PE", "WD", "", genmContactType.Supplier, "D"))


        'taxes which will automatically add to taxes payable or recoverable 
        'includes the federal and provincial versions of taxes
        lst.Add(New clsGXTransactionDetailType("T", "|GST| Paid", "|GST| versée", "GP", "TV", "", "A", genmContactType.None, "D"))
        lst.Add(New clsGXTransactionDetailType("U", "|GST| Collected", "|GST| recouvrée", "GC", "TR", "", "L", genmContactType.None, "C"))
        lst.Add(New clsGXTransactionDetailType("P", "|PST| Paid", "|PST| versée", "PS", "PS", "", "A", genmContactType.None, "D"))
        lst.Add(New clsGXTransactionDetailType("Z", "|PST| Collected", "|PST| recouvrée", "PR", "VR", "", "L", genmContactType.None, "C"))

        'general journal entries are more complicated because of mixed types
        lst.Add(New clsGXTransactionDetailType("J", "General Journal", "Journal général", "GJ", "JG", "", "", genmContactType.None, ""))
        ' Debt addition and payment both use WDP and L, and differ only in the last argument, C
        ' for the addition and D for the payment.
        lst.Add(New clsGXTransactionDetailType("M", "Debt (Liability) Addition", "Acquisition de dette - passif", "D+", "D+", "WDP", "L", genmContactType.None, "C"))
        lst.Add(New clsGXTransactionDetailType("W", "Debt (Liability) Payment", "Paiement de dette - passif", "D-", "D-", "WDP", "L", genmContactType.None, "D"))
        lst.Add(New clsGXTransactionDetailType("R", "Retained Earnings", "Bénéfices non répartis", "RE", "BN", "", "", genmContactType.None, ""))

        ' The credit card entries use the digit codes 1 to 3 and share R as their sixth argument.
        ' Entry 3 uses B as its fifth argument, the same value the Bank entry uses.
        lst.Add(New clsGXTransactionDetailType("1", "Credit Card Payment", "Paiement du solde d’une carte de crédit", "CP", "CP", "WD", "R", genmContactType.None, "D"))
        lst.Add(New clsGXTransactionDetailType("2", "Credit Card Advance", "Avance de fonds sur carte de crédit", "CA", "CA", "WD", "R", genmContactType.None, "C"))
        lst.Add(New clsGXTransactionDetailType("3", "Credit Card", "Carte de crédit", "CC", "CC", "B", "R", genmContactType.None, "D"))

    End Sub

    Private Shared Sub InitTransactionEditType()
        If mdicSLists.ContainsKey(genmSStatic.TransactionEditType) Then Return
        Dim lst As New List(Of agxListItemString)
        ' Five row kinds with English labels only. X marks old detail rows that are not editable.
        mdicSLists.Add(genmSStatic.TransactionEditType, lst)
        lst.Add(New agxListItemString("H", "Header", ""))
        lst.Add(New agxListItemString("M", "Main", ""))
        lst.Add(New agxListItemString("D", "Derived", ""))
        lst.Add(New agxListItemString("T", "Total", ""))
        lst.Add(New agxListItemString("X", "Old Detail not editable", ""))
    End Sub

    Private Shared Sub InitTransactionHistory()
        'initializes the transaction history
        If mdicSLists.ContainsKey(genmSStatic.TransactionHistory) Then Return
        ' Mixes filter words (Recent, All, Audit) with codes. The single letters W, D, I, B, P, R
        ' and E match codes in the TransactionType list below, and GJ and PS match codes in the
        ' TransactionScreen list.
        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.TransactionHistory, lst)
        lst.Add(New agxListItemString("Recent", "Recent", "Récentes"))
        lst.Add(New agxListItemString("All", "Show All", "Afficher toutes les transactions"))
        lst.Add(New agxListItemString("Audit", "By Audit Number", "Par numéro de vérification"))
        lst.Add(New agxListItemString("GJ", "General Journal", "Journal général"))
        lst.Add(New agxListItemString("PS", "Point Of Sale", "Point de vente"))
        lst.Add(New agxListItemString("W", "Withdrawal", "Retrait"))
        lst.Add(New agxListItemString("D", "Deposit", "Dépôt"))
        lst.Add(New agxListItemString("I", "Inventory Adjustment", "Rajustement des stocks"))
        lst.Add(New agxListItemString("B", "Bank Transfer", "Transfert bancaire"))
        lst.Add(New agxListItemString("P", "Payable Charge", "Montant à payer"))
        lst.Add(New agxListItemString("R", "Receivable Charge", "Montant à recevoir"))
        lst.Add(New agxListItemString("E", "Paycheque", "Chèque de paye"))
    End Sub

    Private Shared Sub InitTransactionScreen()
        'initializes the transaction screen
        If mdicSLists.ContainsKey(genmSStatic.TransactionScreen) Then Return
        ' EN, SY, IN, PR and RP have English labels only, while GJ and PS also carry French labels
        ' with the same wording as the history list.
        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.TransactionScreen, lst)
        lst.Add(New agxListItemString("EN", "Transaction", ""))
        lst.Add(New agxListItemString("SY", "System", ""))
        lst.Add(New agxListItemString("GJ", "General Journal", "Journal général"))
        lst.Add(New agxListItemString("PS", "Point Of Sale", "Point de vente"))
        lst.Add(New agxListItemString("IN", "Inventory Adjustment", ""))
        lst.Add(New agxListItemString("PR", "Payroll", ""))
        lst.Add(New agxListItemString("RP", "Payroll Remit", ""))
    End Sub

    Private Shared Sub InitTransactionType()
        'initializes the transaction type
        If mdicSLists.ContainsKey(genmSStatic.TransactionType) Then Return
        ' clsGXTransactionType items are stored in a list typed as agxListItemString, just as the
        ' detail types are, and this list is built only once.
        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.TransactionType, lst)
        ' Each item takes five arguments. The fourth is either empty or a code from the
        ' transaction detail list, such as B for Bank or V for Inventory, and the last is D, C or
        ' empty.
        lst.Add(New clsGXTransactionType("O", "Opening Balance", "Solde d'ouverture", "", "D"))

        lst.Add(New clsGXTransactionType("W", "Withdrawal", "Retrait", "B", "C"))
        lst.Add(New clsGXTransactionType("D", "Deposit", "Dépôt", "B", "D"))
        lst.Add(New clsGXTransactionType("I", "Inventory Adjustment", "Rajustement des stocks", "V", "D"))
        lst.Add(New clsGXTransactionType("B", "Bank Transfer", "Transfert bancaire", "B", "C"))
        ' Worked example: Payable Charge P points to detail code X. In the detail list, X is
        ' Payable Charge with contact type Supplier and last argument C, the same C given here.
        ' Likewise, R points to G, whose detail entry ends in D, matching the D here.
        lst.Add(New clsGXTransactionType("P", "Payable Charge", "Montant à payer", "X", "C"))
        lst.Add(New clsGXTransactionType("R", "Receivable Charge", "Montant à recevoir", "G", "D"))
        ' General Journal leaves both extra arguments empty, just as detail type J has no fifth,
        ' sixth or last value.
        lst.Add(New clsGXTransactionType("G", "General Journal", "Journal général", "", ""))
        lst.Add(New clsGXTransactionType("E", "Paycheque", "Chèque de paie", "B", "C"))
    End Sub

    Private Shared Sub InitVacationType()
        If mdicSLists.ContainsKey(genmSStatic.VacationType) Then Return
        Dim lstx As New List(Of agxListItemString)
        ' Built once. W and P choose whether vacation is measured in weeks or as a percent.
        mdicSLists.Add(genmSStatic.VacationType, lstx)
        lstx.Add(New agxListItemString("W", "Weeks", ""))
        lstx.Add(New agxListItemString("P", "Percent", ""))
    End Sub

    ''' <summary>
    ''' Keyed by the same two-letter codes as InitProvince, so the entry with code ON holds WSIB in
    ''' English and CSPAAT in French. Several codes share the English label WCB.
    ''' </summary>
    Private Shared Sub InitWCBName()
        If mdicSLists.ContainsKey(genmSStatic.WCBName) Then Return
        Dim lstx As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.WCBName, lstx)
        lstx.Add(New agxListItemString("AB", "WCB", "WCB"))
        lstx.Add(New agxListItemString("BC", "WorkSafeBC", "WorkSafeBC"))
        lstx.Add(New agxListItemString("MB", "WCB", "WCB"))
        lstx.Add(New agxListItemString("NB", "WorkSafeNB", "Travail Sécuritaire NB"))
        lstx.Add(New agxListItemString("NL", "WHSCC", "WHSCC"))
        ' NT comes before NS here, the reverse of their order in the province lists, so the two
        ' lists can be paired only by code, not by position.
        lstx.Add(New agxListItemString("NT", "WCB", "WCB"))
        lstx.Add(New agxListItemString("NS", "WCB", "WCB"))
        lstx.Add(New agxListItemString("NU", "WSCC", "CSIT"))
        lstx.Add(New agxListItemString("ON", "WSIB", "CSPAAT"))
        lstx.Add(New agxListItemString("PE", "WCB", "CAT"))
        lstx.Add(New agxListItemString("QC", "CSST", "CSST"))
        lstx.Add(New agxListItemString("SK", "WCB", "WCB"))
        lstx.Add(New agxListItemString("YT", "YWCHSB", "CSSTY"))
    End Sub

#End Region

End Class
End Namespace
