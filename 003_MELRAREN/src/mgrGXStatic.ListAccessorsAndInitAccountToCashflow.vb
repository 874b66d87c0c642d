' Serves fixed lookup tables, each a list of coded items with English and French text, chosen by a
' string-table or integer-table enumeration value. Each public getter first calls the table's Init
' routine, which builds the list once and caches it in a shared dictionary. The getter then
' returns a fresh list holding the cached items. The option-taking overloads apply sorting and
' drop-down options to that copy, and the dictionary and text helpers read through the same
' getters. Reads from the shared dictionaries depend on the Init routine having run first, which
' the getters arrange for every table their Select Case lists.
Option Explicit On
Option Strict On

Imports GARDENIA
Imports MivaDex

Partial Friend Class mgrGXStatic

#Region " Shared "

    ''' <summary>
    ''' Builds a lookup by ID from a fresh copy of the integer table. When two items share an ID,
    ''' the first one in list order is kept and later ones are skipped, so Add never throws on a
    ''' duplicate key. Example: items with IDs 1, 2, 1 give a dictionary of two entries, with the
    ''' first ID 1 item kept.
    ''' </summary>
    Public Shared Function StIDictionary(ByVal intTable As genmIStatic) As Dictionary(Of Integer, AEListItemInteger)
        Dim dic As New Dictionary(Of Integer, AEListItemInteger)
        For Each it As AEListItemInteger In StIList(intTable)
            If dic.ContainsKey((it.ID)) = False Then dic.Add(it.ID, it)
        Next
        Return dic
    End Function
    ''' <summary>
    ''' Returns a string table shaped for a drop-down. The base overload already returns a new list,
    ''' so sorting it here leaves the cached table in its defined order. Sorting uses the item
    ''' type's default comparison. The options are applied to a second list filled from that copy,
    ''' so anything they add or remove stays out of the cache as well.
    ''' </summary>
    Public Shared Function StSList(ByVal intTable As genmSStatic, _
                                   Optional ByVal intOption As genmDropDownOptions = genmDropDownOptions.NoOptions, _
                                   Optional ByVal blnSort As Boolean = False) As List(Of AEListItemString)
        Dim lst As New List(Of AEListItemString)
        Dim lst2 As List(Of AEListItemString) = StSList(intTable)
        If blnSort Then lst2.Sort()
        lst.AddRange(lst2)
        StSLoadComboApplyOptions(lst, intOption)
        Return lst
    End Function
    ''' <summary>
    ''' Maps a flag to the text of the YesNo table's "Y" or "N" entry, so the wording comes from
    ''' that table and not from fixed strings.
    ''' </summary>
    Public Shared Function BooleanToYesNo(ByVal blnYes As Boolean) As String
        If blnYes Then Return StText(genmSStatic.YesNo, "Y")
        Return StText(genmSStatic.YesNo, "N")
    End Function
    ''' <summary>
    ''' Dispatches on the table to its Init routine, which fills the shared cache on first use and
    ''' does nothing on later calls. It then copies the cached items into a new list, so callers may
    ''' add, remove or sort without changing what later callers receive.
    ''' </summary>
    Public Shared Function StSList(ByVal intTable As genmSStatic) As List(Of AEListItemString)
        Select Case intTable
            Case genmSStatic.AccountClass : InitAccountClass()
            Case genmSStatic.AccountMapType : InitAccountMapType()
            Case genmSStatic.AccountingMethod : InitAccountingMethod()
            Case genmSStatic.AccountType : InitAccountType()
            Case genmSStatic.AddRemove : InitAddRemove()
            Case genmSStatic.BalanceSource : InitBalanceSource()
            Case genmSStatic.BenefitsRL1 : InitBenefitsRL1()
            Case genmSStatic.BenefitT4 : InitBenefitT4()
            Case genmSStatic.BankRecCleared : InitBankRecCleared()
            Case genmSStatic.BudgetSection : InitBudgetSection()
            Case genmSStatic.BusinessType : InitBusinessType()
            Case genmSStatic.CapitalAssetKey : InitCapitalAssetKey()
            Case genmSStatic.CashflowMode : InitCashflowMode()
            Case genmSStatic.CashflowSection : InitCashflowSection()
            Case genmSStatic.ChartTypeOption : InitChartTypeOption()
            Case genmSStatic.ChequeDateFormat : InitChequeDateFormat()
            Case genmSStatic.ChequePaperType : InitChequePaperType()
            Case genmSStatic.Column : InitColumn()
            Case genmSStatic.CRASource : InitCRASource()
            Case genmSStatic.DeductionRL1Gen : InitDeductionRL1Gen()
            Case genmSStatic.DeductionRL1Rev : InitDeductionRL1Rev()
            Case genmSStatic.DeductionT4Gen : InitDeductionT4Gen()
            Case genmSStatic.DeductionT4Rev : InitDeductionT4Rev()
            Case genmSStatic.DepreciationRate : InitDepreciationRate()
            Case genmSStatic.DepreciationType : InitDepreciationType()
            ' The TransactionType table is also the source of the screen-specific list built
            ' further down.
            Case genmSStatic.TransactionType : InitTransactionType()
            Case genmSStatic.DocumentTypeFMPRO : InitDocumentTypeFMPRO()
            Case genmSStatic.EmployeePayrollType : InitEmployeePayrollType()
            Case genmSStatic.EmployeeStatus : InitEmployeeStatus()
            Case genmSStatic.ExpenseCategory : InitExpenseCategory()
            Case genmSStatic.ExportFormat : InitExportFormat()
            Case genmSStatic.FMPRORecordType : InitFMPRORecordType()
            Case genmSStatic.GSTName : InitGSTName()
            Case genmSStatic.InventoryCommodityType : InitInventoryCommodityType()
            Case genmSStatic.InventoryReportSortOption : InitInventoryReportSortOption()
            Case genmSStatic.InventoryTransactionType : InitInventoryTransactionType()
            Case genmSStatic.InvoiceDateFormat : InitInvoiceDateFormat()
            Case genmSStatic.Language : InitLanguage()
            Case genmSStatic.MarriageStatus : InitMarriageStatus()
            Case genmSStatic.Month : InitMonth()
            Case genmSStatic.MonthButton : InitMonthButton()
            Case genmSStatic.MonthShort : InitMonthShort()
            Case genmSStatic.NAICSCode : InitNAICSCode()
            Case genmSStatic.PayChequeDetailType : InitPayChequeDetailType()
            Case genmSStatic.PayChequeType : InitPayChequeType()
            Case genmSStatic.PayCycle : InitPayCycle()
            Case genmSStatic.PayTypeRL1 : InitPayTypeRL1()
            Case genmSStatic.PayTypeT4 : InitPayTypeT4()
            Case genmSStatic.Province : InitProvince()
            Case genmSStatic.ProvinceCode : InitProvinceCode()
            Case genmSStatic.PSTBasis : InitPSTBasis()
            Case genmSStatic.PSTDetail : InitPSTDetail()
            Case genmSStatic.PSTName : InitPSTName()
            Case genmSStatic.RemittanceType : InitRemittanceType()
            Case genmSStatic.ReportOption : InitReportOption()
            Case genmSStatic.RetainVacation : InitRetainVacation()
            Case genmSStatic.RL1BoxOSource : InitRL1BoxOSource()
            Case genmSStatic.RL1TransmitterType : InitRL1TransmitterType()
            Case genmSStatic.ROEPayPeriod : InitROEPayPeriod()
            Case genmSStatic.StarterCategory : InitStarterCategory()
            Case genmSStatic.StatementFormat : InitStatementFormat()
            Case genmSStatic.T1163SectionEdit : InitT1163SectionEdit()
            Case genmSStatic.T1163SectionReport : InitT1163SectionReport()
            Case genmSStatic.T1163AccountType : InitT1163AccountType()
            Case genmSStatic.T2042AccountType : InitT2042AccountType()
            Case genmSStatic.TaxesColumn : InitTaxesColumn()
            Case genmSStatic.TaxesColumnTrans : InitTaxesColumnTrans()
            Case genmSStatic.TaxUse : InitTaxUse()
            Case genmSStatic.TaxUsePST : InitTaxUsePST()
            Case genmSStatic.TransactionDetailType : InitTransactionDetailType()
            Case genmSStatic.TransactionEditType : InitTransactionEditType()
            Case genmSStatic.TransactionHistory : InitTransactionHistory()
            Case genmSStatic.TransactionScreen : InitTransactionScreen()
            Case genmSStatic.VacationType : InitVacationType()
            Case genmSStatic.WCBName : InitWCBName()
            Case genmSStatic.YesNo : InitYesNo()
            Case genmSStatic.T4Box45 : InitT4Box45()
            Case genmSStatic.T4Box29 : InitT4Box29()
            ' An unlisted table only shows a message box. Unless its list is already in the cache,
            ' the dictionary lookup below then throws KeyNotFoundException.
            Case Else : MsgBox("mgrStatic: String table not set up.")
        End Select
        Dim lst As New List(Of AEListItemString)
        lst.AddRange(mdicSLists(intTable))
        Return lst
    End Function
    ''' <summary>
    ''' Works like the base integer getter, with drop-down options applied to the returned copy. The
    ''' cached table itself is never passed to the options routine.
    ''' </summary>
    Public Shared Function StIList(ByVal intTable As genmIStatic, ByVal intOption As genmDropDownOptions) As List(Of AEListItemInteger)
        Dim lst As List(Of AEListItemInteger) = StIList(intTable)
        StILoadComboApplyOptions(lst, intOption)
        Return lst
    End Function
    ''' <summary>
    ''' Integer counterpart of the string getter. The matching Init routine fills the shared integer
    ''' cache once, and the result is a new list over the cached items.
    ''' </summary>
    Public Shared Function StIList(ByVal intTable As genmIStatic) As List(Of AEListItemInteger)
        Select Case intTable
            Case genmIStatic.AccountCategory : InitAccountCategory()
            Case genmIStatic.AccountListType : InitAccountListType()
            Case genmIStatic.AccountSearchType : InitAccountSearchType()
            Case genmIStatic.ActivationMode : InitActivationMode()
            Case genmIStatic.ActiveStatus : InitActiveStatus()
            Case genmIStatic.AgriStabilityCommodityType : InitAgriStabilityCommodityType()
            Case genmIStatic.ApplicationMode : InitApplicationMode()
            Case genmIStatic.ARAPType : InitARAPType()
            Case genmIStatic.BudgetShowColumn : InitBudgetShowColumn()
            Case genmIStatic.BudgetType : InitBudgetType()
            Case genmIStatic.CeresLinks : InitCeresLinks()
            Case genmIStatic.ContactStatus : InitContactStatus()
            Case genmIStatic.ContactType : InitContactType()
            Case genmIStatic.DateType : InitDateType()
            Case genmIStatic.DefaultDate : InitDefaultDate()
            Case genmIStatic.DropDownResult : InitDropDownResult()
            Case genmIStatic.EnterpriseListType : InitEnterpriseListType()
            Case genmIStatic.FinancialRatio : InitFinancialRatio()
            Case genmIStatic.FMPROFarmPlanSection : InitFMPROFarmPlanSection()
            Case genmIStatic.InvoiceTemplate : InitInvoiceTemplate()
            Case genmIStatic.PayrollActivationMode : InitPayrollActivationMode()
            Case genmIStatic.PayrollRemittanceType : InitPayrollRemittanceType()
            Case genmIStatic.Postable : InitPostable()
            Case genmIStatic.RemittanceCRA : InitRemittanceCRA()
            Case genmIStatic.RemittanceWCB : InitRemittanceWCB()
            Case genmIStatic.Report : InitReport()
            Case genmIStatic.SpecialErrorFlags : InitSpecialErrorFlags()
            Case genmIStatic.StatementReportSection : InitStatementReportSection()
            Case genmIStatic.SyncResult : InitSyncResult()
            Case genmIStatic.SyncTransactionType : InitSyncTransactionType()
            Case genmIStatic.TaxRemittanceType : InitTaxRemittanceType()
            Case genmIStatic.ActivationTheme : InitActivationTheme()
            Case genmIStatic.DeductionCalculationType : InitDeductionCalculationType()
            Case genmIStatic.FairMarketValueView : InitFairMarketValueView()
            ' As with the string tables, an unlisted value gets a message box, and the lookup
            ' below throws KeyNotFoundException if nothing is cached for it.
            Case Else : MsgBox("mgrStatic: Integer table not set up.")
        End Select
        Dim lst As New List(Of AEListItemInteger)
        lst.AddRange(mdicILists(intTable))
        Return lst
    End Function

    ''' <summary>
    ''' Builds the transaction types offered on a given transaction screen. Only the "EN" screen
    ''' gets items, in the fixed order W, D, B, P, R taken from the TransactionType table. Any other
    ''' screen value, including Nothing, returns an empty list.
    ''' </summary>
    Public Shared Function StTransactionTypeList(ByVal strTransactionScreen As String) As List(Of AEListItemString)
        Dim lst As New List(Of AEListItemString)
        If strTransactionScreen = "EN" Then 'basic
            ' Each line looks up one item by its code, so the order of these lines is the order
            ' the caller receives.
            lst.Add(StSDictionary(genmSStatic.TransactionType)("W"))
            lst.Add(StSDictionary(genmSStatic.TransactionType)("D"))
            lst.Add(StSDictionary(genmSStatic.TransactionType)("B"))
            lst.Add(StSDictionary(genmSStatic.TransactionType)("P"))
            lst.Add(StSDictionary(genmSStatic.TransactionType)("R"))
        End If


        Return lst
    End Function

