' Builds fixed bilingual lookup lists and stores each one in one of two shared dictionaries: lists
' with string codes go into mdicSLists under a genmSStatic key, and lists with integer codes go
' into mdicILists under a genmIStatic key. Each Init method creates an empty list, registers it
' under its key, and then fills that same list in place, so callers reading the dictionary later
' see the filled list. Every Init method except InitTransactionDetailType skips all work when its
' key is already present, so calling one again has no effect. Item order is insertion order.
Imports GARDENIA

Partial Friend Class mgrGXStatic

#Region "DP Lists declarations"
#End Region

#Region "DP Lists"
    ''' <summary>
    ''' Rebuilds the transaction detail type list on every call instead of only once. Its French
    ''' texts for codes "4" and "5" come from utlMsg.GetString, and its tax-related texts go through
    ''' StTax. Because the list is rebuilt each time, those texts are worked out again on each call.
    ''' </summary>
    Private Shared Sub InitTransactionDetailType()
        ' Removing the existing key first is what lets the Add below run on every call. Without
        ' the removal, a second call would add a key that is already present.
        If mdicSLists.ContainsKey(genmSStatic.TransactionDetailType) Then mdicSLists.Remove(genmSStatic.TransactionDetailType)
        ' The list is registered before it is filled. Because the dictionary holds a reference to
        ' this same List object, the rows added below become visible through the dictionary.
        Dim lresult As New List(Of AEListItemString)
        mdicSLists.Add(genmSStatic.TransactionDetailType, lresult)
        ' Arguments are positional: a one-character code, English text, French text, short English
        ' and French forms, a letter set, a single letter, a contact type, and "D", "C" or empty.
        ' The Expense row, for example, gives "E", "Expense"/"Dépenses", "EX"/"DP", "WDRP", "E",
        ' None and "D". The letters in the letter sets (W, D, R, P, B) also appear as codes in the
        ' TransactionType list. Each row is a clsGXTransactionDetailType but is stored as an
        ' AEListItemString.
        lresult.Add(New clsGXTransactionDetailType("O", "Opening Balance", "Solde d'ouverture", "OB", "SO", "", "", genmContactType.None, ""))
        lresult.Add(New clsGXTransactionDetailType("B", "Bank", "Banque", "BK", "BQ", "B", "B", genmContactType.None, "D"))
        ' Codes are not only letters: "1" through "5" are also used as codes, so code matching has
        ' to be done on strings and not on letters alone.
        lresult.Add(New clsGXTransactionDetailType("3", "Credit Card", "Carte de crédit", "CC", "CC", "B", "R", genmContactType.None, "D"))
        lresult.Add(New clsGXTransactionDetailType("E", "Expense", "Dépenses", "EX", "DP", "WDRP", "E", genmContactType.None, "D"))
        lresult.Add(New clsGXTransactionDetailType("I", "Income", "Revenus", "IN", "RV", "WDRP", "I", genmContactType.None, "C"))
        lresult.Add(New clsGXTransactionDetailType("V", "Inventory", "Stocks", "IV", "ST", "", "V", genmContactType.None, "D"))
        ' Purchase and sale rows share the same single letter but carry opposite final values.
        ' Here "C" with "D" is the purchase and "C" with "C" is the sale; the Asset rows use "A"
        ' in the same way.
        lresult.Add(New clsGXTransactionDetailType("C", "Capital Asset Purchase", "Achat d’une immobilisation", "C+", "I+", "WDP", "C", genmContactType.None, "D"))
        lresult.Add(New clsGXTransactionDetailType("F", "Capital Asset Sale", "Vente d’une immobilisation", "C-", "I-", "WDRP", "C", genmContactType.None, "C"))
        lresult.Add(New clsGXTransactionDetailType("A", "Asset Purchase", "Achat d'actif", "A+", "A+", "WDP", "A", genmContactType.None, "D"))
        lresult.Add(New clsGXTransactionDetailType("K", "Asset Sale", "Vente d'actif ", "A-", "A-", "WDRP", "A", genmContactType.None, "C"))
        ' Only these four rows name a contact type: the Receivable rows (G, H) use Customer and
        ' the Payable rows (X, Y) use Supplier. Every other row uses genmContactType.None.
        lresult.Add(New clsGXTransactionDetailType("G", "Receivable Charge", "Montant à recevoir", "RC", "MR", "", "", genmContactType.Customer, "D"))
        lresult.Add(New clsGXTransactionDetailType("H", "Receivable Payment", "Paiement à recevoir", "RP", "PR", "WD", "", genmContactType.Customer, "C"))
        lresult.Add(New clsGXTransactionDetailType("X", "Payable Charge", "Montant à payer ", "PC", "MP", "", "", genmContactType.Supplier, "C"))
        lresult.Add(New clsGXTransactionDetailType("Y", "Payable Payment", "Paiement exigible ", "PP", "PE", "WD", "", genmContactType.Supplier, "D"))
        lresult.Add(New clsGXTransactionDetailType("1", "Credit Card Payment", "Paiement du solde d’une carte de crédit", "CP", "CP", "WD", "R", genmContactType.None, "D"))
        lresult.Add(New clsGXTransactionDetailType("2", "Credit Card Advance", "Avance de fonds sur carte de crédit", "CA", "CA", "WD", "R", genmContactType.None, "C"))
        ' The French text for codes "4" and "5" comes from utlMsg.GetString, called with a numeric
        ' identifier and three empty strings. Their short forms are three characters long, unlike
        ' the two-character forms used elsewhere in the list.
        lresult.Add(New clsGXTransactionDetailType("4", "Create Credit", utlMsg.GetString(194790488, "", "", ""), "CN+", "NC+", "W", "", genmContactType.None, "D"))
        lresult.Add(New clsGXTransactionDetailType("5", "Apply Credit", utlMsg.GetString(1294517436, "", "", ""), "CN-", "NC-", "W", "", genmContactType.None, "C"))
        lresult.Add(New clsGXTransactionDetailType("N", "Loan Payment", "Paiement de prêt", "L-", "P-", "WDRP", "N", genmContactType.None, "D"))
        lresult.Add(New clsGXTransactionDetailType("L", "Loan Addition", "Acquisition de prêt", "L+", "P+", "WDP", "N", genmContactType.None, "C"))
        lresult.Add(New clsGXTransactionDetailType("M", "Debt Addition", "Acquisition de dette", "D+", "D+", "WDRP", "L", genmContactType.None, "C"))
        lresult.Add(New clsGXTransactionDetailType("W", "Debt Payment", "Paiement de dette", "D-", "D-", "WDP", "L", genmContactType.None, "D"))
        lresult.Add(New clsGXTransactionDetailType("D", "Personal Draw", "Retrait personnel ", "PD", "RP", "WDRP", "D", genmContactType.None, "D"))
        lresult.Add(New clsGXTransactionDetailType("S", "Personal Advance", "Avance personnelle", "PA", "AP", "WDRP", "P", genmContactType.None, "C"))
        lresult.Add(New clsGXTransactionDetailType("Q", "Equity", "Capitaux propres", "EQ", "CE", "WD", "Q", genmContactType.None, "C"))
        ' StTax receives a template with a pipe-delimited token, in both English and French. These
        ' four tax rows have an empty letter set and reuse the letters "A" and "L" that also
        ' appear on the Asset and Debt rows.
        lresult.Add(New clsGXTransactionDetailType("T", StTax("|GST| Paid"), StTax("|GST| versée"), "GP", "TV", "", "A", genmContactType.None, "D"))
        lresult.Add(New clsGXTransactionDetailType("U", StTax("|GST| Collected"), StTax("|GST| recouvrée"), "GC", "TR", "", "L", genmContactType.None, "C"))
        lresult.Add(New clsGXTransactionDetailType("P", StTax("|PST| Paid"), StTax("|PST| versée"), "PS", "PS", "", "A", genmContactType.None, "D"))
        lresult.Add(New clsGXTransactionDetailType("Z", StTax("|PST| Collected"), StTax("|PST| recouvrée"), "PR", "VR", "", "L", genmContactType.None, "C"))
        ' The last two rows, like Opening Balance, leave the letter set, the single letter and the
        ' final value empty.
        lresult.Add(New clsGXTransactionDetailType("J", "General Journal", "Journal général", "GJ", "JG", "", "", genmContactType.None, ""))
        lresult.Add(New clsGXTransactionDetailType("R", "Retained Earnings", "Bénéfices non répartis", "RE", "BN", "", "", genmContactType.None, ""))
    End Sub

    ''' <summary>
    ''' Registers the transaction edit types once. English text only; the French text is empty for
    ''' every entry.
    ''' </summary>
    Private Shared Sub InitTransactionEditType()
        ' The guard makes repeated calls do nothing once the key exists, so a list that was
        ' already filled is never added twice.
        If Not mdicSLists.ContainsKey(genmSStatic.TransactionEditType) Then
            Dim lresult As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.TransactionEditType, lresult)
            lresult.Add(New AEListItemString("H", "Header", ""))
            lresult.Add(New AEListItemString("M", "Main", ""))
            lresult.Add(New AEListItemString("D", "Derived", ""))
            lresult.Add(New AEListItemString("T", "Total", ""))
            lresult.Add(New AEListItemString("X", "Old Detail not editable", ""))
            lresult.Add(New AEListItemString("C", "Credit Note", ""))
        End If
    End Sub

    ''' <summary>
    ''' Registers the history filter options once. The first three codes ("All", "Recent", "Audit")
    ''' are multi-letter filter names. The single-letter codes after them match the codes in the
    ''' TransactionType list.
    ''' </summary>
    Private Shared Sub InitTransactionHistory()
        If Not mdicSLists.ContainsKey(genmSStatic.TransactionHistory) Then
            Dim lresult As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.TransactionHistory, lresult)
            lresult.Add(New AEListItemString("All", "Show All", "Afficher toutes les transactions"))
            lresult.Add(New AEListItemString("Recent", "Recent", "Récentes"))
            lresult.Add(New AEListItemString("Audit", "By Audit Number", "Par numéro de vérification"))
            ' Uses "GJ" and "PS" here, the same codes as in the TransactionScreen list. The
            ' TransactionType list uses "G" for the general journal instead.
            lresult.Add(New AEListItemString("GJ", "General Journal", "Journal général"))
            lresult.Add(New AEListItemString("PS", "Point Of Sale", "Point de vente"))
            lresult.Add(New AEListItemString("W", "Withdrawal", "Retrait"))
            lresult.Add(New AEListItemString("D", "Deposit", "Dépôt"))
            lresult.Add(New AEListItemString("I", "Inventory Adjustment", "Rajustement des stocks"))
            lresult.Add(New AEListItemString("B", "Bank Transfer", "Transfert bancaire"))
            lresult.Add(New AEListItemString("P", "Payable Charge", "Montant à payer"))
            lresult.Add(New AEListItemString("R", "Receivable Charge", "Montant à recevoir"))
            lresult.Add(New AEListItemString("E", "Paycheque", "Chèque de paye"))
        End If
    End Sub

    ''' <summary>
    ''' Registers two-letter screen codes once. Only "GJ" and "PS" carry French text; the other
    ''' entries leave it empty.
    ''' </summary>
    Private Shared Sub InitTransactionScreen()
        If Not mdicSLists.ContainsKey(genmSStatic.TransactionScreen) Then
            Dim lresult As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.TransactionScreen, lresult)
            lresult.Add(New AEListItemString("EN", "Transaction", ""))
            lresult.Add(New AEListItemString("SY", "System", ""))
            lresult.Add(New AEListItemString("GJ", "General Journal", "Journal général"))
            lresult.Add(New AEListItemString("PS", "Point Of Sale", "Point de vente"))
            lresult.Add(New AEListItemString("IN", "Inventory Adjustment", ""))
            lresult.Add(New AEListItemString("PR", "Payroll", ""))
            lresult.Add(New AEListItemString("RP", "Payroll Remit", ""))
        End If
    End Sub

    ''' <summary>
    ''' Registers the top-level transaction types once.
    ''' </summary>
    Private Shared Sub InitTransactionType()
        If Not mdicSLists.ContainsKey(genmSStatic.TransactionType) Then
            Dim lresult As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.TransactionType, lresult)
            ' Each row gives a code, English and French text, a code from the
            ' TransactionDetailType list, and "D" or "C". For example, "P" (Payable Charge) links
            ' to detail code "X" with "C", and "R" links to "G" with "D". Opening Balance and
            ' General Journal leave the linked code empty, and General Journal also leaves the
            ' final value empty.
            lresult.Add(New clsGXTransactionType("O", "Opening Balance", "Solde d'ouverture", "", "D"))
            ' Withdrawal, Bank Transfer and Paycheque all link to detail code "B" with "C", while
            ' Deposit links to "B" with "D".
            lresult.Add(New clsGXTransactionType("W", "Withdrawal", "Retrait", "B", "C"))
            lresult.Add(New clsGXTransactionType("D", "Deposit", "Dépôt", "B", "D"))
            lresult.Add(New clsGXTransactionType("I", "Inventory Adjustment", "Rajustement des stocks", "V", "D"))
            lresult.Add(New clsGXTransactionType("B", "Bank Transfer", "Transfert bancaire", "B", "C"))
            lresult.Add(New clsGXTransactionType("P", "Payable Charge", "Montant à payer", "X", "C"))
            lresult.Add(New clsGXTransactionType("R", "Receivable Charge", "Montant à recevoir", "G", "D"))
            lresult.Add(New clsGXTransactionType("G", "General Journal", "Journal général", "", ""))
            lresult.Add(New clsGXTransactionType("E", "Paycheque", "Chèque de paie", "B", "C"))
        End If
    End Sub

    ''' <summary>
    ''' Registers the two vacation types once. English text only.
    ''' </summary>
    Private Shared Sub InitVacationType()
        If Not mdicSLists.ContainsKey(genmSStatic.VacationType) Then
            Dim lresult As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.VacationType, lresult)
            lresult.Add(New AEListItemString("W", "Weeks", ""))
            lresult.Add(New AEListItemString("P", "Percent", ""))
        End If
    End Sub

    ''' <summary>
    ''' Registers one name per two-letter region code. Several codes share the same display text
    ''' ("WCB"), so the text alone cannot identify the region; the code must be used for lookups.
    ''' </summary>
    Private Shared Sub InitWCBName()
        If Not mdicSLists.ContainsKey(genmSStatic.WCBName) Then
            Dim lresult As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.WCBName, lresult)
            ' Where the name has no separate French form, the same text is given in both language
            ' slots.
            lresult.Add(New AEListItemString("AB", "WCB", "WCB"))
            lresult.Add(New AEListItemString("BC", "WorkSafeBC", "WorkSafeBC"))
            lresult.Add(New AEListItemString("MB", "WCB", "WCB"))
            lresult.Add(New AEListItemString("NB", "WorkSafeNB", "Travail Sécuritaire NB"))
            lresult.Add(New AEListItemString("NL", "WHSCC", "WHSCC"))
            lresult.Add(New AEListItemString("NT", "WCB", "WCB"))
            lresult.Add(New AEListItemString("NS", "WCB", "WCB"))
            lresult.Add(New AEListItemString("NU", "WSCC", "CSIT"))
            lresult.Add(New AEListItemString("ON", "WSIB", "CSPAAT"))
            lresult.Add(New AEListItemString("PE", "WCB", "CAT"))
            lresult.Add(New AEListItemString("QC", "CSST", "CSST"))
            lresult.Add(New AEListItemString("SK", "WCB", "WCB"))
            lresult.Add(New AEListItemString("YT", "YWCHSB", "CSSTY"))
        End If
    End Sub

    ''' <summary>
    ''' Registers the yes/no choice once, with codes "Y" and "N".
    ''' </summary>
    Private Shared Sub InitYesNo()
        If Not mdicSLists.ContainsKey(genmSStatic.YesNo) Then
            Dim lresult As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.YesNo, lresult)
            lresult.Add(New AEListItemString("Y", "Yes", "Oui"))
            lresult.Add(New AEListItemString("N", "No", "Non"))
        End If
    End Sub

    ''' <summary>
    ''' Registers the T4Box45 choices once. The codes are the strings "1" to "5", not integers,
    ''' which is why this list lives among the string lists.
    ''' </summary>
    Private Shared Sub InitT4Box45()
        If Not mdicSLists.ContainsKey(genmSStatic.T4Box45) Then
            Dim lresult As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.T4Box45, lresult)
            ' The display text repeats the code as a prefix, for example "1 - Not eligible" for
            ' code "1".
            lresult.Add(New AEListItemString("1", "1 - Not eligible", "1 - Non admissible"))
            lresult.Add(New AEListItemString("2", "2 - Payee only", "2 - Bénéficiaire"))
            lresult.Add(New AEListItemString("3", "3 - Payee, spouse and dependent children", "3 - Bénéficiaire, conjoint et enfants à charge"))
            lresult.Add(New AEListItemString("4", "4 - Payee and their spouse", "4 - Bénéficiaire et son conjoint"))
            lresult.Add(New AEListItemString("5", "5 - Payee and their dependent children", "5 - Bénéficiaire et ses enfants à charge"))
        End If
    End Sub

    ''' <summary>
    ''' Registers a single T4Box29 choice with code "15".
    ''' </summary>
    Private Shared Sub InitT4Box29()
        If Not mdicSLists.ContainsKey(genmSStatic.T4Box29) Then
            Dim lresult As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.T4Box29, lresult)
            lresult.Add(New AEListItemString("15", "15 – Seasonal Agricultural Workers Program", "15 - Programme des travailleurs agricoles saisonniers"))
        End If
    End Sub

    ''' <summary>
    ''' The integer lists start here. They are keyed by genmIStatic values and hold
    ''' AEListItemInteger rows in mdicILists, separate from the string lists.
    ''' </summary>
    Private Shared Sub InitAccountCategory()
        If Not mdicILists.ContainsKey(genmIStatic.AccountCategory) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.AccountCategory, lresult)
            ' Categories are numbered 1 to 5 in the order given.
            lresult.Add(New AEListItemInteger(1, "Assets", "Actif"))
            lresult.Add(New AEListItemInteger(2, "Liabilities", "Passif"))
            lresult.Add(New AEListItemInteger(3, "Equity", "Cap propres"))
            lresult.Add(New AEListItemInteger(4, "Income", "Revenu"))
            lresult.Add(New AEListItemInteger(5, "Expense", "Dépenses"))
        End If
    End Sub

    ''' <summary>
    ''' Registers account list types 1 to 6 once. Each text names a feature group followed by a
    ''' category, in both languages.
    ''' </summary>
    Private Shared Sub InitAccountListType()
        If Not mdicILists.ContainsKey(genmIStatic.AccountListType) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.AccountListType, lresult)
            lresult.Add(New AEListItemInteger(1, "Financial Ratios - Current Assets", "Ratios financiers - Actif à court terme"))
            lresult.Add(New AEListItemInteger(2, "Financial Ratios - Current Liabilities", "Ratios financiers - Passif à court terme"))
            lresult.Add(New AEListItemInteger(3, "Financial Ratios - Cash Equivalents", "Ratios financiers - Trésorerie"))
            lresult.Add(New AEListItemInteger(4, "Production Unit Costing - Income", "Coût par unité de production - Revenu"))
            lresult.Add(New AEListItemInteger(5, "Production Unit Costing - Expense", "Coût par unité de production - Dépense"))
            lresult.Add(New AEListItemInteger(6, "Average Sale Price - Income", "Prix de vente moyen - Revenu"))
        End If
    End Sub

    ''' <summary>
    ''' Registers search types 0 to 16 once, with empty English and French text. The text must
    ''' therefore be supplied elsewhere, or the entries are used only for their values.
    ''' </summary>
    Private Shared Sub InitAccountSearchType()
        If Not mdicILists.ContainsKey(genmIStatic.AccountSearchType) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.AccountSearchType, lresult)
            lresult.Add(New AEListItemInteger(0, "", ""))
            lresult.Add(New AEListItemInteger(1, "", ""))
            lresult.Add(New AEListItemInteger(2, "", ""))
            lresult.Add(New AEListItemInteger(3, "", ""))
            lresult.Add(New AEListItemInteger(4, "", ""))
            lresult.Add(New AEListItemInteger(5, "", ""))
            lresult.Add(New AEListItemInteger(6, "", ""))
            lresult.Add(New AEListItemInteger(7, "", ""))
            lresult.Add(New AEListItemInteger(8, "", ""))
            lresult.Add(New AEListItemInteger(9, "", ""))
            lresult.Add(New AEListItemInteger(10, "", ""))
            lresult.Add(New AEListItemInteger(11, "", ""))
            lresult.Add(New AEListItemInteger(12, "", ""))
            lresult.Add(New AEListItemInteger(13, "", ""))
            lresult.Add(New AEListItemInteger(14, "", ""))
            ' Value 16 is inserted before 15, so anything that walks the list in order sees 16
            ' first.
            lresult.Add(New AEListItemInteger(16, "", ""))
            lresult.Add(New AEListItemInteger(15, "", ""))
        End If
    End Sub

    ''' <summary>
    ''' Registers three activation modes, 1 to 3, once. English text only.
    ''' </summary>
    Private Shared Sub InitActivationMode()
        If Not mdicILists.ContainsKey(genmIStatic.ActivationMode) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.ActivationMode, lresult)
            lresult.Add(New AEListItemInteger(1, "Not Activated", ""))
            lresult.Add(New AEListItemInteger(2, "Activated Client Mode", ""))
            lresult.Add(New AEListItemInteger(3, "Activated Accountant Mode", ""))
        End If
    End Sub

    ''' <summary>
    ''' Theme values are 100 and 200, not small sequential numbers.
    ''' </summary>
    Private Shared Sub InitActivationTheme()
        If Not mdicILists.ContainsKey(genmIStatic.ActivationTheme) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.ActivationTheme, lresult)
            lresult.Add(New AEListItemInteger(100, "Client", "Client"))
            lresult.Add(New AEListItemInteger(200, "Accountant", "Comptable"))
        End If
    End Sub

    ''' <summary>
    ''' Registers Active (1) and Inactive (2) once.
    ''' </summary>
    Private Shared Sub InitActiveStatus()
        If Not mdicILists.ContainsKey(genmIStatic.ActiveStatus) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.ActiveStatus, lresult)
            lresult.Add(New AEListItemInteger(1, "Active", "Actif"))
            lresult.Add(New AEListItemInteger(2, "Inactive", "Inactif"))
        End If
    End Sub

    ''' <summary>
    ''' Registers four commodity types, 1 to 4, once.
    ''' </summary>
    Private Shared Sub InitAgriStabilityCommodityType()
        If Not mdicILists.ContainsKey(genmIStatic.AgriStabilityCommodityType) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.AgriStabilityCommodityType, lresult)
            lresult.Add(New AEListItemInteger(1, "Crop", "Culture"))
            lresult.Add(New AEListItemInteger(2, "Inputs", "Intrant"))
            lresult.Add(New AEListItemInteger(3, "Livestock", "Bétail"))
            lresult.Add(New AEListItemInteger(4, "Perishable", "Produit périssable"))
        End If
    End Sub

    ''' <summary>
    ''' Registers application modes 1 to 3 once. English text only.
    ''' </summary>
    Private Shared Sub InitApplicationMode()
        If Not mdicILists.ContainsKey(genmIStatic.ApplicationMode) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.ApplicationMode, lresult)
            lresult.Add(New AEListItemInteger(1, "Client", ""))
            lresult.Add(New AEListItemInteger(2, "Client Dividing Date Is Set", ""))
            lresult.Add(New AEListItemInteger(3, "Accountant", ""))
        End If
    End Sub

    ''' <summary>
    ''' Registers Receivables (1) and Payables (2) once. English text only.
    ''' </summary>
    Private Shared Sub InitARAPType()
        If Not mdicILists.ContainsKey(genmIStatic.ARAPType) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.ARAPType, lresult)
            lresult.Add(New AEListItemInteger(1, "Receivables", ""))
            lresult.Add(New AEListItemInteger(2, "Payables", ""))
        End If
    End Sub

    ''' <summary>
    ''' Registers the budget column choices, 1 and 2, once.
    ''' </summary>
    Private Shared Sub InitBudgetShowColumn()
        If Not mdicILists.ContainsKey(genmIStatic.BudgetShowColumn) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.BudgetShowColumn, lresult)
            lresult.Add(New AEListItemInteger(1, "Difference", "Différence"))
            lresult.Add(New AEListItemInteger(2, "Progress", "Progrès"))
        End If
    End Sub

    ''' <summary>
    ''' Registers budget types 1 to 3 once.
    ''' </summary>
    Private Shared Sub InitBudgetType()
        If Not mdicILists.ContainsKey(genmIStatic.BudgetType) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.BudgetType, lresult)
            lresult.Add(New AEListItemInteger(1, "Monthly", "Mensuel fixe"))
            lresult.Add(New AEListItemInteger(2, "Monthly Variable", "Mensuel variable"))
            lresult.Add(New AEListItemInteger(3, "Yearly", "Annuel"))
        End If
    End Sub

    ''' <summary>
    ''' Registers link entries once. English text only. Values run from 0 to 19, with no entry for
    ''' 17.
    ''' </summary>
    Private Shared Sub InitCeresLinks()
        If Not mdicILists.ContainsKey(genmIStatic.CeresLinks) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.CeresLinks, lresult)
            ' Values 0 and 1 carry the same text, so a lookup by text cannot tell them apart.
            lresult.Add(New AEListItemInteger(0, "Analyst help contents", ""))
            lresult.Add(New AEListItemInteger(1, "Analyst help contents", ""))
            lresult.Add(New AEListItemInteger(2, "Analyst help search", ""))
            lresult.Add(New AEListItemInteger(3, "Analyst community forums", ""))
            lresult.Add(New AEListItemInteger(4, "Analyst support", ""))
            lresult.Add(New AEListItemInteger(5, "CRA capital cost allowances", ""))
            lresult.Add(New AEListItemInteger(6, "Conversion to 2013 help", ""))
            lresult.Add(New AEListItemInteger(7, "Loan calculators", ""))
            lresult.Add(New AEListItemInteger(8, "Apple store page", ""))
            lresult.Add(New AEListItemInteger(9, "Google store page", ""))
            lresult.Add(New AEListItemInteger(10, "Mobile sync help", ""))
            lresult.Add(New AEListItemInteger(11, "TD-1 forms", ""))
            lresult.Add(New AEListItemInteger(12, "RL-1 upload", ""))
            lresult.Add(New AEListItemInteger(13, "T4 upload", ""))
            lresult.Add(New AEListItemInteger(14, "ROE information", ""))
            lresult.Add(New AEListItemInteger(15, "Purchase cheques", ""))
            lresult.Add(New AEListItemInteger(16, "What's New", ""))
            lresult.Add(New AEListItemInteger(18, "Partner Program Resource Centre", ""))
            lresult.Add(New AEListItemInteger(19, "RL-1 Worksheet B", ""))
        End If
    End Sub

    ''' <summary>
    ''' Registers the two calculation types once: 1 is shown as "$" and 2 as "%" in both languages.
    ''' </summary>
    Private Shared Sub InitDeductionCalculationType()
        If Not mdicILists.ContainsKey(genmIStatic.DeductionCalculationType) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.DeductionCalculationType, lresult)
            lresult.Add(New AEListItemInteger(1, "$", "$"))
            lresult.Add(New AEListItemInteger(2, "%", "%"))
        End If
    End Sub

    ''' <summary>
    ''' Registers contact statuses 1 to 3 once. English text only. Value 3 is a balance condition
    ''' listed alongside Active and Inactive.
    ''' </summary>
    Private Shared Sub InitContactStatus()
        If Not mdicILists.ContainsKey(genmIStatic.ContactStatus) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.ContactStatus, lresult)
            lresult.Add(New AEListItemInteger(1, "Active", ""))
            lresult.Add(New AEListItemInteger(2, "Inactive", ""))
            lresult.Add(New AEListItemInteger(3, "HasNonZeroBalance", ""))
        End If
    End Sub

    ''' <summary>
    ''' Registers contact types 1 to 3 once.
    ''' </summary>
    Private Shared Sub InitContactType()
        If Not mdicILists.ContainsKey(genmIStatic.ContactType) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.ContactType, lresult)
            lresult.Add(New AEListItemInteger(1, "Customer", "Client"))
            lresult.Add(New AEListItemInteger(2, "Supplier", "Fournisseur"))
            lresult.Add(New AEListItemInteger(3, "Personal", "Personnel"))
        End If
    End Sub

    ''' <summary>
    ''' Registers the two date types, 1 and 2, once.
    ''' </summary>
    Private Shared Sub InitDateType()
        If Not mdicILists.ContainsKey(genmIStatic.DateType) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.DateType, lresult)
            lresult.Add(New AEListItemInteger(1, "Period", "Période"))
            lresult.Add(New AEListItemInteger(2, "As at date", "En date du"))
        End If
    End Sub

    ''' <summary>
    ''' Registers the two default-date options, 1 and 2, once.
    ''' </summary>
    Private Shared Sub InitDefaultDate()
        If Not mdicILists.ContainsKey(genmIStatic.DefaultDate) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.DefaultDate, lresult)
            lresult.Add(New AEListItemInteger(1, "Use today's date", "Utilisez la date d'aujourd'hui"))
            lresult.Add(New AEListItemInteger(2, "Use the last date entered", "Utilisez la plus récente date de saisie"))
        End If
    End Sub

    ''' <summary>
    ''' Registers two sentinel values once: -1 shown as "&lt;All&gt;" and 0 shown as "&lt;None&gt;".
    ''' </summary>
    Private Shared Sub InitDropDownResult()
        If Not mdicILists.ContainsKey(genmIStatic.DropDownResult) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.DropDownResult, lresult)
            lresult.Add(New AEListItemInteger(-1, "<All>", "<Tout>"))
            lresult.Add(New AEListItemInteger(0, "<None>", "<Aucun>"))
        End If
    End Sub

    ''' <summary>
    ''' Registers enterprise list types once. Only values 1 and 3 are present; no entry carries 2.
    ''' </summary>
    Private Shared Sub InitEnterpriseListType()
        If Not mdicILists.ContainsKey(genmIStatic.EnterpriseListType) Then
            Dim lresult As New List(Of AEListItemInteger)
            mdicILists.Add(genmIStatic.EnterpriseListType, lresult)
            lresult.Add(New AEListItemInteger(1, "Production Unit Costing", "Coût par unité de production"))
            lresult.Add(New AEListItemInteger(3, "Efficiency Measures", "Mesures de l'efficience"))
        End If
    End Sub

#End Region

End Class
