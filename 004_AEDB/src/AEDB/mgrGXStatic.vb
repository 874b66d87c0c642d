' Serves fixed bilingual lookup tables, each a list of code, English and French items, keyed
' either by a string code (genmSStatic tables) or by an integer (genmIStatic tables). StSList and
' StIList are the entry points: they run the table's Init routine, which builds and caches the
' list in mdicSLists or mdicILists on first use, then hand back a fresh copy. StSDictionary and
' StIDictionary rebuild an ID-keyed dictionary from that copy on every call, and the object, text,
' existence and typed getters all read through them. Help-topic lookups use a separate map,
' mdicHelpContext, readied by InitHelpContext before each lookup.
Namespace AEDB
 Partial Friend Class mgrGXStatic

#Region " Storage "

    ''' <summary>
    ''' Maps a normalized form key, optionally followed by ",param", to a help topic; it has no
    ''' initializer here, which is why StHelpTopic calls InitHelpContext before reading it.
    ''' </summary>
    Private Shared mdicHelpContext As Dictionary(Of String, String)

    ''' <summary>
    ''' Cache of built string-keyed tables, one list per genmSStatic value; the ContainsKey guard in
    ''' each Init routine means a table is built at most once and later requests reuse the same
    ''' list.
    ''' </summary>
    Private Shared mdicSLists As New Dictionary(Of genmSStatic, List(Of agxListItemString))
    ''' <summary>
    ''' Integer-keyed counterpart of mdicSLists, filled the same way by the Init routines for
    ''' genmIStatic tables and read back only through StIList.
    ''' </summary>
    Private Shared mdicILists As New Dictionary(Of genmIStatic, List(Of agxListItemInteger))

#End Region

    ''' <summary>
    ''' Builds the lookup key from the form name plus an optional comma-separated parameter, folds
    ''' form names to the frm prefix, and returns the mapped topic, or an empty string when the key
    ''' is unknown.
    ''' </summary>
    Public Shared Function StHelpTopic(strFormName As String, Optional strParam As String = "") As String

        Dim strReturn As String = strFormName
        ' An empty parameter adds nothing, so the key is the bare form name; for example,
        ' ("frmGXSample", "Edit") gives "frmGXSample,Edit".
        If Not strParam = "" Then strReturn &= "," & strParam
        ' Replace changes every occurrence, so the example becomes "frmSample,Edit"; both naming
        ' styles of a form therefore share one help entry.
        strReturn = strReturn.Replace("frmGX", "frm")

        ' Must run before the ContainsKey check: the field has no initializer, and ContainsKey on
        ' a Nothing dictionary raises NullReferenceException.
        InitHelpContext()

        If mdicHelpContext.ContainsKey(strReturn) Then
            Return mdicHelpContext.Item(strReturn)
        Else
            Return ""
        End If

    End Function