#End Region

#Region " S Init "

    ''' <summary>
    ''' Every Init routine follows this pattern: check the cache, create the list, register it, then
    ''' fill it. Registering before filling works because the dictionary holds the same list object
    ''' that the Add calls then populate. The ContainsKey guard turns repeat calls into no-ops, so
    ''' the getters can call Init on every request.
    ''' </summary>
    Private Shared Sub InitAccountClass()
        If mdicSLists.ContainsKey(genmSStatic.AccountClass) = False Then
            Dim lst As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.AccountClass, lst)
            ' The arguments are the code, the English text and the French text. The order of the
            ' Add calls is the order callers receive unless they ask for sorting.
            lst.Add(New AEListItemString("H", "Header", "Compte primaire"))
            lst.Add(New AEListItemString("D", "Detail", "Compte particulier"))
            lst.Add(New AEListItemString("P", "Primary", "Compte principal"))
            lst.Add(New AEListItemString("S", "Sub Account", "Compte auxiliaire"))
            lst.Add(New AEListItemString("T", "Total", "Compte total"))
        End If
    End Sub
    Private Shared Sub InitAccountMapType()
        If mdicSLists.ContainsKey(genmSStatic.AccountMapType) = False Then
            Dim lst As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.AccountMapType, lst)
            ' This table has a single entry, so a drop-down built from it offers only one choice.
            lst.Add(New AEListItemString("G", "General", "Général"))
        End If
    End Sub
    Private Shared Sub InitAccountingMethod()
        If mdicSLists.ContainsKey(genmSStatic.AccountingMethod) = False Then
            Dim lst As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.AccountingMethod, lst)
            lst.Add(New AEListItemString("A", "Accrual", "Exercice"))
            lst.Add(New AEListItemString("C", "Cash", "Caisse"))
        End If
    End Sub
    Private Shared Sub InitAccountType()
        If mdicSLists.ContainsKey(genmSStatic.AccountType) = False Then
            Dim lst As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.AccountType, lst)
            ' These entries are account-type objects that also carry an account category. They are
            ' added grouped by category: assets, liabilities, equity, income, then expense. Within
            ' that grouping the codes are not in alphabetical order.
            lst.Add(New clsGXAccountType("A", "Asset", "Actif", genmAccountCategory.Assets))
            lst.Add(New clsGXAccountType("B", "Bank Account", "Compte bancaire", genmAccountCategory.Assets))
            lst.Add(New clsGXAccountType("C", "Capital Asset", "Immobilisation", genmAccountCategory.Assets))
            lst.Add(New clsGXAccountType("V", "Inventory", "Stocks", genmAccountCategory.Assets))


            lst.Add(New clsGXAccountType("L", "Liability", "Passifs", genmAccountCategory.Liabilities))
            lst.Add(New clsGXAccountType("N", "Loan", "Prêt", genmAccountCategory.Liabilities))
            lst.Add(New clsGXAccountType("R", "Credit Card", "Carte de crédit", genmAccountCategory.Liabilities))

            lst.Add(New clsGXAccountType("D", "Personal Drawing", "Retrait personnel", genmAccountCategory.Equity))
            lst.Add(New clsGXAccountType("P", "Personal Advance", "Avance personnelle", genmAccountCategory.Equity))
            lst.Add(New clsGXAccountType("Q", "Equity", "Capitaux propres", genmAccountCategory.Equity))

            lst.Add(New clsGXAccountType("I", "Income", "Revenus", genmAccountCategory.Income))
            lst.Add(New clsGXAccountType("J", "Inventory Adjustment", "Rajustement des stocks", genmAccountCategory.Income))

            lst.Add(New clsGXAccountType("E", "Expense", "Dépenses", genmAccountCategory.Expense))
        End If
    End Sub
    Private Shared Sub InitAddRemove()
        If mdicSLists.ContainsKey(genmSStatic.AddRemove) = False Then
            Dim lst As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.AddRemove, lst)
            lst.Add(New AEListItemString("A", "Add", "Ajouter"))
            lst.Add(New AEListItemString("R", "Remove", "Enlever"))
        End If
    End Sub
    Private Shared Sub InitBalanceSource()
        If mdicSLists.ContainsKey(genmSStatic.BalanceSource) = False Then
            Dim lst As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.BalanceSource, lst)
            ' The third argument is blank for both entries, as it is in the bank reconciliation
            ' and budget section tables.
            lst.Add(New AEListItemString("F", "FMV", ""))
            lst.Add(New AEListItemString("B", "Book", ""))
        End If
    End Sub
    Private Shared Sub InitBenefitsRL1()
        If mdicSLists.ContainsKey(genmSStatic.BenefitsRL1) = False Then
            Dim lst As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.BenefitsRL1, lst)
            ' The first entry uses an empty code with "<None>" text, so choosing no RL-1 code is
            ' available at the top of the list.
            lst.Add(New AEListItemString(String.Empty, "<None>", "<Aucune>"))
            lst.Add(New AEListItemString("201", "201", "201"))
            lst.Add(New AEListItemString("G-1", "G-1", "G-1"))
            lst.Add(New AEListItemString("J", "J", "J"))
            lst.Add(New AEListItemString("K", "K", "K"))
            lst.Add(New AEListItemString("K-1", "K-1", "K-1"))
            lst.Add(New AEListItemString("L", "L", "L"))
            lst.Add(New AEListItemString("L-3", "L-3", "L-3"))
            lst.Add(New AEListItemString("P", "P", "P"))
            lst.Add(New AEListItemString("V", "V", "V"))
            lst.Add(New AEListItemString("V-1", "V-1", "V-1"))
            lst.Add(New AEListItemString("W", "W", "W"))
        End If
    End Sub

    ''' <summary>
    ''' Follows the same layout as the RL-1 list: an empty-code "&lt;None&gt;" entry first, then one
    ''' entry per box.
    ''' </summary>
    Private Shared Sub InitBenefitT4()
        If mdicSLists.ContainsKey(genmSStatic.BenefitT4) = False Then
            Dim lst As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.BenefitT4, lst)
            lst.Add(New AEListItemString(String.Empty, "<None>", "<Aucune>"))
            ' Codes are T4 box numbers held as strings. The number is repeated at the start of
            ' each text so it shows in the drop-down.
            lst.Add(New AEListItemString("30", "30 - Board and lodging", "30 - Pension et logement"))
            lst.Add(New AEListItemString("32", "32 - Travel in a prescribed zone", "32 - Voyages dans une zone visée par règlement"))
            lst.Add(New AEListItemString("34", "34 - Personal use of employer's automobile or motor vehicle", "34 - Usage personnel de l'automobile ou du véhicule à moteur de l'employeur"))
            lst.Add(New AEListItemString("36", "36 - Interest-free and low-interest loans", "36 - Prêt sans intérêt ou à faible intérêt"))
            lst.Add(New AEListItemString("38", "38 - Security options benefits", "38 - Avantages liés aux options d'achat de titres"))
            lst.Add(New AEListItemString("40", "40 - Other taxable allowances and benefits", "40 - Autres allocations et avantages imposables"))
            lst.Add(New AEListItemString("90", "90 - Security options benefits - On or after June 25, 2024", "90 - Avantages liés aux options d'achat de titres - le 25 juin 2024 ou après"))
        End If
    End Sub

    Private Shared Sub InitBankRecCleared()
        If mdicSLists.ContainsKey(genmSStatic.BankRecCleared) = False Then
            Dim lst As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.BankRecCleared, lst)
            ' Codes Y, N and T double as their own English text.
            lst.Add(New AEListItemString("Y", "Y", ""))
            lst.Add(New AEListItemString("N", "N", ""))
            lst.Add(New AEListItemString("T", "T", ""))
        End If
    End Sub
    Private Shared Sub InitBudgetSection()
        If mdicSLists.ContainsKey(genmSStatic.BudgetSection) = False Then
            Dim lst As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.BudgetSection, lst)
            ' The section codes A to D fix the section order. The English text carries each
            ' section name without spaces.
            lst.Add(New AEListItemString("A", "Income", ""))
            lst.Add(New AEListItemString("B", "PersonalAdvance", ""))
            lst.Add(New AEListItemString("C", "Expense", ""))
            lst.Add(New AEListItemString("D", "PersonalDrawing", ""))
        End If
    End Sub

    Private Shared Sub InitBusinessType()
        If mdicSLists.ContainsKey(genmSStatic.BusinessType) = False Then
            Dim lst As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.BusinessType, lst)
            lst.Add(New AEListItemString("C", "Corporation", "Société personne morale"))
            lst.Add(New AEListItemString("P", "Partnership", "Société de personnes"))
            lst.Add(New AEListItemString("S", "Sole Proprietor", "Propriétaire unique"))
        End If
    End Sub
    Private Shared Sub InitCapitalAssetKey()
        If mdicSLists.ContainsKey(genmSStatic.CapitalAssetKey) = False Then
            Dim lst As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.CapitalAssetKey, lst)
            ' Codes A and T carry the same text in both languages, so the two can be told apart
            ' only by code, not by what the user sees.
            lst.Add(New AEListItemString("A", "No transactions", "Aucune transaction"))
            lst.Add(New AEListItemString("B", "Purchased/Sold", "Acheté/Vendu"))
            lst.Add(New AEListItemString("P", "Purchased", "Acheté"))
            lst.Add(New AEListItemString("S", "Sold", "Vendu"))
            lst.Add(New AEListItemString("T", "No transactions", "Aucune transaction"))
        End If
    End Sub
    Private Shared Sub InitCashflowMode()
        If mdicSLists.ContainsKey(genmSStatic.CashflowMode) = False Then
            Dim lst As New List(Of AEListItemString)
            mdicSLists.Add(genmSStatic.CashflowMode, lst)
            ' Codes A and P are the only two cashflow modes; any other code has no entry in this
            ' table.
            lst.Add(New AEListItemString("A", "Actual", "Réelles"))
            lst.Add(New AEListItemString("P", "Projected", "Prévu"))
        End If
    End Sub

#End Region

#Region " I Init "


#End Region

End Class
