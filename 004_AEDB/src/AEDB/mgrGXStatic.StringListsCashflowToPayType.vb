' Builds fixed lookup lists of coded choices, each with English and French text, and caches every
' list in the shared mdicSLists table under a genmSStatic key. Each Init routine has the same
' shape: it returns at once if its key is already present; otherwise it creates an empty list,
' registers it, and appends entries in display order. Most entries are plain agxListItemString
' items built from a code, an English caption and a French caption. Some lists hold derived items,
' such as clsGXCashflowSection or clsGXChequeDateFormat, which carry extra fields. The routines
' are Private Shared, so only code inside mgrGXStatic can call them, and each needs to run only
' once before its list is read.
Namespace AEDB
    Partial Class mgrGXStatic
        '**************************************************************************************************
        'mdicSLists Dictionary
        '**************************************************************************************************
        '**************************************************************************************************
        Private Shared Sub InitCashflowSection()
            ' The key check makes the routine idempotent: a second call leaves the cached list
            ' untouched, instead of registering the key again or appending a duplicate set of
            ' sections.
            If mdicSLists.ContainsKey(genmSStatic.CashflowSection) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            ' The list is registered before it is filled; because a List is a reference type, the
            ' entries appended afterwards are still reached through the table entry. If a
            ' constructor below threw, the key would already be present with only the entries
            ' added so far, and later calls would return early through the guard.
            mdicSLists.Add(genmSStatic.CashflowSection, lst)

            'Cash in
            lst.Add(New clsGXCashflowSection("A", True, False, False, "N", "", 0, "CASH INFLOW", "ENCAISSEMENT"))
            ' B, J, T and V all use False, False, True with "N". Among them, B alone carries a
            ' non-empty code ("B") and a 1 in the next argument; the other three have an empty
            ' code and 0.
            lst.Add(New clsGXCashflowSection("B", False, False, True, "N", "B", 1, "BEGINNING CASH ON HAND", "ENCAISSE D'OUVERTURE"))
            lst.Add(New clsGXCashflowSection("C", True, True, True, "C-D", "I", 1, "{0}INCOME", "{0}REVENUS"))
            ' The single-letter fifth argument pairs each inflow row with an outflow row: "A" is
            ' on D and N, "C" on E and O, "N" on F and P, "L" on G and Q, and "Q" on H and R. In
            ' each pair, the inflow side has "C" as the fourth argument and the outflow side has
            ' "D".
            lst.Add(New clsGXCashflowSection("D", True, True, True, "C", "A", 1, "{0}GENERAL ASSET SALES", "{0}VENTES D'ACTIF GÉNÉRAL"))
            lst.Add(New clsGXCashflowSection("E", True, True, True, "C", "C", 1, "{0}CAPITAL ASSET SALES", "{0}VENTES D'IMMOBILISATIONS"))
            lst.Add(New clsGXCashflowSection("F", True, True, True, "C", "N", 1, "{0}LOAN ADDITIONS", "{0}ACQUISITIONS DE PRÊTS"))
            lst.Add(New clsGXCashflowSection("G", True, True, True, "C", "L", 1, "{0}DEBT LIABILITY INCREASE", "{0}AUGMENTATION DES DETTES"))
            lst.Add(New clsGXCashflowSection("H", True, True, True, "C", "Q", 1, "{0}EQUITY INFLOW", "{0}APPORT DE CAPITAUX D'ENTREPRISE"))
            lst.Add(New clsGXCashflowSection("I", True, True, True, "C-D", "P", 1, "{0}PERSONAL ADVANCES", "{0}AVANCES PERSONNELLES"))
            ' J repeats the caption of A with {0} in front, and T repeats the caption of L
            ' exactly. Looking a row up by caption is therefore ambiguous; only the key letter is
            ' distinct for every row.
            lst.Add(New clsGXCashflowSection("J", False, False, True, "N", "", 0, "{0}CASH INFLOW", "{0}ENCAISSEMENT"))
            lst.Add(New clsGXCashflowSection("K", True, False, False, "N", "", 0, "", ""))

            'Cash out
            lst.Add(New clsGXCashflowSection("L", True, False, False, "N", "", 0, "{0}CASH OUTFLOW", "{0}DÉCAISSEMENT"))
            lst.Add(New clsGXCashflowSection("M", True, True, True, "D-C", "E", 1, "{0}EXPENSES", "{0}DÉPENSES"))
            lst.Add(New clsGXCashflowSection("N", True, True, True, "D", "A", 1, "{0}GENERAL ASSET PURCHASES", "{0}ACHATS D'ACTIF GÉNÉRAL"))
            lst.Add(New clsGXCashflowSection("O", True, True, True, "D", "C", 1, "{0}CAPITAL ASSET PURCHASES", "{0}ACHATS D'IMMOBILISATIONS"))
            lst.Add(New clsGXCashflowSection("P", True, True, True, "D", "N", 1, "{0}LOAN PAYMENTS", "{0}PAIEMENTS DES PRÊTS"))
            lst.Add(New clsGXCashflowSection("Q", True, True, True, "D", "L", 1, "{0}DEBT LIABILITY DECREASES", "{0}DIMINUTION DES DETTES"))
            lst.Add(New clsGXCashflowSection("R", True, True, True, "D", "Q", 1, "{0}EQUITY OUTFLOW", "{0}SORTIE DE CAPITAUX D'ENTREPRISE"))
            lst.Add(New clsGXCashflowSection("S", True, True, True, "D-C", "D", 1, "{0}PERSONAL DRAWINGS", "{0}RETRAITS PERSONNELS"))
            lst.Add(New clsGXCashflowSection("T", False, False, True, "N", "", 0, "{0}CASH OUTFLOW", "{0}DÉCAISSEMENT"))
            lst.Add(New clsGXCashflowSection("U", True, False, False, "N", "", 0, "", ""))

            'Final
            lst.Add(New clsGXCashflowSection("V", False, False, True, "N", "", 0, "ENDING CASH ON HAND", "ENCAISSE DE CLÔTURE"))
            lst.Add(New clsGXCashflowSection("W", True, False, False, "N", "", 0, "", ""))
            lst.Add(New clsGXCashflowSection("X", True, True, True, "N", "", 0, "{0}INVENTORY", "{0}STOCKS"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitChartTypeOption()
            If mdicSLists.ContainsKey(genmSStatic.ChartTypeOption) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.ChartTypeOption, lst)

            ' Keys are the strings "1" and "2", so matching a stored setting against them is a
            ' string comparison; an integer setting has to be converted to text first.
            lst.Add(New agxListItemString("1", "Line Chart", "Diagramme linéaire"))
            lst.Add(New agxListItemString("2", "Bar Chart", "Diagramme à barres"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitChequeDateFormat()
            If mdicSLists.ContainsKey(genmSStatic.ChequeDateFormat) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.ChequeDateFormat, lst)

            'Computer format
            lst.Add(New clsGXChequeDateFormat("A", "C", "MMddyyyy", "MMDDYYYY", "MMJJAAAA"))
            lst.Add(New clsGXChequeDateFormat("B", "C", "ddMMyyyy", "DDMMYYYY", "JJMMAAAA"))
            lst.Add(New clsGXChequeDateFormat("C", "C", "yyyyMMdd", "YYYYMMDD", "AAAAMMJJ"))

            'Statio format
            lst.Add(New clsGXChequeDateFormat("D", "S", "dd/MM/yyyy", "DD/MM/YYYY", "JJ/MM/AAAA"))
            lst.Add(New clsGXChequeDateFormat("E", "S", "MM/dd/yyyy", "MM/DD/YYYY", "MM/JJ/AAAA"))
            ' "MMMM" produces the full month name in the formatting culture, so this pattern's
            ' output depends on culture, unlike the purely numeric patterns above it.
            lst.Add(New clsGXChequeDateFormat("F", "S", "MMMM dd, yyyy", "MMMM DD, YYYY", "JJ MMMM YYYY"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitChequePaperType()
            If mdicSLists.ContainsKey(genmSStatic.ChequePaperType) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.ChequePaperType, lst)

            'Feed type
            lst.Add(New clsGXChequePaperType("SCS", "Sheet feed (stub, cheque, stub)", "Alimentation en feuilles (talon, chèque, talon)", "Stub [3.5""], cheque [3.5""], stub [4""]", "Talon [3,5""], chèque [3,5""], talon [4""]"))
            lst.Add(New clsGXChequePaperType("CSS", "Sheet feed (cheque, stub, stub)", "Alimentation en feuilles (chèque, talon, talon)", "Cheque [3.5""], stub [3.5""], stub [4""]", "Chèque [3,5""], talon [3,5""], talon [4""]"))
            ' The continuous-feed layouts have two parts of 3.5 inches each, while both sheet-feed
            ' layouts add a third, 4-inch stub.
            lst.Add(New clsGXChequePaperType("CS", "Continuous feed (cheque, stub)", "Alimentation continue (chèque, talon)", "Cheque [3.5""], stub [3.5""]", "Chèque [3,5""], talon [3,5""]"))
            lst.Add(New clsGXChequePaperType("SC", "Continuous feed (stub, cheque)", "Alimentation continue (talon, chèque)", "Stub [3.5""], cheque [3.5""]", "Talon [3,5""], chèque [3,5""]"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitColumn()
            If mdicSLists.ContainsKey(genmSStatic.Column) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.Column, lst)

            ' These "D" and "C" codes are the same letters used in the fourth argument of the
            ' cash-flow sections, including their "C-D" and "D-C" combinations.
            lst.Add(New agxListItemString("D", "Debit", "Débit"))
            lst.Add(New agxListItemString("C", "Credit", "Crédit"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitCRASource()
            If mdicSLists.ContainsKey(genmSStatic.CRASource) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.CRASource, lst)

            ' Besides the key and captions, each clsGXCRASource carries two more codes. The first
            ' uses values ("16", "17", "18", "22", "55") that are also keys of the DeductionT4Rev
            ' list. The second uses letters ("B", "C", "E", "H") that are keys of the
            ' DeductionRL1Rev list. The lists are built independently, so changing a key in one
            ' does not change the other.
            lst.Add(New clsGXCRASource("A", "Additional Tax (Federal)", "Impôt supplémentaire (fédéral)", "22", ""))
            lst.Add(New clsGXCRASource("B", "Additional Tax (Quebec)", "Impôt supplémentaire (Québec)", "", "E"))
            lst.Add(New clsGXCRASource("C", "CPP", "RPC", "16", ""))
            lst.Add(New clsGXCRASource("D", "QPP", "RRQ", "17", "B"))
            lst.Add(New clsGXCRASource("E", "EI", "AE", "18", "C"))
            lst.Add(New clsGXCRASource("F", "Federal Tax", "Impôt fédéral", "22", ""))
            lst.Add(New clsGXCRASource("G", "Provincial Parental Insurance Plan", "Régime provincial d'assurance parentale", "55", "H"))
            ' N is the only entry with both extra codes empty. A, C, F and P lack only the second
            ' code, and B and Q lack only the first. Keys are not contiguous: H to M and O are
            ' unused.
            lst.Add(New clsGXCRASource("N", "Custom Deduction", "Retenue personnalisée", "", ""))
            lst.Add(New clsGXCRASource("P", "Provincial Tax", "Impôt provincial", "22", ""))
            lst.Add(New clsGXCRASource("Q", "Provincial Tax (Quebec)", "Impôt provincial (Québec)", "", "E"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitDeductionRL1Gen()
            If mdicSLists.ContainsKey(genmSStatic.DeductionRL1Gen) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.DeductionRL1Gen, lst)

            ' An entry with an empty key leads the list, so a blank stored value has a matching
            ' "<None>" choice. The remaining keys are the same as their captions.
            lst.Add(New agxListItemString("", "<None>", "<Aucune>"))
            lst.Add(New agxListItemString("D", "D", "D"))
            lst.Add(New agxListItemString("F", "F", "F"))
            lst.Add(New agxListItemString("N", "N", "N"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitDeductionRL1Rev()
            If mdicSLists.ContainsKey(genmSStatic.DeductionRL1Rev) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.DeductionRL1Rev, lst)

            ' This list has the same shape as the general RL1 list. Its letters B, C, E and H are
            ' exactly the second extra codes used by the CRA source entries.
            lst.Add(New agxListItemString("", "<None>", "<Aucune>"))
            lst.Add(New agxListItemString("B", "B", "B"))
            lst.Add(New agxListItemString("C", "C", "C"))
            lst.Add(New agxListItemString("E", "E", "E"))
            lst.Add(New agxListItemString("H", "H", "H"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitDeductionT4Gen()
            If mdicSLists.ContainsKey(genmSStatic.DeductionT4Gen) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.DeductionT4Gen, lst)

            ' The numeric keys are kept as text, and each caption repeats the number before its
            ' description; for example, key "44" shows "44 - Union dues".
            lst.Add(New agxListItemString("", "<None>", "<Aucune>"))
            lst.Add(New agxListItemString("20", "20 - RPP contributions", "20 - Cotisations à un RPA"))
            lst.Add(New agxListItemString("44", "44 - Union dues", "44 - Cotisations syndicales"))
            lst.Add(New agxListItemString("46", "46 - Charitable donations", "46 - Dons de bienfaisance"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitDeductionT4Rev()
            If mdicSLists.ContainsKey(genmSStatic.DeductionT4Rev) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.DeductionT4Rev, lst)

            lst.Add(New agxListItemString("", "<None>", "<Aucune>"))
            ' Apart from the empty key, these five numeric keys are exactly the distinct non-empty
            ' first extra codes of the CRA source entries. "22" alone serves four of those
            ' entries.
            lst.Add(New agxListItemString("16", "16 - Employee's CPP contributions", "16 - Cotisations de l'employé au RPC"))
            lst.Add(New agxListItemString("17", "17 - Employee's QPP contributions", "17 - Cotisations de l'employé au RRQ"))
            lst.Add(New agxListItemString("18", "18 - Employee's EI premiums", "18 - Cotisations de l'employé à l'AE"))
            lst.Add(New agxListItemString("22", "22 - Income tax deducted", "22 - Impôt sur le revenu retenu"))
            lst.Add(New agxListItemString("55", "55 - Employee's PPIP premiums", "55 - Cotisations de l'employé au RPAP"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitDepreciationRate()
            If mdicSLists.ContainsKey(genmSStatic.DepreciationRate) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.DepreciationRate, lst)

            ' Each key is the first letter of its English caption.
            lst.Add(New agxListItemString("M", "Maximum", "Maximum"))
            lst.Add(New agxListItemString("N", "None", "Aucun"))
            lst.Add(New agxListItemString("U", "User", "Utilisateur"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitDepreciationType()
            If mdicSLists.ContainsKey(genmSStatic.DepreciationType) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.DepreciationType, lst)

            ' The keys are neither alphabetical (A, S, C, D, Y) nor all initials of their English
            ' captions. The list order is the order shown here, since entries are only ever
            ' appended.
            lst.Add(New agxListItemString("A", "Management Depreciation Rate", "Taux d'amortissement défini par le gestionnaire"))
            lst.Add(New agxListItemString("S", "Straight Line", "Amortissement linéaire"))
            lst.Add(New agxListItemString("C", "Declining Balance", "Amortissement dégressif"))
            lst.Add(New agxListItemString("D", "Double Declining Balance", "Amortissement dégressif à taux double"))
            lst.Add(New agxListItemString("Y", "Sum-of-Years Digits", "Amort. prop. à l'ordre num. inv. des années"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitDocumentTypeFMPRO()
            If mdicSLists.ContainsKey(genmSStatic.DocumentTypeFMPRO) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.DocumentTypeFMPRO, lst)

            ' Keys vary in length: "PS" has two characters next to the single-letter "D" and "R",
            ' so code comparisons cannot assume a single character.
            lst.Add(New agxListItemString("D", "Deposit", "Dépôt"))
            lst.Add(New agxListItemString("R", "Receivable Charge", "Montant à recevoir"))
            lst.Add(New agxListItemString("PS", "Point Of Sale", "Point de vente"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitEmployeePayrollType()
            If mdicSLists.ContainsKey(genmSStatic.EmployeePayrollType) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.EmployeePayrollType, lst)

            ' A, L and T appear here with the same English captions as in the employee-status list
            ' below, and this list adds U.
            lst.Add(New agxListItemString("A", "Active", "Actif"))
            lst.Add(New agxListItemString("L", "Leave", "Congé"))
            lst.Add(New agxListItemString("T", "Terminated", "Date de fin d'emploi "))
            lst.Add(New agxListItemString("U", "Unknown", "Inconnu"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitEmployeeStatus()
            If mdicSLists.ContainsKey(genmSStatic.EmployeeStatus) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.EmployeeStatus, lst)

            lst.Add(New agxListItemString("A", "Active", "Actif"))
            lst.Add(New agxListItemString("L", "Leave", "Congé"))
            lst.Add(New agxListItemString("T", "Terminated", "Fin d'emploi"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitExpenseCategory()
            If mdicSLists.ContainsKey(genmSStatic.ExpenseCategory) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.ExpenseCategory, lst)

            ' Keys are in alphabetical order but are not always the initial of the English
            ' caption, for example D for Feed, N for Insurance and Z for Fertilizer. A key
            ' therefore cannot be derived from its caption.
            lst.Add(New agxListItemString("C", "Chemical", "Produits chimiques"))
            lst.Add(New agxListItemString("D", "Feed & Supplements", "Aliments pour animaux et compléments"))
            lst.Add(New agxListItemString("F", "Fuel", "Carburant"))
            lst.Add(New agxListItemString("I", "Interest", "Intérêt"))
            lst.Add(New agxListItemString("L", "Labour", "Main-d'oeuvre"))
            lst.Add(New agxListItemString("M", "Machinery", "Équipements"))
            lst.Add(New agxListItemString("N", "Insurance", "Assurance"))
            lst.Add(New agxListItemString("O", "Other", "Autre"))
            lst.Add(New agxListItemString("P", "Livestock Purchases", "Achats de bétail"))
            lst.Add(New agxListItemString("S", "Seed", "Semences"))
            lst.Add(New agxListItemString("T", "Freight & Trucking", "Camionnage et transport"))
            lst.Add(New agxListItemString("U", "Utilities", "Services publics"))
            lst.Add(New agxListItemString("V", "Veterinarian & Medicine", "Fournitures vétérinaires et médicaments"))
            lst.Add(New agxListItemString("Z", "Fertilizer & Lime", "Engrais et chaux"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitExportFormat()
            If mdicSLists.ContainsKey(genmSStatic.ExportFormat) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.ExportFormat, lst)

            ' Each key is the upper-case format name, which the captions repeat.
            lst.Add(New agxListItemString("HTML", "HTML Format", "Format HTML"))
            lst.Add(New agxListItemString("PDF", "PDF Format", "Format PDF"))
            lst.Add(New agxListItemString("RTF", "RTF Format", "Format RTF"))
            lst.Add(New agxListItemString("TXT", "Text Format", "Format Texte"))
            lst.Add(New agxListItemString("XLS", "Excel Format", "Format Excel"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitFMPRORecordType()
            If mdicSLists.ContainsKey(genmSStatic.FMPRORecordType) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.FMPRORecordType, lst)

            ' Each key is the initial of its English caption. The order is harvest, sale,
            ' adjustment rather than alphabetical.
            lst.Add(New agxListItemString("H", "Harvest", "Récolte"))
            lst.Add(New agxListItemString("S", "Sale", "Vente"))
            lst.Add(New agxListItemString("A", "Adjustment", "Rajustement"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitInventoryCommodityType()
            If mdicSLists.ContainsKey(genmSStatic.InventoryCommodityType) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.InventoryCommodityType, lst)

            ' The keys are alphabetical and match the initial of each English caption.
            lst.Add(New agxListItemString("C", "Crop", "Culture"))
            lst.Add(New agxListItemString("I", "Inputs", "Intrant"))
            lst.Add(New agxListItemString("L", "Livestock", "Bétail"))
            lst.Add(New agxListItemString("P", "Perishable", "Produit périssable"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitInventoryReportSortOption()
            If mdicSLists.ContainsKey(genmSStatic.InventoryReportSortOption) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.InventoryReportSortOption, lst)

            lst.Add(New agxListItemString("A", "Audit #", "No de vérification"))
            lst.Add(New agxListItemString("D", "Date", "Date"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitInventoryTransactionType()
            If mdicSLists.ContainsKey(genmSStatic.InventoryTransactionType) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.InventoryTransactionType, lst)

            ' Each clsGXInventoryTransactionType takes these arguments in turn: a key; a
            ' comma-separated list of digits held as one string; a short code ("OQ", "V", "Q",
            ' "TQ", "S" or empty); English and French captions; and two-letter English and French
            ' abbreviations, such as "SA" and "VE" for Sales. O, V, P and S list all four digits,
            ' while the other entries list a subset.
            lst.Add(New clsGXInventoryTransactionType("O", "1,2,3,4", "OQ", "Opening Inventory", "Stocks d’ouverture", "SI", "SD"))
            lst.Add(New clsGXInventoryTransactionType("V", "1,2,3,4", "V", "Value Change", "Modification de valeur", "VC", "MV"))
            lst.Add(New clsGXInventoryTransactionType("H", "1,4", "OQ", "Production", "Production", "PR", "PR"))
            lst.Add(New clsGXInventoryTransactionType("P", "1,2,3,4", "", "Purchases", "Achats", "PU", "AC"))
            lst.Add(New clsGXInventoryTransactionType("B", "3", "OQ", "Births", "Naissance", "BI", "NA"))
            lst.Add(New clsGXInventoryTransactionType("S", "1,2,3,4", "", "Sales", "Ventes", "SA", "VE"))
            lst.Add(New clsGXInventoryTransactionType("L", "4", "S", "Past Year Sales", "Ventes de l'exercice précédent", "PY", "VP"))
            lst.Add(New clsGXInventoryTransactionType("I", "2", "Q", "Input Use", "Utilisation", "US", "UT"))
            lst.Add(New clsGXInventoryTransactionType("F", "1,4", "Q", "Feed", "Aliments pour animaux", "FE", "AI"))
            ' Within each language the abbreviations are all distinct, but some are the same in
            ' both languages: "PR" for Production, "DE" for Deaths and "SE" for Seed.
            lst.Add(New clsGXInventoryTransactionType("D", "3", "Q", "Deaths", "Décès", "DE", "DE"))
            lst.Add(New clsGXInventoryTransactionType("G", "1,4", "Q", "Seed", "Semence", "SE", "SE"))
            ' N and T share the digit list "3" and the code "TQ"; only the key, captions and
            ' abbreviations tell them apart.
            lst.Add(New clsGXInventoryTransactionType("N", "3", "TQ", "Transfer In", "Transfert d'entrée", "TI", "TE"))
            lst.Add(New clsGXInventoryTransactionType("T", "3", "TQ", "Transfer Out", "Transfert de sortie", "TO", "TS"))
            lst.Add(New clsGXInventoryTransactionType("U", "1,4", "Q", "Dumped", "Vidé", "DU", "VI"))
            lst.Add(New clsGXInventoryTransactionType("C", "1,4", "Q", "Crop Share", "Part des récoltes", "CS", "PA"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitInvoiceDateFormat()
            If mdicSLists.ContainsKey(genmSStatic.InvoiceDateFormat) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.InvoiceDateFormat, lst)

            ' These entries follow the layout of the cheque date formats without the group code.
            ' In .NET formatting, "MMM" gives the abbreviated month name of the formatting
            ' culture, so the third pattern's output depends on culture.
            lst.Add(New clsGXInvoiceDateFormat("A", "dd/MM/yyyy", "DD/MM/YYYY", "JJ/MM/AAAA"))
            lst.Add(New clsGXInvoiceDateFormat("B", "MM/dd/yyyy", "MM/DD/YYYY", "MM/JJ/AAAA"))
            lst.Add(New clsGXInvoiceDateFormat("C", "MMM dd, yyyy", "MMM DD, YYYY", "JJ MMM YYYY"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitInvoicePaperType()
            If mdicSLists.ContainsKey(genmSStatic.InvoicePaperType) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.InvoicePaperType, lst)

            ' The key's first letter matches the feed named in the caption (S for sheet, C for
            ' continuous), and its second letter the style (B for blank, U for universal).
            lst.Add(New agxListItemString("SB", "Sheet feed - blank - 8.5"" x 11""", "Vierge - alimentation en feuilles - 8.5"" x 11"""))
            lst.Add(New agxListItemString("SU", "Sheet feed - universal - 8.5"" x 11""", "Universel - alimentation en feuilles - 8.5"" x 11"""))
            lst.Add(New agxListItemString("CU", "Continuous feed - universal - 8.5"" x 7""", "Universel - alimentation en continu - 8.5"" x 7"""))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitLanguage()
            If mdicSLists.ContainsKey(genmSStatic.Language) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.Language, lst)

            ' The key letters match the first letter of the English captions, and each caption
            ' gives the language name in both languages.
            lst.Add(New agxListItemString("E", "English", "Anglais"))
            lst.Add(New agxListItemString("F", "French", "Français"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitMonth()
            If mdicSLists.ContainsKey(genmSStatic.Month) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.Month, lst)

            ' Keys "1" to "12" are strings, so sorting by key as text would put "10", "11" and
            ' "12" between "1" and "2". The list is in calendar order only because entries are
            ' appended in that order.
            lst.Add(New agxListItemString("1", "January", "janvier"))
            lst.Add(New agxListItemString("2", "February", "février"))
            lst.Add(New agxListItemString("3", "March", "mars"))
            lst.Add(New agxListItemString("4", "April", "avril"))
            lst.Add(New agxListItemString("5", "May", "mai"))
            lst.Add(New agxListItemString("6", "June", "juin"))
            lst.Add(New agxListItemString("7", "July", "juillet"))
            lst.Add(New agxListItemString("8", "August", "août"))
            lst.Add(New agxListItemString("9", "September", "septembre"))
            lst.Add(New agxListItemString("10", "October", "octobre"))
            lst.Add(New agxListItemString("11", "November", "novembre"))
            lst.Add(New agxListItemString("12", "December", "décembre"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitMonthShort()
            If mdicSLists.ContainsKey(genmSStatic.MonthShort) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.MonthShort, lst)

            ' This list uses the same keys as the full month list, so a month key chosen in one
            ' matches the same month in the other.
            lst.Add(New agxListItemString("1", "Jan", "Janv."))
            lst.Add(New agxListItemString("2", "Feb", "Févr."))
            lst.Add(New agxListItemString("3", "Mar", "Mars"))
            lst.Add(New agxListItemString("4", "Apr", "Avr."))
            lst.Add(New agxListItemString("5", "May", "Mai"))
            lst.Add(New agxListItemString("6", "Jun", "Juin"))
            lst.Add(New agxListItemString("7", "Jul", "Juill."))
            lst.Add(New agxListItemString("8", "Aug", "Août"))
            lst.Add(New agxListItemString("9", "Sep", "Sept."))
            lst.Add(New agxListItemString("10", "Oct", "Oct."))
            lst.Add(New agxListItemString("11", "Nov", "Nov."))
            lst.Add(New agxListItemString("12", "Dec", "Déc."))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitPayChequeDetailType()
            If mdicSLists.ContainsKey(genmSStatic.PayChequeDetailType) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.PayChequeDetailType, lst)

            ' Advances and vacation pay each have two entries: paid out ("A" Advance, "V" Vacation
            ' Pay) and taken back ("R" Advance Repay, "W" Vacation Retained).
            lst.Add(New agxListItemString("P", "Pay", ""))
            lst.Add(New agxListItemString("A", "Advance", "Avance"))
            lst.Add(New agxListItemString("B", "Benefit", ""))
            lst.Add(New agxListItemString("D", "Deduction", ""))
            lst.Add(New agxListItemString("V", "Vacation Pay", "Indemnités de vacances payées"))
            lst.Add(New agxListItemString("R", "Advance Repay", "Avance remboursée"))
            lst.Add(New agxListItemString("W", "Vacation Retained", "Indemnités de vacances retenues"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitPayChequeType()
            If mdicSLists.ContainsKey(genmSStatic.PayChequeType) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.PayChequeType, lst)

            ' The letters A and V here match the Advance and Vacation Pay keys of the detail-type
            ' list above.
            lst.Add(New agxListItemString("R", "Regular", "Régulier"))
            lst.Add(New agxListItemString("A", "Advance", "Avance"))
            lst.Add(New agxListItemString("V", "Vacation", "Vacance"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitPayCycle()
            If mdicSLists.ContainsKey(genmSStatic.PayCycle) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.PayCycle, lst)

            ' Each key is the text form of the integer second argument, and that integer equals
            ' the number of periods in a year that the caption names: 12 monthly, 24 semi-monthly,
            ' 26 bi-weekly, 52 weekly. Semi-monthly and bi-weekly therefore differ by two periods,
            ' 24 against 26.
            lst.Add(New clsGXPayCycle("1", 1, "Annual", "Annuel"))
            lst.Add(New clsGXPayCycle("12", 12, "Monthly", "Mensuel"))
            lst.Add(New clsGXPayCycle("24", 24, "Semi-monthly", "Bimensuel"))
            lst.Add(New clsGXPayCycle("26", 26, "Bi-weekly", "Toutes les deux semaines"))
            lst.Add(New clsGXPayCycle("52", 52, "Weekly", "Hebdomadaire"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitPayTypeRL1()
            If mdicSLists.ContainsKey(genmSStatic.PayTypeRL1) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.PayTypeRL1, lst)

            ' As in the RL1 deduction lists, an empty key maps to "<None>", and every other key is
            ' its own caption in both languages.
            lst.Add(New agxListItemString("", "<None>", "<Aucune>"))
            lst.Add(New agxListItemString("M", "M", "M"))
            lst.Add(New agxListItemString("O", "O", "O"))
            lst.Add(New agxListItemString("R", "R", "R"))
            lst.Add(New agxListItemString("S", "S", "S"))
            lst.Add(New agxListItemString("T", "T", "T"))
        End Sub
        '**************************************************************************************************
        Private Shared Sub InitPayTypeT4()
            If mdicSLists.ContainsKey(genmSStatic.PayTypeT4) Then
                Exit Sub
            End If

            'Create the list
            Dim lst As New List(Of agxListItemString)
            mdicSLists.Add(genmSStatic.PayTypeT4, lst)

            ' Besides the "<None>" entry there is one code, held as text with its number repeated
            ' at the start of the caption, as in the T4 deduction lists.
            lst.Add(New agxListItemString("", "<None>", "<Aucune>"))
            lst.Add(New agxListItemString("42", "42 - Commissions", "42 - Commissions"))
        End Sub
        '**************************************************************************************************

    End Class
End Namespace
