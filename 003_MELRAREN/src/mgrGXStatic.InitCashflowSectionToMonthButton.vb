' Builds, on demand, the fixed bilingual pick lists that this class keeps in its shared mdicSLists
' dictionary, with one list per genmSStatic key. Each Init method fills its list only when its key
' is absent, so calling it again is harmless and the first list built stays in place. Most rows
' are AEListItemString items holding a code plus English and French text. Some lists use clsGX
' item classes that carry extra fields, but they are still stored as the base type. Lists keep
' insertion order, so the order rows are written here is the order callers see; the methods are
' private, so only this class can trigger them.
Partial Friend Class mgrGXStatic

#Region "Member Variables"

#End Region

#Region "Private Methods"

   ''' <summary>
   ''' Fills the CashflowSection list with 24 clsGXCashflowSection rows keyed "A" to "X". Going by
   ''' their labels, the rows run in this order: a CASH INFLOW heading, beginning cash, seven inflow
   ''' rows C to I, a second CASH INFLOW row J, blank K, a CASH OUTFLOW heading L, seven outflow
   ''' rows M to S, a second CASH OUTFLOW row T, blank U, ending cash V, blank W and inventory X.
   ''' </summary>
   Private Shared Sub InitCashflowSection()
      If Not mdicSLists.ContainsKey(genmSStatic.CashflowSection) Then
         ' The list is typed to the base AEListItemString so the dictionary can hold every list
         ' the same way. Each clsGXCashflowSection must therefore be assignable to that type, and
         ' a reader that needs the extra fields has to cast each item back.
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         ' The empty list goes into the dictionary before it is filled. Because the dictionary
         ' holds this same list object, the rows added below are visible through it. If a
         ' constructor below threw, the key would already exist, the guard would skip later calls,
         ' and the list would stay partly filled.
         mdicSLists.Add(genmSStatic.CashflowSection, lst)
         lst.Add(New clsGXCashflowSection("A", True, False, False, "N", "", 0, "CASH INFLOW", "ENCAISSEMENT"))
         lst.Add(New clsGXCashflowSection("B", False, False, True, "N", "B-R", 1, "BEGINNING CASH ON HAND", "ENCAISSE D'OUVERTURE"))
         ' Labels beginning with "{0}" are composite format strings. Whatever displays them must
         ' pass them through String.Format or an equivalent with one argument, or the braces show
         ' literally. Only A, B and V have plain labels, and K, U and W have empty ones.
         lst.Add(New clsGXCashflowSection("C", True, True, True, "C-D", "I", 1, "{0}INCOME", "{0}REVENUS"))
         ' The sixth codes of inflow rows D to H ("A", "C", "N", "L", "Q") repeat in the same
         ' order in outflow rows N to R. Each such pair differs in its fifth argument, "C" on the
         ' inflow side and "D" on the outflow side. These are the same letters used as keys in the
         ' Column list.
         lst.Add(New clsGXCashflowSection("D", True, True, True, "C", "A", 1, "{0}GENERAL ASSET SALES", "{0}VENTES D'ACTIF GÉNÉRAL"))
         lst.Add(New clsGXCashflowSection("E", True, True, True, "C", "C", 1, "{0}CAPITAL ASSET SALES", "{0}VENTES D'IMMOBILISATIONS"))
         lst.Add(New clsGXCashflowSection("F", True, True, True, "C", "N", 1, "{0}LOAN ADDITIONS", "{0}ACQUISITIONS DE PRÊTS"))
         lst.Add(New clsGXCashflowSection("G", True, True, True, "C", "L", 1, "{0}DEBT LIABILITY INCREASE", "{0}AUGMENTATION DES DETTES"))
         lst.Add(New clsGXCashflowSection("H", True, True, True, "C", "Q", 1, "{0}EQUITY INFLOW", "{0}APPORT DE CAPITAUX D'ENTREPRISE"))
         lst.Add(New clsGXCashflowSection("I", True, True, True, "C-D", "P", 1, "{0}PERSONAL ADVANCES", "{0}AVANCES PERSONNELLES"))
         lst.Add(New clsGXCashflowSection("J", False, False, True, "N", "", 0, "{0}CASH INFLOW", "{0}ENCAISSEMENT"))
         ' K, U and W carry empty text in both languages, so displaying them gives empty lines
         ' between the blocks.
         lst.Add(New clsGXCashflowSection("K", True, False, False, "N", "", 0, "", ""))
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
         lst.Add(New clsGXCashflowSection("V", False, False, True, "N", "", 0, "ENDING CASH ON HAND", "ENCAISSE DE CLÔTURE"))
         lst.Add(New clsGXCashflowSection("W", True, False, False, "N", "", 0, "", ""))
         ' X is the only row with fifth argument "N" whose second and third arguments are both
         ' True. It follows the blank W row, outside both the inflow block and the outflow block.
         lst.Add(New clsGXCashflowSection("X", True, True, True, "N", "V", 0, "{0}INVENTORY", "{0}STOCKS"))
      End If
   End Sub

   ''' <summary>
   ''' Keys "1" and "2" are strings, so a caller comparing them with an integer option value must
   ''' convert one side first.
   ''' </summary>
   Private Shared Sub InitChartTypeOption()
      If Not mdicSLists.ContainsKey(genmSStatic.ChartTypeOption) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.ChartTypeOption, lst)
         lst.Add(New GARDENIA.AEListItemString("1", "Line Chart", "Diagramme linéaire"))
         lst.Add(New GARDENIA.AEListItemString("2", "Bar Chart", "Diagramme à barres"))
      End If
   End Sub

   ''' <summary>
   ''' Each cheque date row holds a key, a "C" or "S" group code, a .NET custom date format string,
   ''' and English and French display masks. Rows A to C under "C" have no separators, while rows D
   ''' to F under "S" contain slashes or a month name.
   ''' </summary>
   Private Shared Sub InitChequeDateFormat()
      If Not mdicSLists.ContainsKey(genmSStatic.ChequeDateFormat) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.ChequeDateFormat, lst)
         ' In a .NET format string, MM is the two-digit month, dd the two-digit day and yyyy the
         ' four-digit year, so "MMddyyyy" always produces eight digits with no separators. The
         ' masks show the same fields as DD/YYYY in English and JJ/AAAA in French.
         lst.Add(New clsGXChequeDateFormat("A", "C", "MMddyyyy", "MMDDYYYY", "MMJJAAAA"))
         lst.Add(New clsGXChequeDateFormat("B", "C", "ddMMyyyy", "DDMMYYYY", "JJMMAAAA"))
         lst.Add(New clsGXChequeDateFormat("C", "C", "yyyyMMdd", "YYYYMMDD", "AAAAMMJJ"))
         ' D and E contain the same three fields and differ only in their order, so choosing the
         ' wrong key silently swaps day and month whenever both are 12 or less.
         lst.Add(New clsGXChequeDateFormat("D", "S", "dd/MM/yyyy", "DD/MM/YYYY", "JJ/MM/AAAA"))
         lst.Add(New clsGXChequeDateFormat("E", "S", "MM/dd/yyyy", "MM/DD/YYYY", "MM/JJ/AAAA"))
         ' MMMM writes the full month name. Its length therefore varies by month, and the text
         ' depends on the culture passed when formatting.
         lst.Add(New clsGXChequeDateFormat("F", "S", "MMMM dd, yyyy", "MMMM DD, YYYY", "JJ MMMM YYYY"))
      End If
   End Sub

   ''' <summary>
   ''' Each paper-type key lists the order of its three parts, with S for stub and C for cheque,
   ''' matching the order spelled out in the English description.
   ''' </summary>
   Private Shared Sub InitChequePaperType()
      If Not mdicSLists.ContainsKey(genmSStatic.ChequePaperType) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.ChequePaperType, lst)
         ' Inside a Visual Basic string literal, "" stands for one double-quote character, so each
         ' size is stored followed by an inch mark. The French text uses a comma as the decimal
         ' sign. The three sizes add to 3.5 + 3.5 + 4 = 11 in both layouts.
         lst.Add(New clsGXChequePaperType("SCS", "Sheet feed (stub, cheque, stub)", "Alimentation en feuilles (talon, chèque, talon)", "Stub [3.5""], cheque [3.5""], stub [4""]", "Talon [3,5""], chèque [3,5""], talon [4""]"))
         lst.Add(New clsGXChequePaperType("CSS", "Sheet feed (cheque, stub, stub)", "Alimentation en feuilles (chèque, talon, talon)", "Cheque [3.5""], stub [3.5""], stub [4""]", "Chèque [3,5""], talon [3,5""], talon [4""]"))
      End If
   End Sub

   ''' <summary>
   ''' D and C are also the single letters that the CashflowSection rows use, alone or combined, in
   ''' their fifth argument.
   ''' </summary>
   Private Shared Sub InitColumn()
      If Not mdicSLists.ContainsKey(genmSStatic.Column) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.Column, lst)
         lst.Add(New GARDENIA.AEListItemString("D", "Debit", "Débit"))
         lst.Add(New GARDENIA.AEListItemString("C", "Credit", "Crédit"))
      End If
   End Sub

   ''' <summary>
   ''' Each CRA source row holds a key, English and French names, and two more codes. Every
   ''' non-empty fourth code ("16", "17", "18", "22", "55") is a key of the DeductionT4Rev list.
   ''' Every non-empty fifth code ("B", "C", "E", "H") is a key of the DeductionRL1Rev list.
   ''' </summary>
   Private Shared Sub InitCRASource()
      If Not mdicSLists.ContainsKey(genmSStatic.CRASource) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.CRASource, lst)
         ' Rows A, F and P share the fourth code "22", and B and Q share the fifth code "E". A
         ' lookup by either code can therefore match several rows, and only the key letter is
         ' unique.
         lst.Add(New clsGXCRASource("A", "Additional Tax (Federal)", "Impôt supplémentaire (fédéral)", "22", ""))
         lst.Add(New clsGXCRASource("B", "Additional Tax (Quebec)", "Impôt supplémentaire (Québec)", "", "E"))
         lst.Add(New clsGXCRASource("C", "CPP", "RPC", "16", ""))
         lst.Add(New clsGXCRASource("D", "QPP", "RRQ", "17", "B"))
         lst.Add(New clsGXCRASource("E", "EI", "AE", "18", "C"))
         lst.Add(New clsGXCRASource("F", "Federal Tax", "Impôt fédéral", "22", ""))
         lst.Add(New clsGXCRASource("G", "Provincial Parental Insurance Plan", "Régime provincial d'assurance parentale", "55", "H"))
         ' N is the only row with both codes empty. Its key also breaks the alphabetic run, which
         ' goes A to G and then N, P, Q.
         lst.Add(New clsGXCRASource("N", "Custom Deduction", "Retenue personnalisée", "", ""))
         lst.Add(New clsGXCRASource("P", "Provincial Tax", "Impôt provincial", "22", ""))
         lst.Add(New clsGXCRASource("Q", "Provincial Tax (Quebec)", "Impôt provincial (Québec)", "", "E"))
      End If
   End Sub

   ''' <summary>
   ''' The first row pairs an empty key with "&lt;None&gt;"/"&lt;Aucune&gt;" so a picker can offer
   ''' no selection. The other nine rows use the code itself as the text in both languages.
   ''' </summary>
   Private Shared Sub InitDeductionRL1Gen()
      If Not mdicSLists.ContainsKey(genmSStatic.DeductionRL1Gen) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.DeductionRL1Gen, lst)
         lst.Add(New GARDENIA.AEListItemString("", "<None>", "<Aucune>"))
         lst.Add(New GARDENIA.AEListItemString("235", "235", "235"))
         lst.Add(New GARDENIA.AEListItemString("A-3", "A-3", "A-3"))
         lst.Add(New GARDENIA.AEListItemString("D", "D", "D"))
         lst.Add(New GARDENIA.AEListItemString("D-1", "D-1", "D-1"))
         lst.Add(New GARDENIA.AEListItemString("D-2", "D-2", "D-2"))
         lst.Add(New GARDENIA.AEListItemString("D-3", "D-3", "D-3"))
         lst.Add(New GARDENIA.AEListItemString("F", "F", "F"))
         lst.Add(New GARDENIA.AEListItemString("N", "N", "N"))
         lst.Add(New GARDENIA.AEListItemString("O-4", "O-4", "O-4"))
      End If
   End Sub

   ''' <summary>
   ''' Has the same shape as the RL1 general list: a "&lt;None&gt;" row and four single-letter
   ''' codes. Those codes are exactly the fifth codes referenced by the CRASource rows.
   ''' </summary>
   Private Shared Sub InitDeductionRL1Rev()
      If Not mdicSLists.ContainsKey(genmSStatic.DeductionRL1Rev) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.DeductionRL1Rev, lst)
         lst.Add(New GARDENIA.AEListItemString("", "<None>", "<Aucune>"))
         lst.Add(New GARDENIA.AEListItemString("B", "B", "B"))
         lst.Add(New GARDENIA.AEListItemString("C", "C", "C"))
         lst.Add(New GARDENIA.AEListItemString("E", "E", "E"))
         lst.Add(New GARDENIA.AEListItemString("H", "H", "H"))
      End If
   End Sub
   ''' <summary>
   ''' Every text after "&lt;None&gt;" begins with its key and a dash. Changing a key therefore also
   ''' means editing both language texts to keep them in step.
   ''' </summary>
   Private Shared Sub InitDeductionT4Gen()
      If Not mdicSLists.ContainsKey(genmSStatic.DeductionT4Gen) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.DeductionT4Gen, lst)
         lst.Add(New GARDENIA.AEListItemString("", "<None>", "<Aucune>"))
         lst.Add(New GARDENIA.AEListItemString("20", "20 - RPP contributions", "20 - Cotisations à un RPA"))
         lst.Add(New GARDENIA.AEListItemString("44", "44 - Union dues", "44 - Cotisations syndicales"))
         lst.Add(New GARDENIA.AEListItemString("46", "46 - Charitable donations", "46 - Dons de bienfaisance"))
         lst.Add(New GARDENIA.AEListItemString("77", "77 - Workers' compensation benefits repaid to the employer", "77 - Indemnités pour accidents du travail remboursées à l'employeur"))
         lst.Add(New GARDENIA.AEListItemString("85", "85 - Employee-paid premiums for private health services plans", "85 - Primes versée par l'employé à un régime privé d'assurance-maladie"))
         lst.Add(New GARDENIA.AEListItemString("91", "91 - Security options deduction - 110(1)(d) - On or after June 25, 2024", "91 - Déduction pour options d'achat de titres - 110(1)d) - le 25 juin 2024 ou après"))
         lst.Add(New GARDENIA.AEListItemString("92", "92 - Security options deduction - 110(1)(d.1) - On or after June 25, 2024", "92 - Déduction pour options d'achat de titres - 110(1)d.1) - le 25 juin 2024 ou après"))
         lst.Add(New GARDENIA.AEListItemString("94", "94 - Indian Act (exempt income) - RPP contributions", "94 - Loi sur les Indiens (revenu exonéré) - cotisations à un RPA"))
         lst.Add(New GARDENIA.AEListItemString("95", "95 - Indian Act (exempt income) - Union dues", "95 - Loi sur les Indiens (revenu exonéré) - cotisations syndicales"))
      End If
   End Sub

   ''' <summary>
   ''' Its five codes after "&lt;None&gt;" are exactly the fourth codes referenced by the CRASource
   ''' rows, so removing one here would leave a CRASource code with no matching entry.
   ''' </summary>
   Private Shared Sub InitDeductionT4Rev()
      If Not mdicSLists.ContainsKey(genmSStatic.DeductionT4Rev) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.DeductionT4Rev, lst)
         lst.Add(New GARDENIA.AEListItemString("", "<None>", "<Aucune>"))
         lst.Add(New GARDENIA.AEListItemString("16", "16 - Employee's CPP contributions", "16 - Cotisations de l'employé au RPC"))
         lst.Add(New GARDENIA.AEListItemString("17", "17 - Employee's QPP contributions", "17 - Cotisations de l'employé au RRQ"))
         lst.Add(New GARDENIA.AEListItemString("18", "18 - Employee's EI premiums", "18 - Cotisations de l'employé à l'AE"))
         lst.Add(New GARDENIA.AEListItemString("22", "22 - Income tax deducted", "22 - Impôt sur le revenu retenu"))
         lst.Add(New GARDENIA.AEListItemString("55", "55 - Employee's PPIP premiums", "55 - Cotisations de l'employé au RPAP"))
      End If
   End Sub

   ''' <summary>
   ''' Three rate options keyed M, N and U, in alphabetical key order.
   ''' </summary>
   Private Shared Sub InitDepreciationRate()
      If Not mdicSLists.ContainsKey(genmSStatic.DepreciationRate) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.DepreciationRate, lst)
         lst.Add(New GARDENIA.AEListItemString("M", "Maximum", "Maximum"))
         lst.Add(New GARDENIA.AEListItemString("N", "None", "Aucun"))
         lst.Add(New GARDENIA.AEListItemString("U", "User", "Utilisateur"))
      End If
   End Sub

   ''' <summary>
   ''' The keys run A, S, C, D, Y, which is not alphabetical. Because List keeps insertion order,
   ''' pickers show these options exactly as written. The French text for Y is abbreviated.
   ''' </summary>
   Private Shared Sub InitDepreciationType()
      If Not mdicSLists.ContainsKey(genmSStatic.DepreciationType) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.DepreciationType, lst)
         lst.Add(New GARDENIA.AEListItemString("A", "Management Depreciation Rate", "Taux d'amortissement défini par le gestionnaire"))
         lst.Add(New GARDENIA.AEListItemString("S", "Straight Line", "Amortissement linéaire"))
         lst.Add(New GARDENIA.AEListItemString("C", "Declining Balance", "Amortissement dégressif"))
         lst.Add(New GARDENIA.AEListItemString("D", "Double Declining Balance", "Amortissement dégressif à taux double"))
         lst.Add(New GARDENIA.AEListItemString("Y", "Sum-of-Years Digits", "Amort. prop. à l'ordre num. inv. des années"))
      End If
   End Sub

   ''' <summary>
   ''' Keys differ in length ("PS" has two characters), so code that stores or compares these keys
   ''' cannot assume a single character.
   ''' </summary>
   Private Shared Sub InitDocumentTypeFMPRO()
      If Not mdicSLists.ContainsKey(genmSStatic.DocumentTypeFMPRO) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.DocumentTypeFMPRO, lst)
         lst.Add(New GARDENIA.AEListItemString("D", "Deposit", "Dépôt"))
         lst.Add(New GARDENIA.AEListItemString("R", "Receivable Charge", "Montant à recevoir"))
         lst.Add(New GARDENIA.AEListItemString("PS", "Point Of Sale", "Point de vente"))
      End If
   End Sub

   ''' <summary>
   ''' Uses the same keys A, L and T as EmployeeStatus and adds U. The English texts match the
   ''' status list, but the French text for T differs from it.
   ''' </summary>
   Private Shared Sub InitEmployeePayrollType()
      If Not mdicSLists.ContainsKey(genmSStatic.EmployeePayrollType) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.EmployeePayrollType, lst)
         lst.Add(New GARDENIA.AEListItemString("A", "Active", "Actif"))
         lst.Add(New GARDENIA.AEListItemString("L", "Leave", "Congé"))
         lst.Add(New GARDENIA.AEListItemString("T", "Terminated", "Date de fin d'emploi "))
         lst.Add(New GARDENIA.AEListItemString("U", "Unknown", "Inconnu"))
      End If
   End Sub
   ''' <summary>
   ''' Three statuses, with no Unknown entry, unlike the payroll-type list.
   ''' </summary>
   Private Shared Sub InitEmployeeStatus()
      If Not mdicSLists.ContainsKey(genmSStatic.EmployeeStatus) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.EmployeeStatus, lst)
         lst.Add(New GARDENIA.AEListItemString("A", "Active", "Actif"))
         lst.Add(New GARDENIA.AEListItemString("L", "Leave", "Congé"))
         lst.Add(New GARDENIA.AEListItemString("T", "Terminated", "Fin d'emploi"))
      End If
   End Sub

   Private Shared Sub InitExpenseCategory()
      If Not mdicSLists.ContainsKey(genmSStatic.ExpenseCategory) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.ExpenseCategory, lst)
         lst.Add(New GARDENIA.AEListItemString("C", "Chemical", "Produits chimiques"))
         lst.Add(New GARDENIA.AEListItemString("D", "Feed & Supplements", "Aliments pour animaux et compléments"))
         lst.Add(New GARDENIA.AEListItemString("F", "Fuel", "Carburant"))
         lst.Add(New GARDENIA.AEListItemString("I", "Interest", "Intérêt"))
         lst.Add(New GARDENIA.AEListItemString("L", "Labour", "Main-d'oeuvre"))
         lst.Add(New GARDENIA.AEListItemString("M", "Machinery", "Équipements"))
         lst.Add(New GARDENIA.AEListItemString("N", "Insurance", "Assurance"))
         lst.Add(New GARDENIA.AEListItemString("O", "Other", "Autre"))
         lst.Add(New GARDENIA.AEListItemString("P", "Livestock Purchases", "Achats de bétail"))
         lst.Add(New GARDENIA.AEListItemString("S", "Seed", "Semences"))
         lst.Add(New GARDENIA.AEListItemString("T", "Freight & Trucking", "Camionnage et transport"))
         lst.Add(New GARDENIA.AEListItemString("U", "Utilities", "Services publics"))
         lst.Add(New GARDENIA.AEListItemString("V", "Veterinarian & Medicine", "Fournitures vétérinaires et médicaments"))
         lst.Add(New GARDENIA.AEListItemString("Z", "Fertilizer & Lime", "Engrais et chaux"))
      End If
   End Sub

   ''' <summary>
   ''' Keys are upper-case file-type codes, while the texts are what users see.
   ''' </summary>
   Private Shared Sub InitExportFormat()
      If Not mdicSLists.ContainsKey(genmSStatic.ExportFormat) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.ExportFormat, lst)
         lst.Add(New GARDENIA.AEListItemString("HTML", "HTML Format", "Format HTML"))
         lst.Add(New GARDENIA.AEListItemString("PDF", "PDF Format", "Format PDF"))
         lst.Add(New GARDENIA.AEListItemString("RTF", "RTF Format", "Format RTF"))
         lst.Add(New GARDENIA.AEListItemString("TXT", "Text Format", "Format Texte"))
         lst.Add(New GARDENIA.AEListItemString("XLS", "Excel Format", "Format Excel"))
      End If
   End Sub

   ''' <summary>
   ''' The three record types are listed in the order H, S, A, which is the order pickers show.
   ''' </summary>
   Private Shared Sub InitFMPRORecordType()
      If Not mdicSLists.ContainsKey(genmSStatic.FMPRORecordType) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.FMPRORecordType, lst)
         lst.Add(New GARDENIA.AEListItemString("H", "Harvest", "Récolte"))
         lst.Add(New GARDENIA.AEListItemString("S", "Sale", "Vente"))
         lst.Add(New GARDENIA.AEListItemString("A", "Adjustment", "Rajustement"))
      End If
   End Sub

   ''' <summary>
   ''' The key is the English abbreviation. The French text shows the French abbreviation, so stored
   ''' values stay the same whichever language is chosen.
   ''' </summary>
   Private Shared Sub InitGSTName()
      If Not mdicSLists.ContainsKey(genmSStatic.GSTName) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.GSTName, lst)
         lst.Add(New GARDENIA.AEListItemString("GST", "GST", "TPS"))
         lst.Add(New GARDENIA.AEListItemString("HST", "HST", "TVH"))
      End If
   End Sub

   ''' <summary>
   ''' Four commodity types, each keyed by a single letter.
   ''' </summary>
   Private Shared Sub InitInventoryCommodityType()
      If Not mdicSLists.ContainsKey(genmSStatic.InventoryCommodityType) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.InventoryCommodityType, lst)
         lst.Add(New GARDENIA.AEListItemString("C", "Crop", "Culture"))
         lst.Add(New GARDENIA.AEListItemString("I", "Inputs", "Intrant"))
         lst.Add(New GARDENIA.AEListItemString("L", "Livestock", "Bétail"))
         lst.Add(New GARDENIA.AEListItemString("P", "Perishable", "Produit périssable"))
      End If
   End Sub

   ''' <summary>
   ''' Two sort choices: A for the audit number and D for date.
   ''' </summary>
   Private Shared Sub InitInventoryReportSortOption()
      If Not mdicSLists.ContainsKey(genmSStatic.InventoryReportSortOption) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.InventoryReportSortOption, lst)
         lst.Add(New GARDENIA.AEListItemString("A", "Audit #", "No de vérification"))
         lst.Add(New GARDENIA.AEListItemString("D", "Date", "Date"))
      End If
   End Sub

   ''' <summary>
   ''' Holds fifteen transaction types. The second argument is a comma-separated list of digits from
   ''' 1 to 4, so a reader must split it on commas. Only O, V, P and S list all four digits. The
   ''' third is a short code (empty for P and S), followed by English and French names and a
   ''' two-letter code for each language.
   ''' </summary>
   Private Shared Sub InitInventoryTransactionType()
      If Not mdicSLists.ContainsKey(genmSStatic.InventoryTransactionType) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.InventoryTransactionType, lst)
         lst.Add(New clsGXInventoryTransactionType("O", "1,2,3,4", "OQ", "Opening Inventory", "Stocks d’ouverture", "SI", "SD"))
         lst.Add(New clsGXInventoryTransactionType("V", "1,2,3,4", "V", "Value Change", "Modification de valeur", "VC", "MV"))
         ' H, F, G, U and C share the digit set "1,4". Of these, only H pairs it with "OQ"; the
         ' others use "Q".
         lst.Add(New clsGXInventoryTransactionType("H", "1,4", "OQ", "Production", "Production", "PR", "PR"))
         lst.Add(New clsGXInventoryTransactionType("P", "1,2,3,4", "", "Purchases", "Achats", "PU", "AC"))
         lst.Add(New clsGXInventoryTransactionType("B", "3", "OQ", "Births", "Naissance", "BI", "NA"))
         lst.Add(New clsGXInventoryTransactionType("S", "1,2,3,4", "", "Sales", "Ventes", "SA", "VE"))
         lst.Add(New clsGXInventoryTransactionType("L", "4", "S", "Past Year Sales", "Ventes de l'exercice précédent", "PY", "VP"))
         lst.Add(New clsGXInventoryTransactionType("I", "2", "Q", "Input Use", "Utilisation", "US", "UT"))
         lst.Add(New clsGXInventoryTransactionType("F", "1,4", "Q", "Feed", "Aliments pour animaux", "FE", "AI"))
         lst.Add(New clsGXInventoryTransactionType("D", "3", "Q", "Deaths", "Décès", "DE", "DE"))
         lst.Add(New clsGXInventoryTransactionType("G", "1,4", "Q", "Seed", "Semence", "SE", "SE"))
         ' N and T are the only rows with the third code "TQ", and both are limited to "3". D and
         ' G use the same two-letter code in both languages.
         lst.Add(New clsGXInventoryTransactionType("N", "3", "TQ", "Transfer In", "Transfert d'entrée", "TI", "TE"))
         lst.Add(New clsGXInventoryTransactionType("T", "3", "TQ", "Transfer Out", "Transfert de sortie", "TO", "TS"))
         lst.Add(New clsGXInventoryTransactionType("U", "1,4", "Q", "Dumped", "Vidé", "DU", "VI"))
         lst.Add(New clsGXInventoryTransactionType("C", "1,4", "Q", "Crop Share", "Part des récoltes", "CS", "PA"))
      End If
   End Sub

   ''' <summary>
   ''' Takes one argument fewer than the cheque date formats because there is no group code. In row
   ''' C, "MMM" writes the abbreviated month name, whose text depends on the formatting culture.
   ''' </summary>
   Private Shared Sub InitInvoiceDateFormat()
      If Not mdicSLists.ContainsKey(genmSStatic.InvoiceDateFormat) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.InvoiceDateFormat, lst)
         lst.Add(New clsGXInvoiceDateFormat("A", "dd/MM/yyyy", "DD/MM/YYYY", "JJ/MM/AAAA"))
         lst.Add(New clsGXInvoiceDateFormat("B", "MM/dd/yyyy", "MM/DD/YYYY", "MM/JJ/AAAA"))
         lst.Add(New clsGXInvoiceDateFormat("C", "MMM dd, yyyy", "MMM DD, YYYY", "JJ MMM YYYY"))
      End If
   End Sub

   ''' <summary>
   ''' Two languages, keyed E and F, matching the pairs of English and French text every list here
   ''' carries.
   ''' </summary>
   Private Shared Sub InitLanguage()
      If Not mdicSLists.ContainsKey(genmSStatic.Language) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.Language, lst)
         lst.Add(New GARDENIA.AEListItemString("E", "English", "Anglais"))
         lst.Add(New GARDENIA.AEListItemString("F", "French", "Français"))
      End If
   End Sub

   ''' <summary>
   ''' Three statuses, keyed M, D and S.
   ''' </summary>
   Private Shared Sub InitMarriageStatus()
      If Not mdicSLists.ContainsKey(genmSStatic.MarriageStatus) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.MarriageStatus, lst)
         lst.Add(New GARDENIA.AEListItemString("M", "Married", "Marié"))
         lst.Add(New GARDENIA.AEListItemString("D", "Divorced", "Divorcé"))
         lst.Add(New GARDENIA.AEListItemString("S", "Single", "Célibataire"))
      End If
   End Sub

   ''' <summary>
   ''' Keys "1" to "12" are strings in calendar order. Sorting them as text would put "10", "11" and
   ''' "12" before "2", so callers should keep the list's own order or parse the key.
   ''' </summary>
   Private Shared Sub InitMonth()
      If Not mdicSLists.ContainsKey(genmSStatic.Month) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.Month, lst)
         lst.Add(New GARDENIA.AEListItemString("1", "January", "janvier"))
         lst.Add(New GARDENIA.AEListItemString("2", "February", "février"))
         lst.Add(New GARDENIA.AEListItemString("3", "March", "mars"))
         lst.Add(New GARDENIA.AEListItemString("4", "April", "avril"))
         lst.Add(New GARDENIA.AEListItemString("5", "May", "mai"))
         lst.Add(New GARDENIA.AEListItemString("6", "June", "juin"))
         lst.Add(New GARDENIA.AEListItemString("7", "July", "juillet"))
         lst.Add(New GARDENIA.AEListItemString("8", "August", "août"))
         lst.Add(New GARDENIA.AEListItemString("9", "September", "septembre"))
         lst.Add(New GARDENIA.AEListItemString("10", "October", "octobre"))
         lst.Add(New GARDENIA.AEListItemString("11", "November", "novembre"))
         lst.Add(New GARDENIA.AEListItemString("12", "December", "décembre"))
      End If
   End Sub

   ''' <summary>
   ''' Uses the same keys as the Month list, but its texts contain "&amp;". In Windows Forms control
   ''' text, this marks the following letter as the access key and is not itself displayed. The
   ''' chosen letters are all different within each language (J F M A Y U L G S O N D in English, J
   ''' F M A I U L T S O N D in French), so no two month buttons share a shortcut.
   ''' </summary>
   Private Shared Sub InitMonthButton()
      If Not mdicSLists.ContainsKey(genmSStatic.MonthButton) Then
         Dim lst As New System.Collections.Generic.List(Of GARDENIA.AEListItemString)
         mdicSLists.Add(genmSStatic.MonthButton, lst)
         lst.Add(New GARDENIA.AEListItemString("1", "&January", "&Janvier"))
         lst.Add(New GARDENIA.AEListItemString("2", "&February", "&Février"))
         lst.Add(New GARDENIA.AEListItemString("3", "&March", "&Mars"))
         lst.Add(New GARDENIA.AEListItemString("4", "&April", "&Avril"))
         ' March already holds M, so May uses its second letter. June and July likewise fall to u
         ' and l after January's J. August takes g in English and t in French because April and
         ' Avril hold A.
         lst.Add(New GARDENIA.AEListItemString("5", "Ma&y", "Ma&i"))
         lst.Add(New GARDENIA.AEListItemString("6", "J&une", "J&uin"))
         lst.Add(New GARDENIA.AEListItemString("7", "Ju&ly", "Jui&llet"))
         lst.Add(New GARDENIA.AEListItemString("8", "Au&gust", "Aoû&t"))
         lst.Add(New GARDENIA.AEListItemString("9", "&September", "&Septembre"))
         lst.Add(New GARDENIA.AEListItemString("10", "&October", "&Octobre"))
         lst.Add(New GARDENIA.AEListItemString("11", "&November", "&Novembre"))
         lst.Add(New GARDENIA.AEListItemString("12", "&December", "&Décembre"))
      End If
   End Sub

#End Region

End Class