#Region " Get objects "

    ''' <summary>
    ''' Returns the raw list item for a string code, or Nothing when the code is absent. Callers
    ''' must not pass Nothing, because Dictionary.ContainsKey raises ArgumentNullException for a
    ''' null key. Each StSDictionary call rebuilds the dictionary, so a hit costs two full builds.
    ''' </summary>
    Public Shared Function StObject(intTable As genmSStatic, strID As String) As agxListItemString
        If StSDictionary(intTable).ContainsKey(strID) Then
            Return StSDictionary(intTable).Item(strID)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Integer-table version; an Integer cannot be Nothing, so there is no null case, and unknown
    ''' IDs return Nothing.
    ''' </summary>
    Public Shared Function StObject(intTable As genmIStatic, intID As Integer) As agxListItemInteger
        If StIDictionary(intTable).ContainsKey(intID) Then
            Return StIDictionary(intTable).Item(intID)
        Else
            Return Nothing
        End If
    End Function

#End Region

#Region " Table-specific object getters "

    ''' <summary>
    ''' Typed getters share one pattern. In VB, strID = Nothing is True for both Nothing and an
    ''' empty string, so either returns Nothing without a lookup. A hit is converted to the getter's
    ''' clsGX type on return, so the table must have been filled with that subclass, or the
    ''' conversion raises InvalidCastException.
    ''' </summary>
    Public Shared Function StCashflowSection(strID As String) As clsGXCashflowSection
        If strID = Nothing Then Return Nothing
        If StSDictionary(genmSStatic.CashflowSection).ContainsKey(strID) Then Return StSDictionary(genmSStatic.CashflowSection).Item(strID)
        Return Nothing
    End Function

    Public Shared Function StChequeDateFormat(strID As String) As clsGXChequeDateFormat
        If strID = Nothing Then Return Nothing
        ' As in every typed getter, the dictionary is built once for the ContainsKey test and
        ' again for Item.
        If StSDictionary(genmSStatic.ChequeDateFormat).ContainsKey(strID) Then Return StSDictionary(genmSStatic.ChequeDateFormat).Item(strID)
        Return Nothing
    End Function

    Public Shared Function StChequePaperType(strID As String) As clsGXChequePaperType
        If strID = Nothing Then Return Nothing
        If StSDictionary(genmSStatic.ChequePaperType).ContainsKey(strID) Then Return StSDictionary(genmSStatic.ChequePaperType).Item(strID)
        Return Nothing
    End Function

    Public Shared Function StCRASource(strID As String) As clsGXCRASource
        If strID = Nothing Then Return Nothing
        If StSDictionary(genmSStatic.CRASource).ContainsKey(strID) Then Return StSDictionary(genmSStatic.CRASource).Item(strID)
        Return Nothing
    End Function

    ''' <summary>
    ''' Integer IDs need no Nothing guard; any ID not present in the FinancialRatio table returns
    ''' Nothing.
    ''' </summary>
    Public Shared Function StFinancialRatio(intID As Integer) As clsGXFinancialRatio
        If StIDictionary(genmIStatic.FinancialRatio).ContainsKey(intID) Then Return StIDictionary(genmIStatic.FinancialRatio).Item(intID)
        Return Nothing
    End Function

    Public Shared Function StInventoryTransactionType(strID As String) As clsGXInventoryTransactionType
        If strID = Nothing Then Return Nothing
        If StSDictionary(genmSStatic.InventoryTransactionType).ContainsKey(strID) Then Return StSDictionary(genmSStatic.InventoryTransactionType).Item(strID)
        Return Nothing
    End Function

    Public Shared Function StInvoiceDateFormat(strID As String) As clsGXInvoiceDateFormat
        If strID = Nothing Then Return Nothing
        If StSDictionary(genmSStatic.InvoiceDateFormat).ContainsKey(strID) Then Return StSDictionary(genmSStatic.InvoiceDateFormat).Item(strID)
        Return Nothing
    End Function

    Public Shared Function StPayCycle(strID As String) As clsGXPayCycle
        If strID = Nothing Then Return Nothing
        If StSDictionary(genmSStatic.PayCycle).ContainsKey(strID) Then Return StSDictionary(genmSStatic.PayCycle).Item(strID)
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns every Report item as clsGXReports in reversed sort order. ConvertAll casts each
    ''' item, Sort uses clsGXReports' own comparison, and Reverse flips the result, so the greatest
    ''' item under that comparison comes first. The list is new on each call, so callers may reorder
    ''' it without touching the cache, though the items themselves are shared.
    ''' </summary>
    Public Shared Function StReports() As List(Of clsGXReports)
        Dim lst As List(Of clsGXReports) = StIList(genmIStatic.Report).ConvertAll(New Converter(Of agxListItemInteger, clsGXReports)(AddressOf ConvertReporttoInteger))
        ' List.Sort with no comparer needs clsGXReports to be comparable; if it is not, Sort
        ' raises InvalidOperationException.
        lst.Sort()
        lst.Reverse()
        Return lst
    End Function

    ''' <summary>Converter for StReports: each Report list item is a clsGXReports.</summary>
    Private Shared Function ConvertReporttoInteger(ByVal obj As agxListItemInteger) As clsGXReports
        ' An item of any other type in the Report table raises InvalidCastException here and
        ' aborts the whole StReports conversion.
        Return CType(obj, clsGXReports)
    End Function

    ''' <summary>
    ''' Single-report overload: looks the ID up in the Report dictionary and returns Nothing when it
    ''' is absent.
    ''' </summary>
    Public Shared Function StReports(intID As Integer) As clsGXReports
        If StIDictionary(genmIStatic.Report).ContainsKey(intID) Then Return StIDictionary(genmIStatic.Report).Item(intID)
        Return Nothing
    End Function

    Public Shared Function StTransactionDetailType(strID As String) As clsGXTransactionDetailType
        If strID = Nothing Then Return Nothing
        If StSDictionary(genmSStatic.TransactionDetailType).ContainsKey(strID) Then Return StSDictionary(genmSStatic.TransactionDetailType).Item(strID)
        Return Nothing
    End Function

    Public Shared Function StTransactionType(strID As String) As clsGXTransactionType
        If strID = Nothing Then Return Nothing
        If StSDictionary(genmSStatic.TransactionType).ContainsKey(strID) Then Return StSDictionary(genmSStatic.TransactionType).Item(strID)
        Return Nothing
    End Function

#End Region

#Region " IDs, Text, Exists "

    ''' <summary>
    ''' Uses Is Nothing rather than = Nothing, so only Nothing is screened out (ContainsKey rejects
    ''' a null key), while an empty string still goes to the lookup. The returned value is the
    ''' item's Text property.
    ''' </summary>
    Public Shared Function StText(intTable As genmSStatic, strID As String) As String
        If strID Is Nothing Then Return String.Empty
        If StSDictionary(intTable).ContainsKey(strID) Then Return StSDictionary(intTable).Item(strID).Text
        Return ""
    End Function

    ''' <summary>
    ''' Reverse lookup by display text: scans the table in Init order and returns the ID of the
    ''' first item whose English or French text equals strText, or 0 when nothing matches.
    ''' </summary>
    Public Shared Function StID(intTable As genmIStatic, strText As String) As Integer
        For Each i As agxListItemInteger In StIList(intTable)
            If i.EnglishText = strText Or i.FrenchText = strText Then Return i.ID
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Same first-match scan for string tables. In CapitalAssetKey, "No transactions" matches both
    ''' A and T, and A is returned because it is added first; no match returns an empty string.
    ''' </summary>
    Public Shared Function StID(intTable As genmSStatic, strText As String) As String
        For Each i As agxListItemString In StSList(intTable)
            If i.EnglishText = strText Or i.FrenchText = strText Then Return i.ID
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Unknown IDs yield an empty string rather than Nothing, so callers can display the result
    ''' directly.
    ''' </summary>
    Public Shared Function StText(intTable As genmIStatic, intID As Integer) As String
        If StIDictionary(intTable).ContainsKey(intID) Then Return StIDictionary(intTable).Item(intID).Text
        Return ""
    End Function

    ''' <summary>
    ''' Returns False for Nothing instead of letting ContainsKey throw ArgumentNullException.
    ''' </summary>
    Public Shared Function StExists(intTable As genmSStatic, strID As String) As Boolean
        If strID Is Nothing Then Return False
        Return StSDictionary(intTable).ContainsKey(strID)
    End Function

    Public Shared Function StExists(intTable As genmIStatic, intID As Integer) As Boolean
        Return StIDictionary(intTable).ContainsKey(intID)
    End Function

    ''' <summary>
    ''' Translates by English text with a first-match scan; in AccountingMethod, "Cash" gives
    ''' "Comptabilité de caisse". English text that is not in the table gives an empty string.
    ''' </summary>
    Public Shared Function StFrenchByEnglish(intTable As genmSStatic, strEnglish As String) As String
        For Each i As agxListItemString In StSList(intTable)
            If i.EnglishText = strEnglish Then Return i.FrenchText
        Next
        Return ""
    End Function
    ''' <summary>
    ''' Integer-table twin of the scan above, with the same first-match rule and the same no-match
    ''' result.
    ''' </summary>
    Public Shared Function StFrenchByEnglish(intTable As genmIStatic, strEnglish As String) As String
        For Each i As agxListItemInteger In StIList(intTable)
            If i.EnglishText = strEnglish Then Return i.FrenchText
        Next
        Return String.Empty
    End Function

#End Region

#Region " Lists "

    ''' <summary>
    ''' Builds a new code-to-item dictionary from a fresh copy of the table on every call, so each
    ''' use costs a full scan. When two items share a code, the first in Init order is kept and
    ''' later ones are skipped.
    ''' </summary>
    Public Shared Function StSDictionary(intTable As genmSStatic) As Dictionary(Of String, agxListItemString)
        Dim dic As New Dictionary(Of String, agxListItemString)
        For Each lstitm As agxListItemString In StSList(intTable)
            ' The empty Then branch is what skips duplicates; calling Add alone would raise
            ' ArgumentException on a repeated key.
            If dic.ContainsKey(lstitm.ID) Then
            Else
                dic.Add(lstitm.ID, lstitm)
            End If
        Next
        Return dic
    End Function

    ''' <summary>
    ''' Same construction for integer tables; duplicate IDs keep the first item added by the Init
    ''' routine.
    ''' </summary>
    Public Shared Function StIDictionary(intTable As genmIStatic) As Dictionary(Of Integer, agxListItemInteger)
        Dim dic As New Dictionary(Of Integer, agxListItemInteger)
        For Each lstitm As agxListItemInteger In StIList(intTable)
            If dic.ContainsKey(lstitm.ID) Then
            Else
                dic.Add(lstitm.ID, lstitm)
            End If
        Next
        Return dic
    End Function

    ''' <summary>
    ''' Ensures the table is built by dispatching to its Init routine, then returns a new list
    ''' holding the cached items. Each Init routine returns at once after the first build, so
    ''' repeated calls neither rebuild nor duplicate items.
    ''' </summary>
    Public Shared Function StSList(intTable As genmSStatic) As List(Of agxListItemString)
        Select Case intTable
            Case genmSStatic.AccountClass
                InitAccountClass()
            Case genmSStatic.AccountMapType
                InitAccountMapType()
            Case genmSStatic.AccountingMethod
                InitAccountingMethod()
            Case genmSStatic.AccountType
                InitAccountType()
            Case genmSStatic.AddRemove
                InitAddRemove()
            Case genmSStatic.BalanceSource
                InitBalanceSource()
            Case genmSStatic.BenefitsRL1
                InitBenefitsRL1()
            Case genmSStatic.BenefitT4
                InitBenefitT4()
            Case genmSStatic.BankRecCleared
                InitBankRecCleared()
            Case genmSStatic.BudgetSection
                InitBudgetSection()
            Case genmSStatic.BusinessType
                InitBusinessType()
            Case genmSStatic.CapitalAssetKey
                InitCapitalAssetKey()
            Case genmSStatic.CashflowMode
                InitCashflowMode()
            Case genmSStatic.CashflowSection
                InitCashflowSection()
            Case genmSStatic.ChartTypeOption
                InitChartTypeOption()
            Case genmSStatic.ChequeDateFormat
                InitChequeDateFormat()
            Case genmSStatic.ChequePaperType
                InitChequePaperType()
            Case genmSStatic.Column
                InitColumn()
            Case genmSStatic.CRASource
                InitCRASource()
            Case genmSStatic.DeductionRL1Gen
                InitDeductionRL1Gen()
            Case genmSStatic.DeductionRL1Rev
                InitDeductionRL1Rev()
            Case genmSStatic.DeductionT4Gen
                InitDeductionT4Gen()
            Case genmSStatic.DeductionT4Rev
                InitDeductionT4Rev()
            Case genmSStatic.DepreciationRate
                InitDepreciationRate()
            Case genmSStatic.DepreciationType
                InitDepreciationType()
            Case genmSStatic.TransactionType
                InitTransactionType()
            Case genmSStatic.DocumentTypeFMPRO
                InitDocumentTypeFMPRO()
            Case genmSStatic.EmployeePayrollType
                InitEmployeePayrollType()
            Case genmSStatic.EmployeeStatus
                InitEmployeeStatus()
            Case genmSStatic.ExpenseCategory
                InitExpenseCategory()
            Case genmSStatic.ExportFormat
                InitExportFormat()
            Case genmSStatic.FMPRORecordType
                InitFMPRORecordType()
            Case genmSStatic.InventoryCommodityType
                InitInventoryCommodityType()
            Case genmSStatic.InventoryReportSortOption
                InitInventoryReportSortOption()
            Case genmSStatic.InventoryTransactionType
                InitInventoryTransactionType()
            Case genmSStatic.InvoiceDateFormat
                InitInvoiceDateFormat()
            Case genmSStatic.InvoicePaperType
                InitInvoicePaperType()
            Case genmSStatic.Language
                InitLanguage()
            Case genmSStatic.Month
                InitMonth()
            Case genmSStatic.MonthShort
                InitMonthShort()
            Case genmSStatic.PayChequeDetailType
                InitPayChequeDetailType()
            Case genmSStatic.PayChequeType
                InitPayChequeType()
            Case genmSStatic.PayCycle
                InitPayCycle()
            Case genmSStatic.PayTypeRL1
                InitPayTypeRL1()
            Case genmSStatic.PayTypeT4
                InitPayTypeT4()
            Case genmSStatic.Province
                InitProvince()
            Case genmSStatic.ProvinceCode
                InitProvinceCode()
            Case genmSStatic.PSTBasis
                InitPSTBasis()
            Case genmSStatic.PSTDetail
                InitPSTDetail()
            Case genmSStatic.RemittanceType
                InitRemittanceType()
            Case genmSStatic.ReportOption
                InitReportOption()
            Case genmSStatic.RetainVacation
                InitRetainVacation()
            Case genmSStatic.RL1BoxOSource
                InitRL1BoxOSource()
            Case genmSStatic.RL1TransmitterType
                InitRL1TransmitterType()
            Case genmSStatic.StarterCategory
                InitStarterCategory()
            Case genmSStatic.StatementFormat
                InitStatementFormat()
            Case genmSStatic.T1163SectionEdit
                InitT1163SectionEdit()
            Case genmSStatic.T1163SectionReport
                InitT1163SectionReport()
            Case genmSStatic.T1163AccountType
                InitT1163AccountType()
            Case genmSStatic.T2042AccountType
                InitT2042AccountType()
            Case genmSStatic.TaxesColumn
                InitTaxesColumn()
            Case genmSStatic.TaxesColumnTrans
                InitTaxesColumnTrans()
            Case genmSStatic.TaxUse
                InitTaxUse()
            Case genmSStatic.TransactionDetailType
                InitTransactionDetailType()
            Case genmSStatic.TransactionEditType
                InitTransactionEditType()
            Case genmSStatic.TransactionHistory
                InitTransactionHistory()
            Case genmSStatic.TransactionScreen
                InitTransactionScreen()
            Case genmSStatic.VacationType
                InitVacationType()
            Case genmSStatic.WCBName
                InitWCBName()
            Case genmSStatic.YesNo
                InitYesNo()
            ' An unhandled value only gets a message box; no list is registered for it, so the
            ' Item lookup below then raises KeyNotFoundException. A new genmSStatic value needs
            ' both a Case here and an Init routine.
            Case Else
                MsgBox("mgrStatic: String table not set up.")
        End Select

        ' Copying into a new list stops callers from adding to or removing from the cached list;
        ' the items are the same objects, so changing one changes it for every caller.
        Dim lst As New List(Of agxListItemString)
        lst.AddRange(mdicSLists.Item(intTable))
        Return lst

    End Function

    ''' <summary>
    ''' Integer-table counterpart of StSList, with the same build-once dispatch and copy-on-return.
    ''' </summary>
    Public Shared Function StIList(intTable As genmIStatic) As List(Of agxListItemInteger)
        Select Case intTable
            Case genmIStatic.AccountCategory
                InitAccountCategory()
            Case genmIStatic.AccountListType
                InitAccountListType()
            Case genmIStatic.ActiveStatus
                InitActiveStatus()
            Case genmIStatic.AgriStabilityCommodityType
                InitAgriStabilityCommodityType()
            Case genmIStatic.ApplicationMode
                InitApplicationMode()
            Case genmIStatic.ActivationMode
                InitActivationMode()
            Case genmIStatic.ContactStatus
                InitContactStatus()
            Case genmIStatic.ContactType
                InitContactType()
            Case genmIStatic.DefaultDate
                InitDefaultDate()
            Case genmIStatic.DropDownResult
                InitDropDownResult()
            Case genmIStatic.EnterpriseListType
                InitEnterpriseListType()
            Case genmIStatic.FinancialRatio
                InitFinancialRatio()
            Case genmIStatic.FMPROFarmPlanSection
                InitFMPROFarmPlanSection()
            Case genmIStatic.GSTName
                InitGSTName()
            Case genmIStatic.PayrollRemittanceType
                InitPayrollRemittanceType()
            Case genmIStatic.Postable
                InitPostable()
            Case genmIStatic.PSTName
                InitPSTName()
            Case genmIStatic.RemittanceCRA
                InitRemittanceCRA()
            Case genmIStatic.RemittanceWCB
                InitRemittanceWCB()
            Case genmIStatic.Report
                InitReport()
            Case genmIStatic.SyncResult
                InitSyncResult()
            Case genmIStatic.SyncTransactionType
                InitSyncTransactionType()
            Case genmIStatic.TaxRemittanceType
                InitTaxRemittanceType()
            Case genmIStatic.ActivationTheme
                InitActivationTheme()
            ' As with string tables, an unhandled value shows a message, and the Item lookup below
            ' then raises KeyNotFoundException.
            Case Else
                MsgBox("mgrStatic: Integer table not set up.")
        End Select

        Dim lst As New List(Of agxListItemInteger)
        lst.AddRange(mdicILists.Item(intTable))
        Return lst

    End Function

    ''' <summary>
    ''' Init routines share one shape: return if already cached, register an empty list, then add
    ''' items. Add order fixes the order of StSList results and decides which item wins the
    ''' first-match scans and the duplicate-code check.
    ''' </summary>
    Private Shared Sub InitAccountClass()
        If mdicSLists.ContainsKey(genmSStatic.AccountClass) Then Exit Sub

        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.AccountClass, lst)

        lst.Add(New agxListItemString("H", "Header", "Compte primaire"))
        lst.Add(New agxListItemString("D", "Detail", "Compte particulier"))
        lst.Add(New agxListItemString("P", "Primary", "Compte principal"))
        lst.Add(New agxListItemString("S", "Sub Account", "Compte auxiliaire"))
        lst.Add(New agxListItemString("T", "Total", "Compte total"))

    End Sub
    Private Shared Sub InitAccountMapType()
        If mdicSLists.ContainsKey(genmSStatic.AccountMapType) Then Exit Sub

        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.AccountMapType, lst)

        lst.Add(New agxListItemString("G", "General", "Général"))

    End Sub
    Private Shared Sub InitAccountingMethod()
        If mdicSLists.ContainsKey(genmSStatic.AccountingMethod) Then Exit Sub

        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.AccountingMethod, lst)

        lst.Add(New agxListItemString("A", "Accrual", "Comptabilité d'exercice"))
        lst.Add(New agxListItemString("C", "Cash", "Comptabilité de caisse"))

    End Sub
    ''' <summary>
    ''' Stores clsGXAccountType items, each tagged with a genmAccountCategory, in a list typed on
    ''' the base class; for example, "R" (Credit Card) is filed under Liabilities and "J" (Inventory
    ''' Adjustment) under Income.
    ''' </summary>
    Private Shared Sub InitAccountType()
        If mdicSLists.ContainsKey(genmSStatic.AccountType) Then Exit Sub

        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.AccountType, lst)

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

    End Sub
    Private Shared Sub InitAddRemove()
        If mdicSLists.ContainsKey(genmSStatic.AddRemove) Then Exit Sub

        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.AddRemove, lst)

        lst.Add(New agxListItemString("A", "Add", "Ajouter"))
        lst.Add(New agxListItemString("R", "Remove", "Enlever"))

    End Sub
    ''' <summary>
    ''' These rows carry no French text, so StFrenchByEnglish finds "FMV" or "Book" but returns no
    ''' translation.
    ''' </summary>
    Private Shared Sub InitBalanceSource()
        If mdicSLists.ContainsKey(genmSStatic.BalanceSource) Then Exit Sub

        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.BalanceSource, lst)

        lst.Add(New agxListItemString("F", "FMV", ""))
        lst.Add(New agxListItemString("B", "Book", ""))

    End Sub
    ''' <summary>
    ''' The first row uses an empty code; StText, StExists and StObject look it up like any other
    ''' code, since none of them treats an empty string as missing.
    ''' </summary>
    Private Shared Sub InitBenefitsRL1()
        If mdicSLists.ContainsKey(genmSStatic.BenefitsRL1) Then Exit Sub

        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.BenefitsRL1, lst)

        lst.Add(New agxListItemString("", "<None>", "<Aucune>"))
        lst.Add(New agxListItemString("J", "J", "J"))
        lst.Add(New agxListItemString("K", "K", "K"))
        lst.Add(New agxListItemString("L", "L", "L"))
        lst.Add(New agxListItemString("P", "P", "P"))
        lst.Add(New agxListItemString("V", "V", "V"))
        lst.Add(New agxListItemString("W", "W", "W"))

    End Sub
    ''' <summary>
    ''' Codes are two-digit strings, so lookups must pass "30" as text, and the display texts repeat
    ''' the code as a prefix.
    ''' </summary>
    Private Shared Sub InitBenefitT4()
        If mdicSLists.ContainsKey(genmSStatic.BenefitT4) Then Exit Sub

        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.BenefitT4, lst)

        lst.Add(New agxListItemString("", "<None>", "<Aucune>"))
        lst.Add(New agxListItemString("30", "30 - Board and lodging", "30 - Pension et logement"))
        lst.Add(New agxListItemString("32", "32 - Travel in a prescribed zone", "32 - Voyages dans une zone visée par règlement"))
        lst.Add(New agxListItemString("34", "34 - Personal use of employer's automobile or motor vehicle", "34 - Usage personnel de l'automobile ou du véhicule à moteur de l'employeur"))
        lst.Add(New agxListItemString("36", "36 - Interest-free and low-interest loans", "36 - Prêt sans intérêt ou à faible intérêt"))
        lst.Add(New agxListItemString("38", "38 - Security options benefits", "38 - Avantages liés aux options d'achat de titres"))
        lst.Add(New agxListItemString("40", "40 - Other taxable allowances and benefits", "40 - Autres allocations et avantages imposables"))

    End Sub
    ''' <summary>
    ''' Codes double as their English text, so StID with "Y" returns "Y"; the French text is empty.
    ''' </summary>
    Private Shared Sub InitBankRecCleared()
        If mdicSLists.ContainsKey(genmSStatic.BankRecCleared) Then Exit Sub

        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.BankRecCleared, lst)

        lst.Add(New agxListItemString("Y", "Y", ""))
        lst.Add(New agxListItemString("N", "N", ""))
        lst.Add(New agxListItemString("T", "T", ""))

    End Sub
    Private Shared Sub InitBudgetSection()
        If mdicSLists.ContainsKey(genmSStatic.BudgetSection) Then Exit Sub

        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.BudgetSection, lst)

        lst.Add(New agxListItemString("A", "Income", ""))
        lst.Add(New agxListItemString("B", "PersonalAdvance", ""))
        lst.Add(New agxListItemString("C", "Expense", ""))
        lst.Add(New agxListItemString("D", "PersonalDrawing", ""))

    End Sub
    Private Shared Sub InitBusinessType()
        If mdicSLists.ContainsKey(genmSStatic.BusinessType) Then Exit Sub

        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.BusinessType, lst)

        lst.Add(New agxListItemString("C", "Corporation", "Société personne morale"))
        lst.Add(New agxListItemString("P", "Partner", "Société de personnes"))
        lst.Add(New agxListItemString("S", "Sole Proprietor", "Propriétaire unique"))

    End Sub
    ''' <summary>
    ''' A and T share the same English and French text, so StID and StFrenchByEnglish always stop at
    ''' A, and only code lookups reach T.
    ''' </summary>
    Private Shared Sub InitCapitalAssetKey()
        If mdicSLists.ContainsKey(genmSStatic.CapitalAssetKey) Then Exit Sub

        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.CapitalAssetKey, lst)

        lst.Add(New agxListItemString("A", "No transactions", "Aucune transaction"))
        lst.Add(New agxListItemString("B", "Purchased/Sold", "Acheté/Vendu"))
        lst.Add(New agxListItemString("P", "Purchased", "Acheté"))
        lst.Add(New agxListItemString("S", "Sold", "Vendu"))
        lst.Add(New agxListItemString("T", "No transactions", "Aucune transaction"))

    End Sub
    ''' <summary>
    ''' Two-item table: through StFrenchByEnglish, "Actual" translates to "Réelles" and "Projected"
    ''' to "Prévu".
    ''' </summary>
    Private Shared Sub InitCashflowMode()
        If mdicSLists.ContainsKey(genmSStatic.CashflowMode) Then Exit Sub

        Dim lst As New List(Of agxListItemString)
        mdicSLists.Add(genmSStatic.CashflowMode, lst)

        lst.Add(New agxListItemString("A", "Actual", "Réelles"))
        lst.Add(New agxListItemString("P", "Projected", "Prévu"))

    End Sub

#End Region

 End Class
End Namespace
