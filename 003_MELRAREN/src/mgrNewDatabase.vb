' Builds a new company data file inside one database transaction, either from the built-in starter
' accounts or by copying records out of another database. The starter path filters the starter
' accounts by business type, category and commodity, and numbers the chosen accounts into
' sections. The spacing between numbers shrinks when a section runs out of room. It then inserts
' the accounts and creates enterprises, contacts, a cheque template, settings, payroll items and a
' capital cost schedule that point at the new account and contact IDs. The import path reads each
' table on the other connection and switches back to the main connection to insert it. When the
' business type changes to or from corporation, it also rewrites business percentages and adds or
' deactivates type-specific starter accounts. Both paths pass intermediate results through the
' class fields, so the step order matters, and any step that returns False stops the run before
' Commit.
Imports MELRAREN.utlCmn

''' <summary>
''' CreateDataFile clears every list and dictionary on entry, while CreateDataFileFromImport resets
''' only the two account dictionaries; the switching flags are set only by the import path and are
''' never cleared here.
''' </summary>
Friend Class mgrNewDatabase

    'New databases have five tasks:

    'One, make new Business Info, Preference, GX Tracking, Mandatory Account Settings, and Payroll records


    'This leads to the, second task, which is to apply any existing commodities.


    ''' <summary>
    ''' The pay period frequencies the payroll settings are validated with; as vacation-rate tier
    ''' counts neither is 1 to 3, so neither asks for vacation tiers (a new file has none).
    ''' </summary>
    Private Enum EnumGXPayPeriodFrequencies
        ''' <summary>
        ''' Passed when validating imported payroll settings, whose pay cycle is not chosen by this
        ''' class.
        ''' </summary>
        NotSpecified = -1
        ''' <summary>
        ''' Passed when validating the new payroll settings; the value 12 matches the
        ''' PreferredPayCycle string "12" that CreatePayrollSettings stores.
        ''' </summary>
        Monthly = 12
    End Enum

    'The tables are then written to the User Defined Accounts table:
    Dim mlstStartersCompleteList As List(Of clsGXStarterAccounts) = GenStarterAccounts.GetArrayListAll
    ''' <summary>
    ''' Working set of starter accounts: first those matching business type and categories, then
    ''' reduced by ApplyCommodities, then read by GetSelectedAccounts.
    ''' </summary>
    Private marlStarters As ArrayList = Nothing
    ''' <summary>
    ''' Starters that survive GetSelectedAccounts; the numbering steps overwrite their
    ''' AccountNumber, and CreateAccounts inserts them.
    ''' </summary>
    Private marlSelectedAccounts As ArrayList = Nothing
    ''' <summary>
    ''' Category codes chosen by the caller; CreateEnterprises reads them to decide how many
    ''' enterprises to make and how to split accounts across them.
    ''' </summary>
    Private marlSelectedCategories As ArrayList = Nothing
    ''' <summary>
    ''' Account numbers of starters with BaseAccountNumber 0; they keep their own number, so
    ''' NumberSection skips over them.
    ''' </summary>
    Private marlReservedAccounts As ArrayList = Nothing
    ''' <summary>
    ''' Section start number (100000 or more) mapped to its spacing in hundreds; kept sorted so each
    ''' section's upper limit is the next key.
    ''' </summary>
    Private msrtBaseIntervals As SortedList = Nothing
    ''' <summary>
    ''' StarterID mapped to the number assigned by NumberSection or NumberSubAccounts; subaccounts
    ''' look up their parent's number here.
    ''' </summary>
    Private mhshBaseAccountNumbers As Hashtable = Nothing
    ''' <summary>
    ''' Created accounts keyed by StarterID, filled only by CreateAccounts(obj); used by
    ''' GetAccountID, inventory links, enterprise splits and the switcher step.
    ''' </summary>
    Private mdicAccountsByStarterID As Dictionary(Of Integer, clsGXAccounts)
    ''' <summary>
    ''' Created accounts keyed by final account number, used to find a subaccount's parent account.
    ''' </summary>
    Private mdicAccountsByAccountNumber As Dictionary(Of Integer, clsGXAccounts)

    ''' <summary>
    ''' The current fiscal year; its FiscalYearID, begin and end dates are read by business
    ''' information, capital assets and benchmarking.
    ''' </summary>
    Private mobjFiscalYears As clsGXFiscalYears
    Private mobjBusinessInformation As clsGXBusinessInformation
    ''' <summary>
    ''' The remittance and tax contacts below are kept so that preferences and payroll settings can
    ''' store their ContactIDs.
    ''' </summary>
    Private mobjCRARemittanceContact As clsGXContacts
    Private mobjQuebecRemittanceContact As clsGXContacts
    Private mobjWCBRemittanceContact As clsGXContacts
    Private mobjGSTReceivableContact As clsGXContacts
    Private mobjGSTPayableContact As clsGXContacts
    Private mobjPSTReceivableContact As clsGXContacts
    Private mobjPSTPayableContact As clsGXContacts
    Private mobjPOSCashContact As clsGXContacts
    Private mobjChequeTemplate As clsGXChequeTemplates

    ''' <summary>
    ''' Class and type codes compared in CreateAccounts when PercentBusiness is forced to 100 for
    ''' income and expense detail or subaccounts.
    ''' </summary>
    Private Const mcnsAccountClassDetail As String = "D"
    Private Const mcnsAccountClassSubaccount As String = "S"
    Private Const mcnsAccountTypeIncome As String = "I"
    Private Const mcnsAccountTypeExpense As String = "E"

    ''' <summary>
    ''' Set by CreateBusinessInformationImport when the old file was not a corporation ("C") and the
    ''' new one is; it drives the account, asset and switcher changes during import.
    ''' </summary>
    Private mblnIsSwitchingToCorporation As Boolean = False
    ''' <summary>
    ''' Set by CreateBusinessInformationImport when the old file was a corporation and the new one
    ''' is not.
    ''' </summary>
    Private mblnIsSwitchingToSoleProprietor As Boolean = False

    ''' <summary>
    ''' Returns the distinct, non-empty commodities of starters whose category equals the given code
    ''' exactly, in the order they first appear; an unknown category gives an empty list.
    ''' </summary>
    Public Function GetStarterCommoditiesForCategory(strStarterCategory As String) As List(Of String)

        Dim lstCommodities As List(Of String) = New List(Of String)

        ' The category is compared as a whole string here, unlike the InStr substring match used
        ' when selecting starters.
        For Each obj As clsGXStarterAccounts In mlstStartersCompleteList.FindAll(Function(x) x.StarterCategory = strStarterCategory And x.StarterCommodity <> String.Empty)
            If lstCommodities.Contains(obj.StarterCommodity) = False Then
                lstCommodities.Add(obj.StarterCommodity)
            End If
        Next

        Return lstCommodities

    End Function

    ''' <summary>
    ''' Keeps starters whose BusinessType contains the business code and that are either shared
    ''' ("-") or contain at least one chosen category code. It also stores the categories for
    ''' CreateEnterprises.
    ''' </summary>
    Private Function GetAccountsForBusinessTypeAndCategories(strTypeOfBusiness As String, arlCategories As ArrayList) As ArrayList
        marlSelectedCategories = arlCategories
        marlStarters = New ArrayList
        ' "P" is matched as "S". The reassignment only changes the local copy, so CreateDataFile
        ' still stores the caller's code in business information.
        If strTypeOfBusiness = "P" Then
            strTypeOfBusiness = "S"
        End If

        For Each obj As clsGXStarterAccounts In mlstStartersCompleteList
            ' InStr returns 0 when the code is absent, and any nonzero position counts as true; an
            ' empty business code matches every starter because InStr returns 1 for an empty
            ' search string.
            If InStr(obj.BusinessType, strTypeOfBusiness) Then
                ' Category "-" marks a starter that is included whatever categories were chosen.
                If obj.StarterCategory = "-" Then
                    marlStarters.Add(obj)
                Else
                    For Each strCategory As String In arlCategories
                        If InStr(obj.StarterCategory, strCategory) > 0 Then
                            marlStarters.Add(obj)
                            ' Exit For stops a starter matching several chosen categories from
                            ' being added more than once.
                            Exit For
                        End If
                    Next
                End If
            End If
        Next

        Return marlStarters

    End Function

    ''' <summary>
    ''' Runs the starter path as one transaction. Each step returns False on validation failure, and
    ''' the method then leaves the Using block without reaching Commit. Exceptions are shown to the
    ''' user and also return False.
    ''' </summary>
    Public Function CreateDataFile(dtmFiscalYearBegin As Date, dtmFiscalYearEnd As Date, strCompanyName As String,
      strProvince As String, strTypeOfBusiness As String, arlCategories As ArrayList,
      dicCommodities As Dictionary(Of String, List(Of String)), objPref As clsGXPreferences) As Boolean

        ' These collections are rebuilt per call because the numbering and creation steps only
        ' ever add to them.
        marlSelectedAccounts = New ArrayList
        marlReservedAccounts = New ArrayList
        mhshBaseAccountNumbers = New Hashtable
        msrtBaseIntervals = New SortedList

        mdicAccountsByStarterID = New Dictionary(Of Integer, clsGXAccounts)
        mdicAccountsByAccountNumber = New Dictionary(Of Integer, clsGXAccounts)

        ' Starter selection happens before the transaction because it reads only the in-memory
        ' starter list.
        marlStarters = GetAccountsForBusinessTypeAndCategories(strTypeOfBusiness, arlCategories)

        Try
            Using objTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction
                If CreateFiscalYears(dtmFiscalYearBegin, dtmFiscalYearEnd) = False Then Return False
                ' Business information reads mobjFiscalYears.FiscalYearID, so fiscal years must be
                ' created first.
                If CreateBusinessInformation(strCompanyName, strProvince, strTypeOfBusiness, dtmFiscalYearBegin) = False Then Return False
                If ApplyCommodities(dicCommodities) = False Then Return False
                ' Selection, section numbering and subaccount numbering must run in this order:
                ' subaccounts take their parent's number from mhshBaseAccountNumbers, which only
                ' NumberSection fills.
                If GetSelectedAccounts() = False Then Return False
                If NumberAccounts() = False Then Return False
                If NumberSubAccounts() = False Then Return False
                If CreateAccounts() = False Then Return False
                ' Inventory links run after every account exists, because a link may point at an
                ' account created later in CreateAccounts.
                If UpdateInventoryAccounts() = False Then Return False
                If CreateEnterprises() = False Then Return False
                ' Contacts and the cheque template are created before preferences and payroll,
                ' which store their IDs.
                If CreateContacts() = False Then Return False
                If CreateTemplates() = False Then Return False
                If CreateMandatoryAccountSettings() = False Then Return False
                If CreatePreferences(objPref) = False Then Return False
                If CreatePayrollSettings() = False Then Return False
                If CreateCCASchedule() = False Then Return False


                ' Reached only when every step above returned True.
                objTransaction.Commit()
            End Using

        Catch ex As Exception
            ' Any exception in a step is shown as a message, and the method reports failure
            ' without committing.
            utlMsg.ShowMessage(ex.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Inserts two fiscal years: the year ending the day before the new year begins, then the new
    ''' year itself. Both must pass IsValidForInsert.
    ''' </summary>
    Private Function CreateFiscalYears(dtmFiscalYearBegin As Date, dtmFiscalYearEnd As Date) As Boolean

        Dim dtmPreviousBegin As Date = DecrementFiscalBeginDate(dtmFiscalYearBegin)
        Dim dtmPreviousEnd As Date = DateAdd(DateInterval.Day, -1, dtmFiscalYearBegin)
        ' When the new year begins on the last day of its month, the earlier year's begin is moved
        ' to the last day of its own month. A begin on the 28th of February in a common year
        ' therefore gives an earlier begin on the 29th if that month has 29 days.
        If dtmFiscalYearBegin.Day = Date.DaysInMonth(dtmFiscalYearBegin.Year, dtmFiscalYearBegin.Month) Then
            dtmPreviousBegin = New Date(dtmPreviousBegin.Year, dtmPreviousBegin.Month, Date.DaysInMonth(dtmPreviousBegin.Year, dtmPreviousBegin.Month))
        End If

        Dim objFiscalYearsLast As New clsGXFiscalYears
        objFiscalYearsLast.FiscalYearBegin = dtmPreviousBegin
        objFiscalYearsLast.FiscalYearEnd = dtmPreviousEnd
        If objFiscalYearsLast.IsValidForInsert = False Then Return False
        ' The earlier year is inserted before the current one, and only the current one is kept in
        ' mobjFiscalYears.
        prvGXFiscalYears.Insert(objFiscalYearsLast)


        mobjFiscalYears = New clsGXFiscalYears
        mobjFiscalYears.FiscalYearBegin = dtmFiscalYearBegin
        mobjFiscalYears.FiscalYearEnd = dtmFiscalYearEnd
        If mobjFiscalYears.IsValidForInsert = False Then Return False
        prvGXFiscalYears.Insert(mobjFiscalYears)

        Return True
    End Function

    Private Function CreateBusinessInformation(strCompanyName As String, strProvince As String, strTypeOfBusiness As String,
      dtmFiscalYearBegin As Date) As Boolean

        ' mobjBusinessInformation stays in the field because later steps read its Province,
        ' GSTName and PSTName.
        mobjBusinessInformation = New clsGXBusinessInformation
        mobjBusinessInformation.TypeOfBusiness = strTypeOfBusiness
        mobjBusinessInformation.CompanyName = strCompanyName
        mobjBusinessInformation.Province = strProvince
        mobjBusinessInformation.StartupDate = dtmFiscalYearBegin
        mobjBusinessInformation.CurrentFiscalYearID = mobjFiscalYears.FiscalYearID

        ' Tax rates, detail and basis come from the province's starter rates, so they follow the
        ' province and not the business type.
        Dim objStTxRates As clsStarterTaxRates = mgrCRA.GetStarterTaxRatesByProvince(strProvince)
        mobjBusinessInformation.GSTRate = objStTxRates.GSTRate
        mobjBusinessInformation.PSTRate = objStTxRates.PSTRate
        mobjBusinessInformation.PSTDetail = objStTxRates.PSTDetail
        mobjBusinessInformation.PSTBasis = objStTxRates.PSTBasis

        ' In French the English tax names from the rate table are mapped through the static French
        ' lookup.
        If prxLanguage.IsEnglish Then
            mobjBusinessInformation.GSTName = objStTxRates.GSTName
            mobjBusinessInformation.PSTName = objStTxRates.PSTName
        Else
            mobjBusinessInformation.GSTName = mgrGXStatic.StFrenchByEnglish(mgrGXStatic.genmSStatic.GSTName, objStTxRates.GSTName)
            mobjBusinessInformation.PSTName = mgrGXStatic.StFrenchByEnglish(mgrGXStatic.genmSStatic.PSTName, objStTxRates.PSTName)
        End If

        If mobjBusinessInformation.IsValidForInsert = False Then Return False
        prvGXBusinessInformation.Insert(mobjBusinessInformation)

        Return True
    End Function

    ''' <summary>
    ''' Drops starters whose commodity was not chosen for their category. For example, if category
    ''' "G" maps to a list containing only "X", a "G" starter with commodity "X" or with no
    ''' commodity stays and one with "Y" is removed. Starters whose category is not a key in the
    ''' dictionary all stay. It always returns True.
    ''' </summary>
    Private Function ApplyCommodities(dicCommodities As Dictionary(Of String, List(Of String))) As Boolean

        Dim arlFiltered As New ArrayList

        For Each objStarter As clsGXStarterAccounts In marlStarters
            ' Kept when the category has no entry, or when the starter has no commodity or its
            ' commodity is in the chosen list. The dictionary is only indexed after ContainsKey
            ' succeeds, because OrElse short-circuits.
            If dicCommodities.ContainsKey(objStarter.StarterCategory) = False OrElse Not (objStarter.StarterCommodity <> String.Empty And dicCommodities(objStarter.StarterCategory).Contains(objStarter.StarterCommodity) = False) Then
                arlFiltered.Add(objStarter)
            End If
        Next

        marlStarters = arlFiltered
        Return True

    End Function

    ''' <summary>
    ''' Moves the filtered starters into marlSelectedAccounts, reserving the numbers of unsectioned
    ''' starters and registering each section. It always returns True.
    ''' </summary>
    Private Function GetSelectedAccounts() As Boolean

        For Each objStartersAccounts As clsGXStarterAccounts In marlStarters
            ' A BaseAccountNumber of 0 means the starter keeps its own AccountNumber, which is
            ' reserved so section numbering skips it.
            If objStartersAccounts.BaseAccountNumber = 0 Then
                marlReservedAccounts.Add(objStartersAccounts.AccountNumber)
            End If

            ' A class "P" starter is kept only if some remaining starter names it as parent,
            ' meaning its BaseAccountNumber equals this StarterID. Childless "P" headers are
            ' dropped.
            If objStartersAccounts.ClassCode = "P" Then
                Dim blnSubsFound As Boolean = False
                For Each objTestAccount As clsGXStarterAccounts In marlStarters
                    If objTestAccount.BaseAccountNumber = objStartersAccounts.StarterID Then
                        blnSubsFound = True
                        Exit For
                    End If
                Next
                If blnSubsFound = False Then Continue For
            End If

            ' A base of 100000 or more is a section start and gets a spacing of 10, meaning 1000
            ' between account numbers. Smaller nonzero bases are parent StarterIDs and add no
            ' section.
            If objStartersAccounts.BaseAccountNumber >= 100000 And msrtBaseIntervals.ContainsKey(objStartersAccounts.BaseAccountNumber) = False Then msrtBaseIntervals.Add(objStartersAccounts.BaseAccountNumber, 10)

            marlSelectedAccounts.Add(objStartersAccounts)
        Next

        Return True
    End Function

    ''' <summary>
    ''' Numbers every section in ascending order, each limited by the start of the next section.
    ''' When a section does not fit, it is renumbered with smaller spacing (10, 5, 3, 2, then 1). It
    ''' returns False only if even spacing 1 does not fit.
    ''' </summary>
    Private Function NumberAccounts() As Boolean

        Dim intBaseAccountNumber As Integer = 0
        Dim intInterval As Integer = 0
        Dim intMax As Integer


        'check sections that are already numbered (pre-2017 custom) for gaps
        For Each intKey As Integer In msrtBaseIntervals.Keys
        Next

        For Each intKey As Integer In msrtBaseIntervals.Keys
            intBaseAccountNumber = intKey
            intInterval = msrtBaseIntervals.Item(intBaseAccountNumber)
            ' The last section may run up to 600000; any other section ends where the next key
            ' begins. With keys 100000 and 200000, the first section's accounts must stay below
            ' 200000.
            If msrtBaseIntervals.IndexOfKey(intKey) = msrtBaseIntervals.Count - 1 Then
                intMax = 600000
            Else
                intMax = msrtBaseIntervals.GetKeyList.Item(msrtBaseIntervals.IndexOfKey(intKey) + 1)
            End If

REDOLOOP:
            ' NumberSection overwrites the same accounts' numbers on each try, so a failed attempt
            ' leaves nothing that the retry does not replace.
            If NumberSection(intKey, intInterval, intMax) = False Then
                'There wasn't enough free space (interval) in the section
                Select Case intInterval
                    Case 1
                        Return False
                    Case 2
                        intInterval = 1
                    Case 3
                        intInterval = 2
                    Case 5
                        intInterval = 3
                    Case 10
                        intInterval = 5
                End Select
                GoTo REDOLOOP
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Gives consecutive numbers, spaced intInterval * 100 apart from the section start, to the
    ''' selected starters whose BaseAccountNumber is this section. For example, with base 100000,
    ''' spacing 10 and 100000 reserved, the first account gets 101000 and the next 102000. It fails
    ''' as soon as a number reaches intMax.
    ''' </summary>
    Private Function NumberSection(intBaseAccountNumber As Integer, intInterval As Integer, intMax As Integer) As Boolean

        Dim intNextFree As Integer = intBaseAccountNumber
        Dim hshTempBaseAccts As Hashtable = New Hashtable

        'Number the accounts in this section and row
        'Loop through every account, and check whether it belongs to the current section and row, adjust is number, and add it to the list
        'Get the next available number

        For Each obj As clsGXStarterAccounts In marlSelectedAccounts
            ' The section is matched on BaseAccountNumber equality, so subaccounts, whose base is
            ' a StarterID, are never numbered here.
            If obj.BaseAccountNumber <> intBaseAccountNumber Then Continue For

REDONEXT:
            ' Reserved numbers are stepped over by the same spacing until a free slot is found.
            If marlReservedAccounts.Contains(intNextFree) = True Then
                intNextFree += intInterval * 100
                GoTo REDONEXT
            End If

            ' A number reaching the next section's start means this spacing is too wide, and the
            ' caller retries with a smaller one.
            If intNextFree >= intMax Then
                Return False
            End If

            obj.AccountNumber = intNextFree
            intNextFree += intInterval * 100
            ' Assignments are collected locally first; on failure this Hashtable is discarded.
            hshTempBaseAccts.Add(obj.StarterID, obj.AccountNumber)
        Next

        ' Copied to the shared map only after the whole section fits, so a retry never adds the
        ' same StarterID twice, which Hashtable.Add would reject.
        For Each intStarterID As Integer In hshTempBaseAccts.Keys
            mhshBaseAccountNumbers.Add(intStarterID, hshTempBaseAccts(intStarterID))
        Next

        Return True
    End Function

    ''' <summary>
    ''' Numbers class "S" starters as their parent's number plus 1, 2, 3 and so on. The counter
    ''' restarts whenever the parent number changes, so subaccounts listed together under a parent
    ''' numbered 101000 get 101001, 101002, and so on. It always returns True.
    ''' </summary>
    Private Function NumberSubAccounts() As Boolean

        Dim intBaseAccountNumber As Integer = 0
        Dim intNextFree As Integer

        For Each obj As clsGXStarterAccounts In marlSelectedAccounts
            If obj.ClassCode = "S" Then
                ' The parent is looked up by StarterID in the numbers assigned so far; if it is
                ' absent, the starter keeps the AccountNumber it already had.
                If mhshBaseAccountNumbers.ContainsKey(obj.BaseAccountNumber) Then
                    obj.AccountNumber = mhshBaseAccountNumbers(obj.BaseAccountNumber)
                End If
                ' Subaccounts that still have no number are skipped and are not registered.
                If obj.AccountNumber = 0 Then Continue For
                ' Because only the parent's number is compared, the counter restarts each time the
                ' loop moves to a different parent.
                If obj.AccountNumber <> intBaseAccountNumber Then
                    intBaseAccountNumber = obj.AccountNumber
                    intNextFree = 1
                End If

                obj.AccountNumber += intNextFree
                intNextFree += 1
                ' Registering the subaccount lets a later starter whose base is this subaccount's
                ' StarterID find its number.
                mhshBaseAccountNumbers.Add(obj.StarterID, obj.AccountNumber)
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Inserts all selected accounts in two passes after sorting the list with
    ''' clsGXStarterAccounts' own comparison, and stops at the first failure.
    ''' </summary>
    Private Function CreateAccounts() As Boolean

        marlSelectedAccounts.Sort()

        For Each obj As clsGXStarterAccounts In marlSelectedAccounts
            ' Type "J" accounts go in first, so they are already in mdicAccountsByStarterID when
            ' the others look up link targets such as their inventory adjustment account.
            If obj.TypeCode = "J" Then
                If CreateAccounts(obj) = False Then Return False
            End If
        Next


        For Each obj As clsGXStarterAccounts In marlSelectedAccounts
            If obj.TypeCode <> "J" Then
                If CreateAccounts(obj) = False Then Return False
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Builds and inserts one account from a starter, filling placeholders, tax code IDs, links,
    ''' parent and commodity type. It then records the account in both dictionaries so that later
    ''' accounts can reference it.
    ''' </summary>
    Private Function CreateAccounts(obj As clsGXStarterAccounts) As Boolean

        Dim objAccounts As New clsGXAccounts
        Dim strTaxCodeID As String = String.Empty

        ' The placeholders are replaced in the starter's own Description, so the starter object
        ' keeps the substituted text afterwards.
        If InStr(obj.Description, "|GST|") > 0 Then
            obj.Description = obj.Description.Replace("|GST|", mobjBusinessInformation.GSTName)
        End If
        If InStr(obj.Description, "|PST|") > 0 Then
            obj.Description = obj.Description.Replace("|PST|", mobjBusinessInformation.PSTName)
        End If
        If InStr(obj.Description, "|WCB|") > 0 Then
            obj.Description = obj.Description.Replace("|WCB|", mgrGXStatic.StText(genmSStatic.WCBName, mobjBusinessInformation.Province))
        End If

        objAccounts.AccountNumber = obj.AccountNumber
        objAccounts.Description = obj.Description
        objAccounts.ClassCode = obj.ClassCode
        objAccounts.TypeCode = obj.TypeCode
        objAccounts.QuantityLabel = obj.QuantityLabel
        objAccounts.GSTUsed = obj.GSTUsed
        objAccounts.PSTUsed = obj.PSTUsed

        'I hope this line of code is JUST a temporary fix for something else
        If (objAccounts.TypeCode = mcnsAccountTypeIncome Or objAccounts.TypeCode = mcnsAccountTypeExpense) And (objAccounts.ClassCode = mcnsAccountClassDetail Or objAccounts.ClassCode = mcnsAccountClassSubaccount) Then objAccounts.PercentBusiness = 100

        objAccounts.NextChequeNumber = 0
        objAccounts.CashFlowSections = obj.CashflowSections
        objAccounts.FMPROFarmPlanSection = obj.FMPROFarmPlanSection
        objAccounts.ExpenseCategory = obj.ExpenseCategory

        ' The code ID is looked up or inserted from static data; Nothing means neither worked. An
        ' error is then set and account creation stops.
        strTaxCodeID = prvGXT1163Codes.GetIDFromStaticByCodeAndInsert(obj.T1163Code)
        If strTaxCodeID Is Nothing Then
            glbError.SetError(-944220325, "", "", "")
            Return False
        Else
            objAccounts.T1163CodeID = strTaxCodeID
        End If
        strTaxCodeID = prvGXT2042Codes.GetIDFromStaticByCodeAndInsert(obj.T2042Code)
        If strTaxCodeID Is Nothing Then
            glbError.SetError(-250901476, "", "", "")
            Return False
        Else
            objAccounts.T2042CodeID = strTaxCodeID
        End If
        ' The adjustment link is set only if the target starter's account was already created,
        ' which is why type "J" accounts are created first. Otherwise the link is left empty
        ' without an error.
        If obj.InventoryAdjustmentAccount <> 0 Then
            If mdicAccountsByStarterID.ContainsKey(obj.InventoryAdjustmentAccount) Then
                objAccounts.InventoryAdjustmentAccountID = mdicAccountsByStarterID(obj.InventoryAdjustmentAccount).AccountID
            End If
        End If

        Select Case obj.ClassCode
            Case "S"
                ' The parent is looked up by AccountNumberBase * 100 in the accounts created so
                ' far. The indexer throws KeyNotFoundException if the parent has not been inserted
                ' yet, and CreateDataFile catches that.
                Dim objHeader As clsGXAccounts = mdicAccountsByAccountNumber(objAccounts.AccountNumberBase * 100)
                objAccounts.ParentAccountID = objHeader.AccountID
        End Select

        objAccounts.AgriStabilityCommodityType = obj.AgriStabilityCommodityType
        ' Under province "PE", category "G" starters marked Livestock are recorded as Perishable
        ' instead; other provinces keep the starter's type.
        If mobjBusinessInformation.Province = "PE" Then
            'PEI AgriStability does not include cows, but there are dairy cows in the list to support Quebec
            '  if this is PEI and dairy cow only (not prev animals), then change to dairy
            If obj.StarterCategory = "G" And obj.AgriStabilityCommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Livestock Then
                objAccounts.AgriStabilityCommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Perishable
            End If
        End If

        objAccounts.IsActive = True

        ' IsValidForInsert is passed Nothing here, unlike most other records in this class, which
        ' are validated without arguments.
        If objAccounts.IsValidForInsert(Nothing) = False Then Return False
        prvGXAccounts.Insert(objAccounts)
        ' Dictionary.Add throws on a duplicate StarterID or account number, so two starters given
        ' the same number abort the whole run.
        mdicAccountsByStarterID.Add(obj.StarterID, objAccounts)
        mdicAccountsByAccountNumber.Add(objAccounts.AccountNumber, objAccounts)

        Return True
    End Function

    ''' <summary>
    ''' Sets InventoryAccountID on accounts whose starter names an inventory account, once all
    ''' accounts exist. An unknown target leaves the field unset, but the record is still updated.
    ''' </summary>
    Private Function UpdateInventoryAccounts() As Boolean
        For Each obj As clsGXStarterAccounts In marlSelectedAccounts
            If obj.InventoryAccount = 0 Then Continue For

            ' Every selected starter was inserted by CreateAccounts, so its account is in the
            ' dictionary by this point.
            Dim objAccount = mdicAccountsByStarterID(obj.StarterID)

            If obj.InventoryAccount <> 0 Then
                If mdicAccountsByStarterID.ContainsKey(obj.InventoryAccount) Then objAccount.InventoryAccountID = mdicAccountsByStarterID(obj.InventoryAccount).AccountID
            End If

            If objAccount.IsValidForUpdate(Nothing) = False Then Return False
            prvGXAccounts.Update(objAccount)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Creates one enterprise per chosen category, or a single one when zero or one category is
    ''' chosen. It then splits each income, expense or "J" detail and subaccount across the
    ''' enterprises its category covers.
    ''' </summary>
    Private Function CreateEnterprises() As Boolean

        Dim dicEnterprises As Dictionary(Of String, clsGXEnterprises) = New Dictionary(Of String, clsGXEnterprises)
        Dim objEnterprises As clsGXEnterprises = Nothing

        Select Case marlSelectedCategories.Count
            Case 0
                ' With no categories, the single enterprise is named from a localized message
                ' string rather than a category name.
                objEnterprises = AddEnterprise(utlMsg.GetString(2039687347, "", "", ""))
            Case 1
                objEnterprises = AddEnterprise(mgrGXStatic.StText(genmSStatic.StarterCategory, marlSelectedCategories.Item(0)))
            Case Else
                For Each strCategory As String In marlSelectedCategories
                    dicEnterprises.Add(strCategory, AddEnterprise(mgrGXStatic.StText(genmSStatic.StarterCategory, strCategory)))
                Next
        End Select


        For Each obj As clsGXStarterAccounts In marlSelectedAccounts
            ' Only types I, E and J, only classes D and S, and only starters with a category get
            ' splits; the rest have none.
            If Not obj.TypeCode = "I" And Not obj.TypeCode = "E" And Not obj.TypeCode = "J" Then Continue For
            If Not obj.ClassCode = "D" And Not obj.ClassCode = "S" Then Continue For
            If obj.StarterCategory = "" Then Continue For
            ' With at most one enterprise, every qualifying account goes 100 percent to it.
            If marlSelectedCategories.Count <= 1 Then
                Dim objEnterpriseSplits As New clsGXEnterpriseSplits
                objEnterpriseSplits.AccountID = mdicAccountsByStarterID(obj.StarterID).AccountID
                objEnterpriseSplits.EnterpriseID = objEnterprises.EnterpriseID
                objEnterpriseSplits.Percent = 100

                If objEnterpriseSplits.IsValidForInsert = False Then Return False
                prvGXEnterpriseSplits.Insert(objEnterpriseSplits)

                Continue For
            End If

            Dim marlCategoriesInStarters As New ArrayList

            ' The shared list is read but not modified, so "-" accounts are split across every
            ' chosen category.
            If obj.StarterCategory = "-" Then
                'Category "-" means include in all categories
                marlCategoriesInStarters = marlSelectedCategories
            Else
                For Each strCategoryChar As String In marlSelectedCategories
                    If InStr(obj.StarterCategory, strCategoryChar) > 0 Then
                        marlCategoriesInStarters.Add(strCategoryChar)
                    End If
                Next
            End If

            For Each strCategoryChar As String In marlCategoriesInStarters

                Dim objEnterpriseSplits As New clsGXEnterpriseSplits
                objEnterpriseSplits.AccountID = mdicAccountsByStarterID(obj.StarterID).AccountID
                objEnterpriseSplits.EnterpriseID = dicEnterprises(strCategoryChar).EnterpriseID

                ' Each category but the last gets 100/n rounded to one decimal, and the last gets
                ' what remains, so the total is exactly 100. For 3 categories: 33.3, 33.3 and 100
                ' - 66.6 = 33.4.
                If marlCategoriesInStarters.IndexOf(strCategoryChar) = marlCategoriesInStarters.Count - 1 Then
                    objEnterpriseSplits.Percent = 100 - utlCmn.Round(100D / marlCategoriesInStarters.Count, 1) * (marlCategoriesInStarters.Count - 1)
                Else
                    objEnterpriseSplits.Percent = utlCmn.Round(100D / marlCategoriesInStarters.Count, 1)
                End If

                If objEnterpriseSplits.IsValidForInsert = False Then Return False
                prvGXEnterpriseSplits.Insert(objEnterpriseSplits)
            Next
        Next

        Return True
    End Function

    ''' <summary>
    ''' Inserts an active enterprise with empty notes and returns it, or returns Nothing if
    ''' validation fails.
    ''' </summary>
    Private Function AddEnterprise(strDescription As String) As clsGXEnterprises
        Dim objEnterprises As New clsGXEnterprises
        objEnterprises.IsActive = True
        objEnterprises.Description = strDescription
        objEnterprises.Notes = ""

        If objEnterprises.IsValidForInsert = False Then Return Nothing
        prvGXEnterprises.Insert(objEnterprises)

        Return objEnterprises
    End Function

    ''' <summary>
    ''' Maps a StarterID to its created AccountID, or "" if that starter was not selected, so
    ''' settings can hold empty account IDs for missing accounts.
    ''' </summary>
    Private Function GetAccountID(intRefNo As Integer) As String

        If mdicAccountsByStarterID.ContainsKey(intRefNo) = False Then Return ""

        Return mdicAccountsByStarterID.Item(intRefNo).AccountID

    End Function

    ''' <summary>
    ''' Inserts ten fixed contacts with bilingual names and keeps eight of them in fields for
    ''' preferences and payroll. It stops at the first insert that fails.
    ''' </summary>
    Private Function CreateContacts() As Boolean

        ' The workers' compensation name for the province is built into the remittance contact's
        ' name in both languages.
        Dim strWCBProvinceID As String = StText(genmSStatic.WCBName, mobjBusinessInformation.Province)

        mobjGSTReceivableContact = QuickInsert(New clsGXContacts("", "", Translate("CRA - GST/HST Receivable", "ADRC - TPS/TVH à recevoir"), Translate("CRA - GST/HST Receivable", "ADRC - TPS/TVH à recevoir"), "", "", "", "", "", "", "", "", "", "", "", 0, Nothing, True, False, True, "", "", glbCulture.DbLanguage))
        If mobjGSTReceivableContact Is Nothing Then Return False

        mobjGSTPayableContact = QuickInsert(New clsGXContacts("", "", Translate("CRA - GST/HST Payable", "ADRC - TPS/TVH à payer"), Translate("CRA - GST/HST Payable", "ADRC - TPS/TVH à payer"), "", "", "", "", "", "", "", "", "", "", "", 0, Nothing, False, True, True, "", "", glbCulture.DbLanguage))
        If mobjGSTPayableContact Is Nothing Then Return False

        ' This contact and the software vendor contact are inserted but not kept, because nothing
        ' later refers to them.
        If QuickInsert(New clsGXContacts("", "", Translate("One Time Supplier", "Fournisseur ponctuel"), Translate("One Time Supplier", "Fournisseur ponctuel"), "", "", "", "", "", "", "", "", "", "", "", 0, Nothing, False, True, True, "", "", glbCulture.DbLanguage)) Is Nothing Then Return False

        mobjCRARemittanceContact = QuickInsert(New clsGXContacts("", "", Translate("CRA - Payroll", "ADRC - Paye"), Translate("CRA - Payroll", "ADRC - Paye"), "", "", "", "", "", "", "", "", "", "", "", 0, Nothing, False, True, True, "", "", glbCulture.DbLanguage))
        If mobjCRARemittanceContact Is Nothing Then Return False

        mobjPSTPayableContact = QuickInsert(New clsGXContacts("", "", Translate("PST Payable", "TVP à payer"), Translate("PST Payable", "TVP à payer"), "", "", "", "", "", "", "", "", "", "", "", 0, Nothing, False, True, True, "", "", glbCulture.DbLanguage))
        If mobjPSTPayableContact Is Nothing Then Return False

        mobjPOSCashContact = QuickInsert(New clsGXContacts("", "", Translate("Cash Sale", "Vente au comptant"), Translate("Cash Sale", "Vente au comptant"), "", "", "", "", "", "", "", "", "", "", "", 0, Nothing, True, False, True, "", "", glbCulture.DbLanguage))
        If mobjPOSCashContact Is Nothing Then Return False

        If QuickInsert(New clsGXContacts("", "", Translate("SYTATO Management Software", "Logiciels de gestion FENSATOR"), Translate("SYTATO Management Software", "Logiciels de gestion FENSATOR"), "", "", "", "", "", "", "", "", "", "", "", 0, Nothing, False, True, True, "", "", glbCulture.DbLanguage)) Is Nothing Then Return False

        mobjPSTReceivableContact = QuickInsert(New clsGXContacts("", "", Translate("PST Receivable", "TVP à recevoir"), Translate("PST Receivable", "TVP à recevoir"), "", "", "", "", "", "", "", "", "", "", "", 0, Nothing, True, False, True, "", "", glbCulture.DbLanguage))
        If mobjPSTReceivableContact Is Nothing Then Return False

        mobjQuebecRemittanceContact = QuickInsert(New clsGXContacts("", "", Translate("Revenu Québec - Payroll", "Revenu Québec - Paye"), Translate("Revenu Québec - Payroll", "Revenu Québec - Paye"), "", "", "", "", "", "", "", "", "", "", "", 0, Nothing, False, True, True, "", "", glbCulture.DbLanguage))
        If mobjQuebecRemittanceContact Is Nothing Then Return False

        mobjWCBRemittanceContact = QuickInsert(New clsGXContacts("", "", Translate(strWCBProvinceID & " - Payroll", strWCBProvinceID & " - Paye"), Translate(strWCBProvinceID & " - Payroll", strWCBProvinceID & " - Paye"), "", "", "", "", "", "", "", "", "", "", "", 0, Nothing, False, True, True, "", "", glbCulture.DbLanguage))
        If mobjWCBRemittanceContact Is Nothing Then Return False

        Return True
    End Function

    ''' <summary>
    ''' The QuickInsert overloads validate, insert, and return the same object only when Insert
    ''' reports a positive result; otherwise they return Nothing, and callers treat that as failure.
    ''' </summary>
    Private Function QuickInsert(obj As clsGXContacts) As clsGXContacts
        If obj.IsValidForInsert = False Then Return Nothing
        If prvGXContacts.Insert(obj) > 0 Then Return obj
        Return Nothing
    End Function

    ''' <summary>
    ''' Creates the single default cheque template; CreatePreferences stores its ChequeTemplateID.
    ''' </summary>
    Private Function CreateTemplates() As Boolean

        mobjChequeTemplate = New clsGXChequeTemplates

        mobjChequeTemplate.ChequeTemplateName = Translate("AgExpert - sheet feed", "AgExpert - alimentation en feuilles")
        mobjChequeTemplate.ChequePaperType = "SCS"
        mobjChequeTemplate.ChequeDateFormat = "A"
        mobjChequeTemplate.ChequeStubFormat = "D"
        mobjChequeTemplate.ShowCompanyLogo = False
        mobjChequeTemplate.ShowBusinessInformation = False
        mobjChequeTemplate.ShowChequeNumber = False
        mobjChequeTemplate.ShowDateFormat = False
        mobjChequeTemplate.ShowDollarSign = False
        mobjChequeTemplate.ShowSinglePayeeLine = False
        mobjChequeTemplate.ShowMemo = False

        ' Called after the paper type and display flags are set, so it receives a fully filled
        ' template before validation.
        mgrGXChequeTemplate.SetDefaultByPaperType(mobjChequeTemplate)

        If mobjChequeTemplate.IsValidForInsert = False Then Return False
        prvGXChequeTemplates.Insert(mobjChequeTemplate)

        Return True
    End Function

    ''' <summary>
    ''' Starts from objPref.Clone and overrides a fixed set of fields. These include the IDs of the
    ''' contacts, cheque template and cash account created earlier, so it must run after those
    ''' steps.
    ''' </summary>
    Private Function CreatePreferences(objPref As clsGXPreferences) As Boolean
        Dim objPreferences As New clsGXPreferences

        objPreferences = objPref.Clone

        objPreferences.Password = ""
        objPreferences.SubtractTaxesFromTotal = True
        objPreferences.ShowPrintDateOnReports = True
        objPreferences.ShowNextTransactionNumber = True
        objPreferences.BackupReminderDays = 7
        objPreferences.ShowReversed = True
        objPreferences.ShowDocumentNumberUsedWarning = True
        objPreferences.DefaultDate = mgrGXStatic.genmDefaultDate.UseTodaysDate
        objPreferences.AgriStabilityProvince = mobjBusinessInformation.Province
        objPreferences.ShowStartupScreen = True
        objPreferences.ShowTransactionsCommodities = True
        ' The CashandBank starter account is used both for cheques and as the point-of-sale bank
        ' account; if it was not selected, both IDs are "".
        objPreferences.ChequingAccountID = GetAccountID(genmSStatic.CashandBank)
        objPreferences.GSTReceivableContactID = mobjGSTReceivableContact.ContactID
        objPreferences.GSTPayableContactID = mobjGSTPayableContact.ContactID
        objPreferences.PSTReceivableContactID = mobjPSTReceivableContact.ContactID
        objPreferences.PSTPayableContactID = mobjPSTPayableContact.ContactID
        objPreferences.POSCashContactID = mobjPOSCashContact.ContactID
        objPreferences.POSBankAccountID = GetAccountID(genmSStatic.CashandBank)
        objPreferences.ShowCashFlowInventoryRows = True
        objPreferences.ShowCashFlowLastYearColumn = True
        objPreferences.InvoiceCopiesToPrint = 1
        objPreferences.NextInvoiceNumber = 1
        objPreferences.InvoicePrinterName = ""
        objPreferences.StatementCopiesToPrint = 1
        objPreferences.StatementPrinterName = ""
        objPreferences.StatementFormat = "1"
        objPreferences.PrintCompanyNameOnStatement = True
        objPreferences.StatementMessage = ""
        objPreferences.ChequePrinterName = ""
        objPreferences.ChequeTemplateID = mobjChequeTemplate.ChequeTemplateID
        objPreferences.FairMarketValueView = mgrGXStatic.genmFairMarketValueView.Annually
        objPreferences.InvoiceTemplate = genmInvoiceTemplate.Template1
        objPreferences.InvoiceFont = StInvoiceTemplate(genmInvoiceTemplate.Template1).DefaultFont
        objPreferences.InvoiceColour = StInvoiceTemplate(genmInvoiceTemplate.Template1).DefaultColour
        objPreferences.InvoiceDateFormat = "C"
        objPreferences.InvoiceShowUnitPrice = True
        objPreferences.ShowContactsLastNameFirst = True


        If objPreferences.IsValidForInsert = False Then Return False
        prvGXPreferences.Insert(objPreferences)

        Return True
    End Function

    ''' <summary>
    ''' Maps each mandatory role to its starter account through GetAccountID. Missing accounts
    ''' become "", and IsValidForInsert then decides whether that is allowed.
    ''' </summary>
    Private Function CreateMandatoryAccountSettings() As Boolean
        Dim objMASettings As New clsGXMandatoryAccountSettings

        objMASettings.RetainedEarningsAccountID = GetAccountID(genmSStatic.RetainedEarnings)
        objMASettings.CurrentEarningsAccountID = GetAccountID(genmSStatic.CurrentEarnings)
        objMASettings.CapitalGainsAccountID = GetAccountID(genmSStatic.CapitalGains)
        objMASettings.CapitalLossAccountID = GetAccountID(genmSStatic.CapitalLoss)
        objMASettings.GSTReceivedAccountID = GetAccountID(genmSStatic.GSTReceivable)
        objMASettings.GSTPaidAccountID = GetAccountID(genmSStatic.GSTPayable)
        objMASettings.PSTReceivedAccountID = GetAccountID(genmSStatic.PSTReceivable)
        objMASettings.PSTPaidAccountID = GetAccountID(genmSStatic.PSTPayable)
        objMASettings.AccountsReceivableAccountID = GetAccountID(genmSStatic.AccountsReceivable)
        objMASettings.AccountsPayableAccountID = GetAccountID(genmSStatic.AccountsPayable)
        objMASettings.DepreciationExpenseAccountID = GetAccountID(genmSStatic.CCADepreciationExpense)

        If objMASettings.IsValidForInsert = False Then Return False
        prvGXMandatoryAccountSettings.Insert(objMASettings)

        Return True

    End Function

    ''' <summary>
    ''' Inserts monthly payroll settings with one vacation-rate tier, followed by 2 benefits, 17
    ''' deductions and 8 pay types. Their expense and liability accounts come from the starter
    ''' accounts, and it stops at the first failure.
    ''' </summary>
    Private Function CreatePayrollSettings() As Boolean
        Dim objPayrollSettings As New clsGXPayrollSettings
        objPayrollSettings.ChequingAccountID = GetAccountID(genmSStatic.CashandBank)
        objPayrollSettings.VacationPayLiabilityAccountID = GetAccountID(genmSStatic.VacationPayLiability)
        objPayrollSettings.AdvancesAccountID = GetAccountID(genmSStatic.Advances)
        objPayrollSettings.HSFAccountID = GetAccountID(genmSStatic.HealthSafetyFund)
        objPayrollSettings.WCBAccountID = GetAccountID(genmSStatic.WorkersCompensBd)
        objPayrollSettings.CRARemittanceContactID = mobjCRARemittanceContact.ContactID
        objPayrollSettings.QuebecRemittanceContactID = mobjQuebecRemittanceContact.ContactID
        objPayrollSettings.WCBRemittanceContactID = mobjWCBRemittanceContact.ContactID
        objPayrollSettings.RemittanceFrequency = mgrGXStatic.genmRemittanceCRA.Monthly
        objPayrollSettings.WCBRemittanceFrequency = mgrGXStatic.genmRemittanceWCB.Monthly
        ' "12" must agree with the Monthly value passed to IsValidForInsert below.
        objPayrollSettings.PreferredPayCycle = "12"
        objPayrollSettings.ShowEmployeeNumberOnCheque = False
        objPayrollSettings.ShowPayPeriodOnCheque = True
        objPayrollSettings.VacationDisplayType = "W"
        objPayrollSettings.VacationRate1 = 0.057692308D
        objPayrollSettings.VacationRate2 = 0
        objPayrollSettings.VacationRate3 = 0
        objPayrollSettings.VacationStart1 = 0
        objPayrollSettings.VacationStart2 = 0
        objPayrollSettings.VacationStart3 = 0
        objPayrollSettings.LastTD1IndexDate = Nothing
        objPayrollSettings.PrintPayStubOnly = False


        ' The frequency is passed to validation because the settings check their vacation tiers
        ' against it.
        If objPayrollSettings.IsValidForInsert(EnumGXPayPeriodFrequencies.Monthly) = False Then Return False
        prvGXPayrollSettings.Insert(objPayrollSettings)

        ' Benefits are validated with a flag saying whether an expense account was found for them.
        If QuickInsert(New clsGXBenefits(Translate("Automobile", "Automobile"), "", "", True, GetAccountID(genmSStatic.AutomobileExpense), False, False, True, True)) Is Nothing Then Return False
        If QuickInsert(New clsGXBenefits(Translate("Meals", "Repas"), "", "", True, GetAccountID(genmSStatic.MealsExpense), False, False, True, True)) Is Nothing Then Return False
        ' Arm's-length and non-arm's-length pairs share the payable account but use different
        ' expense accounts.
        If QuickInsert(New clsGXDeductions(Translate("CPP (Arm's Length)", "RPC (avec lien de dépendance)"), "", "", "C", "REV", 0, 1, GetAccountID(genmSStatic.CPPEmpExpense), GetAccountID(genmSStatic.CPPPayablePayrollTaxes), "", "", True)) Is Nothing Then Return False
        If QuickInsert(New clsGXDeductions(Translate("CPP (Non Arm's Length)", "RPC (sans lien de dépendance)"), "", "", "C", "REV", 0, 1, GetAccountID(genmSStatic.CPPExpServComp), GetAccountID(genmSStatic.CPPPayablePayrollTaxes), "", "", True)) Is Nothing Then Return False
        If QuickInsert(New clsGXDeductions(Translate("EI (Arm's Length)", "AE (sans lien de dépendance)"), "", "", "E", "REV", 0, 1.4D, GetAccountID(genmSStatic.EIEmployerPremiumsExpense), GetAccountID(genmSStatic.EIPayablePayrollTaxes), "", "", True)) Is Nothing Then Return False
        ' Tax deductions pass "" as the expense account, so their validation is told that no
        ' expense account is present.
        If QuickInsert(New clsGXDeductions(Translate("Provincial Tax (Arm's Length)", "Impôt Provincial (avec lien de dépendance)"), "", "", "P", "REV", 0, 0, "", GetAccountID(genmSStatic.IncomeTaxPayPayrollTaxes), "", "", True)) Is Nothing Then Return False
        If QuickInsert(New clsGXDeductions(Translate("Provincial Tax (Non Arm's Length)", "Impôt Provincial (sans lien de dépendance)"), "", "", "P", "REV", 0, 0, "", GetAccountID(genmSStatic.IncomeTaxPayPayrollTaxes), "", "", True)) Is Nothing Then Return False
        If QuickInsert(New clsGXDeductions(Translate("Additional Tax (Federal - Arm's Length)", "Impôt supp. (Fédéral - avec lien de dépendance)"), "", "", "A", "REV", 0, 0, "", GetAccountID(genmSStatic.IncomeTaxPayPayrollTaxes), "", "", True)) Is Nothing Then Return False
        If QuickInsert(New clsGXDeductions(Translate("Additional Tax (Federal - Non Arm's Length)", "Impôt supp. (Fédéral - sans lien de dépendance)"), "", "", "A", "REV", 0, 0, "", GetAccountID(genmSStatic.IncomeTaxPayPayrollTaxes), "", "", True)) Is Nothing Then Return False
        If QuickInsert(New clsGXDeductions(Translate("QPP (Arm's Length)", "RRQ (avec lien de dépendance)"), "", "", "D", "REV", 0, 1, GetAccountID(genmSStatic.CPPEmpExpense), GetAccountID(genmSStatic.CPPPayablePayrollTaxes), "", "", True)) Is Nothing Then Return False
        If QuickInsert(New clsGXDeductions(Translate("QPP (Non Arm's Length)", "RRQ (sans lien de dépendance)"), "", "", "D", "REV", 0, 1, GetAccountID(genmSStatic.CPPExpServComp), GetAccountID(genmSStatic.CPPPayablePayrollTaxes), "", "", True)) Is Nothing Then Return False
        If QuickInsert(New clsGXDeductions(Translate("Federal Tax (Arm's Length)", "Impôt fédéral (avec lien de dépendance)"), "", "", "F", "REV", 0, 0, "", GetAccountID(genmSStatic.IncomeTaxPayPayrollTaxes), "", "", True)) Is Nothing Then Return False
        If QuickInsert(New clsGXDeductions(Translate("Federal Tax (Non Arm's Length)", "Impôt fédéral (sans lien de dépendance)"), "", "", "F", "REV", 0, 0, "", GetAccountID(genmSStatic.IncomeTaxPayPayrollTaxes), "", "", True)) Is Nothing Then Return False
        If QuickInsert(New clsGXDeductions(Translate("Provincial Tax (Quebec - Arm's Length)", "Impôt Provincial (Québec-avec lien de dépendance)"), "", "", "Q", "REV", 0, 0, "", GetAccountID(genmSStatic.IncomeTaxPayPayrollTaxes), "", "", True)) Is Nothing Then Return False
        If QuickInsert(New clsGXDeductions(Translate("Provincial Tax (Quebec - Non Arm's Length)", "Impôt Provincial (Québec-sans lien de dépendance)"), "", "", "Q", "REV", 0, 0, "", GetAccountID(genmSStatic.IncomeTaxPayPayrollTaxes), "", "", True)) Is Nothing Then Return False
        If QuickInsert(New clsGXDeductions(Translate("Additional Tax (Quebec - Arm's Length)", "Impôt supp. (Québec-avec lien de dépendance)"), "", "", "B", "REV", 0, 0, "", GetAccountID(genmSStatic.IncomeTaxPayPayrollTaxes), "", "", True)) Is Nothing Then Return False
        If QuickInsert(New clsGXDeductions(Translate("Additional Tax (Quebec - Non Arm's Length)", "Impôt supp. (Québec-sans lien de dépendance)"), "", "", "B", "REV", 0, 0, "", GetAccountID(genmSStatic.IncomeTaxPayPayrollTaxes), "", "", True)) Is Nothing Then Return False
        If QuickInsert(New clsGXDeductions(Translate("Provincial Parental Insurance (Arm's Length)", "Assurance parentale (avec lien de dépendance)"), "", "", "G", "REV", 0, 1.4D, GetAccountID(genmSStatic.QPIPEmpPremiumsExp), GetAccountID(genmSStatic.QPIPPayablePayrollTaxes), "", "", True)) Is Nothing Then Return False
        If QuickInsert(New clsGXDeductions(Translate("Provincial Parental Insurance (Non Arm's Length)", "Assurance parentale (sans lien de dépendance)"), "", "", "G", "REV", 0, 1.4D, GetAccountID(genmSStatic.QPIPEmpPremiumsExpServComp), GetAccountID(genmSStatic.QPIPPayablePayrollTaxes), "", "", True)) Is Nothing Then Return False
        ' Each pay type's two variants differ only in name and wage expense account.
        If QuickInsert(New clsGXPayTypes(Translate("Hourly (Arm's Length)", "Taux horaire (avec lien de dépendance)"), "", "", GetAccountID(genmSStatic.WagesExpense), True, True, True, True, True, True)) Is Nothing Then Return False
        If QuickInsert(New clsGXPayTypes(Translate("Hourly (Non Arm's Length)", "Taux horaire (sans lien de dépendance)"), "", "", GetAccountID(genmSStatic.WagesExpenseServComp), True, True, True, True, True, True)) Is Nothing Then Return False
        If QuickInsert(New clsGXPayTypes(Translate("Salary (Arm's Length)", "Salaire (avec lien de dépendance)"), "", "", GetAccountID(genmSStatic.WagesExpense), True, True, True, True, True, True)) Is Nothing Then Return False
        If QuickInsert(New clsGXPayTypes(Translate("Salary (Non Arm's Length)", "Salaire (sans lien de dépendance)"), "", "", GetAccountID(genmSStatic.WagesExpenseServComp), True, True, True, True, True, True)) Is Nothing Then Return False
        If QuickInsert(New clsGXPayTypes(Translate("Overtime (Arm's Length)", "Heures supplémentaires (avec lien de dépendance)"), "", "", GetAccountID(genmSStatic.WagesExpense), True, True, True, True, True, True)) Is Nothing Then Return False
        If QuickInsert(New clsGXPayTypes(Translate("Overtime (Non Arm's Length)", "Heures supplémentaires (sans lien de dépendance)"), "", "", GetAccountID(genmSStatic.WagesExpenseServComp), True, True, True, True, True, True)) Is Nothing Then Return False
        If QuickInsert(New clsGXPayTypes(Translate("Other (Arm's Length)", "Autres (avec lien de dépendance)"), "", "", GetAccountID(genmSStatic.WagesExpense), True, True, True, True, True, True)) Is Nothing Then Return False
        If QuickInsert(New clsGXPayTypes(Translate("Other (Non Arm's Length)", "Autres (sans lien de dépendance)"), "", "", GetAccountID(genmSStatic.WagesExpenseServComp), True, True, True, True, True, True)) Is Nothing Then Return False


        Return True
    End Function

    Private Function QuickInsert(obj As clsGXPayTypes) As clsGXPayTypes
        If obj.IsValidForInsert = False Then Return Nothing
        If prvGXPayTypes.Insert(obj) > 0 Then Return obj
        Return Nothing
    End Function

    ''' <summary>
    ''' The three flags tell validation which of the liability, expense and income account IDs are
    ''' filled in.
    ''' </summary>
    Private Function QuickInsert(obj As clsGXDeductions) As clsGXDeductions
        If obj.IsValidForInsert(obj.LiabilityAccountID <> String.Empty, obj.ExpenseAccountID <> String.Empty, obj.IncomeAccountID <> String.Empty) = False Then Return Nothing
        If prvGXDeductions.Insert(obj) > 0 Then Return obj
        Return Nothing
    End Function

    Private Function QuickInsert(obj As clsGXBenefits) As clsGXBenefits
        If obj.IsValidForInsert(obj.ExpenseAccountID <> String.Empty) = False Then Return Nothing
        If prvGXBenefits.Insert(obj) > 0 Then Return obj
        Return Nothing
    End Function

    ''' <summary>
    ''' Creates seven capital cost classes, each linked to its asset and expense starter accounts.
    ''' None of them is "10.1", so the validation flag below is False for all of them.
    ''' </summary>
    Private Function CreateCCASchedule() As Boolean
        If QuickInsert(New clsGXCCASchedule("1", GetAccountID(genmSStatic.CCAD1), GetAccountID(genmSStatic.CCAD1Exp))) Is Nothing Then Return False
        If QuickInsert(New clsGXCCASchedule("6", GetAccountID(genmSStatic.CCAD6), GetAccountID(genmSStatic.CCAD6Exp))) Is Nothing Then Return False
        If QuickInsert(New clsGXCCASchedule("8", GetAccountID(genmSStatic.CCAD8), GetAccountID(genmSStatic.CCAD8Exp))) Is Nothing Then Return False
        If QuickInsert(New clsGXCCASchedule("10", GetAccountID(genmSStatic.CCAD10), GetAccountID(genmSStatic.CCAD10Exp))) Is Nothing Then Return False
        If QuickInsert(New clsGXCCASchedule("16", GetAccountID(genmSStatic.CCAD16), GetAccountID(genmSStatic.CCAD16Exp))) Is Nothing Then Return False
        If QuickInsert(New clsGXCCASchedule("45", GetAccountID(genmSStatic.CCAD45), GetAccountID(genmSStatic.CCAD45Exp))) Is Nothing Then Return False
        If QuickInsert(New clsGXCCASchedule("50", GetAccountID(genmSStatic.CCAD50), GetAccountID(genmSStatic.CCAD50Exp))) Is Nothing Then Return False


        Return True
    End Function

    ''' <summary>
    ''' Validation is told whether this is class "10.1".
    ''' </summary>
    Private Function QuickInsert(obj As clsGXCCASchedule) As clsGXCCASchedule
        If obj.IsValidForInsert(obj.ClassNumber = "10.1") = False Then Return Nothing
        If prvGXCCASchedule.Insert(obj) > 0 Then Return obj
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds the new file from another database. It opens that database, then copies each table by
    ''' reading on the other connection and inserting on the main one, all in one transaction on the
    ''' main connection. The Finally block restores the main connection and closes the other
    ''' database whether the run commits, returns False or throws.
    ''' </summary>
    Public Function CreateDataFileFromImport(strImportFileName As String, dtmFiscalYearBegin As Date, dtmFiscalYearEnd As Date,
      strCompanyName As String, strProvince As String, strTypeOfBusiness As String) As Boolean

        mdicAccountsByStarterID = New Dictionary(Of Integer, clsGXAccounts)
        mdicAccountsByAccountNumber = New Dictionary(Of Integer, clsGXAccounts)

        Try
            ' Only the open call sits outside the transaction; if it fails, Finally still runs.
            If utlGXDatabase.OpenOtherDatabase(strImportFileName, False) = False Then Return False

            ' The transaction is created on the main connection, so each step has to switch back
            ' to main before inserting.
            glbConnections.SetMainConnection()
            Using objTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction
                If CreateFiscalYears(dtmFiscalYearBegin, dtmFiscalYearEnd) = False Then Return False
                If CreateBusinessInformationImport(strCompanyName, strProvince, strTypeOfBusiness, dtmFiscalYearBegin) = False Then Return False
                If CreateT1163Import() = False Then Return False
                If CreateT2042Import() = False Then Return False
                If CreateCommoditiesImport() = False Then Return False
                If CreateAgriStabilityCommoditiesImport() = False Then Return False
                If CreateAccountsImport() = False Then Return False
                If CreateEnterprisesImport() = False Then Return False
                If CreateContactsImport() = False Then Return False
                If CreateTemplatesImport() = False Then Return False
                If CreateMandatoryAccountSettingsImport() = False Then Return False
                If CreatePreferencesImport() = False Then Return False
                If CreatePayrollSettingsImport() = False Then Return False
                If CreatePayrollOtherImport() = False Then Return False
                If CreateEmployeesImport() = False Then Return False
                If CreateCCAScheduleImport() = False Then Return False
                If CreateCapitalAssetsImport() = False Then Return False
                If CreateBenchmarkingSettingsImport() = False Then Return False
                If CreateSwitcherAccountsImport() = False Then Return False

                objTransaction.Commit()
            End Using

        Catch ex As Exception
            ' Errors here go through glbError, unlike the starter path, which shows a plain
            ' message.
            glbError.SetError(ex, -1, "", "", "")
            glbError.ShowError()
            Return False
        Finally
            ' Restored here as well because a step may throw while the other connection is active.
            glbConnections.SetMainConnection()
            utlGXDatabase.CloseOtherDatabase()
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Reuses the old file's business information record and overwrites its type, name, province,
    ''' startup date, fiscal year and tax fields. Fields not set here keep their imported values.
    ''' </summary>
    Private Function CreateBusinessInformationImport(strCompanyName As String, strProvince As String, strTypeOfBusiness As String, dtmFiscalYearBegin As Date) As Boolean
        ' Only the read happens on the other connection; the comparison and insert below run on
        ' the main one.
        glbConnections.SetOtherConnection()

        mobjBusinessInformation = prvGXBusinessInformation.GetRecordNoCache

        glbConnections.SetMainConnection()
        ' Comparing the new type with the old record's type is what decides the switching flags,
        ' so this step must come before accounts, assets and switcher accounts.
        If strTypeOfBusiness = "C" And mobjBusinessInformation.TypeOfBusiness <> "C" Then mblnIsSwitchingToCorporation = True
        If strTypeOfBusiness <> "C" And mobjBusinessInformation.TypeOfBusiness = "C" Then mblnIsSwitchingToSoleProprietor = True

        mobjBusinessInformation.TypeOfBusiness = strTypeOfBusiness
        mobjBusinessInformation.CompanyName = strCompanyName
        mobjBusinessInformation.Province = strProvince
        mobjBusinessInformation.StartupDate = dtmFiscalYearBegin

        mobjBusinessInformation.CurrentFiscalYearID = mobjFiscalYears.FiscalYearID

        Dim objStTxRates As clsStarterTaxRates = mgrCRA.GetStarterTaxRatesByProvince(strProvince)
        mobjBusinessInformation.GSTRate = objStTxRates.GSTRate
        mobjBusinessInformation.PSTRate = objStTxRates.PSTRate
        mobjBusinessInformation.PSTDetail = objStTxRates.PSTDetail
        mobjBusinessInformation.PSTBasis = objStTxRates.PSTBasis

        If prxLanguage.IsEnglish Then
            mobjBusinessInformation.GSTName = objStTxRates.GSTName
            mobjBusinessInformation.PSTName = objStTxRates.PSTName
        Else
            mobjBusinessInformation.GSTName = mgrGXStatic.StFrenchByEnglish(mgrGXStatic.genmSStatic.GSTName, objStTxRates.GSTName)
            mobjBusinessInformation.PSTName = mgrGXStatic.StFrenchByEnglish(mgrGXStatic.genmSStatic.PSTName, objStTxRates.PSTName)
        End If

        If mobjBusinessInformation.IsValidForInsert = False Then Return False
        prvGXBusinessInformation.Insert(mobjBusinessInformation)

        Return True

    End Function

    ''' <summary>
    ''' Code tables are copied in full, one validated insert per row; the commodity tables below
    ''' follow the same pattern, and the first invalid row stops the import.
    ''' </summary>
    Private Function CreateT1163Import() As Boolean
        Dim lstObjs As List(Of clsGXT1163Codes)

        glbConnections.SetOtherConnection()

        lstObjs = prvGXT1163Codes.GetListAll

        glbConnections.SetMainConnection()

        For Each obj As clsGXT1163Codes In lstObjs
            If obj.IsValidForInsert = False Then Return False
            prvGXT1163Codes.Insert(obj)

        Next

        Return True

    End Function

    Private Function CreateT2042Import() As Boolean
        Dim lstObjs As List(Of clsGXT2042Codes)

        glbConnections.SetOtherConnection()

        lstObjs = prvGXT2042Codes.GetListAll

        glbConnections.SetMainConnection()

        For Each obj As clsGXT2042Codes In lstObjs
            If obj.IsValidForInsert = False Then Return False
            prvGXT2042Codes.Insert(obj)

        Next

        Return True

    End Function

    Private Function CreateCommoditiesImport() As Boolean
        Dim lstObjs As List(Of clsGXCommodities)

        glbConnections.SetOtherConnection()

        lstObjs = prvGXCommodities.GetListAll

        glbConnections.SetMainConnection()

        For Each obj As clsGXCommodities In lstObjs
            If obj.IsValidForInsert = False Then Return False
            prvGXCommodities.Insert(obj)

        Next

        Return True

    End Function

    Private Function CreateAgriStabilityCommoditiesImport() As Boolean
        Dim lstObjs As List(Of clsGXAgriStabilityCommodities)

        glbConnections.SetOtherConnection()

        lstObjs = prvGXAgriStabilityCommodities.GetListAll

        glbConnections.SetMainConnection()

        For Each obj As clsGXAgriStabilityCommodities In lstObjs
            If obj.IsValidForInsert = False Then Return False
            prvGXAgriStabilityCommodities.Insert(obj)

        Next

        Return True

    End Function

    ''' <summary>
    ''' Copies all accounts from the other database, sorted by clsGXAccounts' own comparison and
    ''' with type "J" first, as in the starter path. Imported accounts are not added to the lookup
    ''' dictionaries.
    ''' </summary>
    Private Function CreateAccountsImport() As Boolean
        Dim arlAccounts As ArrayList

        glbConnections.SetOtherConnection()

        arlAccounts = prvGXAccounts.GetArrayListAll

        glbConnections.SetMainConnection()

        arlAccounts.Sort()

        For Each objAccount As clsGXAccounts In arlAccounts
            If objAccount.TypeCode = "J" Then
                If CreateAccountsImport(objAccount) = False Then Return False
            End If
        Next

        For Each objAccount As clsGXAccounts In arlAccounts
            If objAccount.TypeCode <> "J" Then
                If CreateAccountsImport(objAccount) = False Then Return False
            End If
        Next

        Return True

    End Function

    Private Function CreateAccountsImport(obj As clsGXAccounts) As Boolean
        obj.NextChequeNumber = 0

        ' When switching to a corporation, income and expense detail or subaccounts become fully
        ' business and lose their personal account link.
        If mblnIsSwitchingToCorporation = True And (obj.ClassCode = "D" Or obj.ClassCode = "S") And (obj.TypeCode = "I" Or obj.TypeCode = "E") Then
            obj.PercentBusiness = 100
            obj.PersonalAccountID = String.Empty
        End If

        Dim intAccountNumber As Integer = obj.AccountNumber

        If obj.IsValidForInsert(Nothing) = False Then Return False
        prvGXAccounts.Insert(obj)

        Return True
    End Function

    ''' <summary>
    ''' Enterprises are copied before their splits, so the splits are inserted after the enterprises
    ''' they name.
    ''' </summary>
    Private Function CreateEnterprisesImport() As Boolean

        Dim lstObjs As List(Of clsGXEnterprises)
        Dim lstSplits As List(Of clsGXEnterpriseSplits)

        glbConnections.SetOtherConnection()
        lstObjs = prvGXEnterprises.GetListAll
        glbConnections.SetMainConnection()
        For Each obj As clsGXEnterprises In lstObjs
            If obj.IsValidForInsert = False Then Return False
            prvGXEnterprises.Insert(obj)
        Next

        glbConnections.SetOtherConnection()
        lstSplits = prvGXEnterpriseSplits.GetListAll
        glbConnections.SetMainConnection()
        For Each obj As clsGXEnterpriseSplits In lstSplits
            If obj.IsValidForInsert = False Then Return False
            prvGXEnterpriseSplits.Insert(obj)
        Next


        Return True
    End Function

    Private Function CreateContactsImport() As Boolean

        Dim lstObjs As List(Of clsGXContacts)

        glbConnections.SetOtherConnection()

        lstObjs = prvGXContacts.GetListAll

        glbConnections.SetMainConnection()

        For Each obj As clsGXContacts In lstObjs
            If obj.IsValidForInsert = False Then Return False
            prvGXContacts.Insert(obj)
        Next

        Return True
    End Function

    Private Function CreateTemplatesImport() As Boolean
        Dim lstObjs As List(Of clsGXChequeTemplates)

        glbConnections.SetOtherConnection()

        lstObjs = prvGXChequeTemplates.GetListAll

        glbConnections.SetMainConnection()

        For Each obj As clsGXChequeTemplates In lstObjs
            If obj.IsValidForInsert = False Then Return False
            prvGXChequeTemplates.Insert(obj)
        Next

        Return True

    End Function

    Private Function CreateMandatoryAccountSettingsImport() As Boolean
        glbConnections.SetOtherConnection()

        Dim obj = prvGXMandatoryAccountSettings.GetRecordNoCache()

        glbConnections.SetMainConnection()

        If obj.IsValidForInsert = False Then Return False
        prvGXMandatoryAccountSettings.Insert(obj)

        Return True

    End Function

    ''' <summary>
    ''' The imported preferences take the new province, and invoice numbering restarts at 1;
    ''' everything else is copied as stored.
    ''' </summary>
    Private Function CreatePreferencesImport() As Boolean
        glbConnections.SetOtherConnection()

        Dim obj = prvGXPreferences.GetRecordNoCache()

        glbConnections.SetMainConnection()

        'Make any modifications here
        obj.AgriStabilityProvince = mobjBusinessInformation.Province
        obj.NextInvoiceNumber = 1

        If obj.IsValidForInsert = False Then Return False
        prvGXPreferences.Insert(obj)

        Return True

    End Function

    Private Function CreatePayrollSettingsImport() As Boolean
        glbConnections.SetOtherConnection()

        Dim obj = prvGXPayrollSettings.GetRecordNoCache()

        glbConnections.SetMainConnection()

        ' NotSpecified is passed because the imported pay cycle is not known here.
        If obj.IsValidForInsert(EnumGXPayPeriodFrequencies.NotSpecified) = False Then Return False
        prvGXPayrollSettings.Insert(obj)

        Return True

    End Function

    ''' <summary>
    ''' Pay types, benefits and deductions are copied with the same account-presence flags used when
    ''' creating them.
    ''' </summary>
    Private Function CreatePayrollOtherImport() As Boolean
        Dim lstObjs As List(Of clsGXPayTypes)
        Dim lstObjsBenefits As List(Of clsGXBenefits)
        Dim lstObjsDeductions As List(Of clsGXDeductions)

        glbConnections.SetOtherConnection()
        lstObjs = prvGXPayTypes.GetListAll
        glbConnections.SetMainConnection()
        For Each obj As clsGXPayTypes In lstObjs
            If obj.IsValidForInsert = False Then Return False
            prvGXPayTypes.Insert(obj)
        Next

        glbConnections.SetOtherConnection()
        lstObjsBenefits = prvGXBenefits.GetListAll
        glbConnections.SetMainConnection()
        For Each obj As clsGXBenefits In lstObjsBenefits
            If obj.IsValidForInsert(obj.ExpenseAccountID <> String.Empty) = False Then Return False
            prvGXBenefits.Insert(obj)
        Next

        glbConnections.SetOtherConnection()
        lstObjsDeductions = prvGXDeductions.GetListAll
        glbConnections.SetMainConnection()
        For Each obj As clsGXDeductions In lstObjsDeductions
            If obj.IsValidForInsert(obj.LiabilityAccountID <> String.Empty, obj.ExpenseAccountID <> String.Empty, obj.IncomeAccountID <> String.Empty) = False Then Return False
            prvGXDeductions.Insert(obj)
        Next

        Return True

    End Function

    ''' <summary>
    ''' Copies employees with their pay types, benefits and deductions. Each employee's child rows
    ''' are read on the other connection before the employee is inserted on the main one.
    ''' </summary>
    Private Function CreateEmployeesImport() As Boolean
        Dim lstObjs As List(Of clsGXEmployees)
        Dim lstPayTypes As List(Of clsGXEmployeePayTypes)
        Dim lstBenefits As List(Of clsGXEmployeeBenefits)
        Dim lstDeductions As List(Of clsGXEmployeeDeductions)

        glbConnections.SetOtherConnection()

        lstObjs = prvGXEmployees.GetListAll

        glbConnections.SetMainConnection()

        For Each obj As clsGXEmployees In lstObjs
            ' The connection is switched inside the loop because each employee's child rows are
            ' read from the other database between inserts into the main one.
            glbConnections.SetOtherConnection()

            lstPayTypes = prvGXEmployeePayTypes.GetListByEmployeeID(obj.EmployeeID)
            lstBenefits = prvGXEmployeeBenefits.GetListByEmployeeID(obj.EmployeeID)
            lstDeductions = prvGXEmployeeDeductions.GetListByEmployeeID(obj.EmployeeID)

            glbConnections.SetMainConnection()
            ' The employee is validated together with its child lists before anything is inserted
            ' for it.
            If obj.IsValidForInsert(lstPayTypes, lstBenefits, lstDeductions) = False Then Return False
            prvGXEmployees.Insert(obj)

            For Each objPayType As clsGXEmployeePayTypes In lstPayTypes
                ' Each child row is pointed at obj.EmployeeID as it stands after the employee's
                ' Insert.
                objPayType.EmployeeID = obj.EmployeeID

                If objPayType.IsValidForInsert = False Then Return False
                prvGXEmployeePayTypes.Insert(objPayType)
            Next

            For Each objBenefit As clsGXEmployeeBenefits In lstBenefits
                objBenefit.EmployeeID = obj.EmployeeID

                If objBenefit.IsValidForInsert = False Then Return False
                prvGXEmployeeBenefits.Insert(objBenefit)
            Next

            For Each objDeduction As clsGXEmployeeDeductions In lstDeductions
                objDeduction.EmployeeID = obj.EmployeeID

                If objDeduction.IsValidForInsert = False Then Return False
                prvGXEmployeeDeductions.Insert(objDeduction)
            Next
        Next

        Return True
    End Function

    Private Function CreateCCAScheduleImport() As Boolean
        Dim lstObjs As List(Of clsGXCCASchedule)

        glbConnections.SetOtherConnection()

        lstObjs = prvGXCCASchedule.GetListAll

        glbConnections.SetMainConnection()

        For Each obj As clsGXCCASchedule In lstObjs
            If obj.IsValidForInsert(obj.ClassNumber = "10.1") = False Then Return False
            prvGXCCASchedule.Insert(obj)
        Next

        Return True
    End Function

    ''' <summary>
    ''' Copies only the assets returned by GetAvailableForSale. When switching to a corporation,
    ''' each asset becomes fully business, loses its personal drawing account and is dated at the
    ''' start of the new fiscal year.
    ''' </summary>
    Private Function CreateCapitalAssetsImport() As Boolean

        glbConnections.SetOtherConnection()

        Dim dicObjs = prvGXCapitalAssets.GetAvailableForSale()

        glbConnections.SetMainConnection()

        For Each obj As clsGXCapitalAssets In dicObjs.Values
            If mblnIsSwitchingToCorporation = True Then
                obj.BusinessPercent = 100
                obj.PersonalDrawingAccountID = String.Empty
                obj.PurchaseDate = mobjFiscalYears.FiscalYearBegin
            End If

            If obj.IsValidForInsert = False Then Return False

            prvGXCapitalAssets.Insert(obj)
        Next

        Return True
    End Function

    Private Function CreateBenchmarkingSettingsImport() As Boolean
        glbConnections.SetOtherConnection()

        Dim obj = prvGXBenchmarkingSettings.GetRecordNoCache()

        glbConnections.SetMainConnection()

        ' A missing benchmarking record is not an error; the step succeeds without inserting
        ' anything.
        If obj Is Nothing Then Return True

        'Make any modifications here
        obj.AverageSalePriceEndDate = mobjFiscalYears.FiscalYearEnd
        ' The price and ratio periods and the costing year are moved onto the new fiscal year
        ' created at the start of the run.
        obj.AverageSalePriceStartDate = mobjFiscalYears.FiscalYearBegin
        obj.FinancialRatiosEndDate = mobjFiscalYears.FiscalYearEnd
        obj.ProductionUnitCostingFiscalYearID = mobjFiscalYears.FiscalYearID

        If obj.IsValidForInsert = False Then Return False
        prvGXBenchmarkingSettings.Insert(obj)

        Return True


    End Function


    ''' <summary>
    ''' Adds the starter accounts for the new business type and deactivates those of the old one.
    ''' When switching to a corporation, personal accounts are deactivated first; with neither flag
    ''' set it does nothing.
    ''' </summary>
    Private Function CreateSwitcherAccountsImport() As Boolean

        If mblnIsSwitchingToCorporation = True Then
            If SetSwitcherAccountsInactiveImportPersonal() = False Then Return False
            If CreateSwitcherAccountsImport("C") = False Then Return False
            If SetSwitcherAccountsInactiveImport("S") = False Then Return False
        End If

        If mblnIsSwitchingToSoleProprietor = True Then
            If CreateSwitcherAccountsImport("S") = False Then Return False
            If SetSwitcherAccountsInactiveImport("C") = False Then Return False
        End If


        Return True
    End Function

    ''' <summary>
    ''' Deactivates accounts whose description matches a non-subaccount starter of exactly this
    ''' business type, plus the subaccounts of any matching "P" header. Starters that list several
    ''' types in BusinessType are not matched.
    ''' </summary>
    Private Function SetSwitcherAccountsInactiveImport(strBusinessType As String) As Boolean
        ' set accounts that were not there before (based on the business type in character form of S/P/C) to inactive 
        '   for heading with 'P' status also set child accounts to inactive
        For Each obj As clsGXStarterAccounts In mlstStartersCompleteList
            If obj.ClassCode <> "S" Then
                If obj.BusinessType = strBusinessType Then
                    ' Accounts are found by description, so a starter with no account of that text
                    ' is skipped.
                    Dim objAccount As clsGXAccounts = prvGXAccounts.GetByDescription(obj.Description)
                    If objAccount Is Nothing Then Continue For

                    objAccount.IsActive = False

                    If objAccount.IsValidForUpdate(Nothing) = False Then Return False
                    prvGXAccounts.Update(objAccount)

                    If objAccount.ClassCode = "P" Then
                        For Each objSubaccount In mgrGXAccounts.GetSubAccounts(objAccount)
                            objSubaccount.IsActive = False

                            If objSubaccount.IsValidForUpdate(Nothing) = False Then Return False
                            prvGXAccounts.Update(objSubaccount)
                        Next
                    End If
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Deactivates every account returned for types "P" and "D" by GetAccountsByType, passing False
    ''' as its second argument.
    ''' </summary>
    Private Function SetSwitcherAccountsInactiveImportPersonal() As Boolean
        For Each objAccount As clsGXAccounts In mgrGXAccounts.GetAccountsByType("P", False)
            objAccount.IsActive = False

            If objAccount.IsValidForUpdate(Nothing) = False Then Return False
            prvGXAccounts.Update(objAccount)
        Next
        For Each objAccount As clsGXAccounts In mgrGXAccounts.GetAccountsByType("D", False)
            objAccount.IsActive = False

            If objAccount.IsValidForUpdate(Nothing) = False Then Return False
            prvGXAccounts.Update(objAccount)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Creates the starter accounts of exactly this business type, skipping classes H and T, at the
    ''' first free number in the right place. Each one is created through CreateAccounts(obj), which
    ''' registers it so that later subaccounts can find their parent.
    ''' </summary>
    Private Function CreateSwitcherAccountsImport(strBusinessType As String) As Boolean

        Dim lstToActivate As List(Of clsGXStarterAccounts) = New List(Of clsGXStarterAccounts)
        Dim intAccountNumber As Integer
        For Each obj In mlstStartersCompleteList
            If obj.BusinessType = strBusinessType Then

                'inactive status is set based on if already ACTIVE
                Dim blnSetAccountNumber As Boolean = False
                If (obj.ClassCode = "H" Or obj.ClassCode = "T") <> True Then
                    ' Starters without a section keep their own AccountNumber as the first number
                    ' tried.
                    If obj.BaseAccountNumber = 0 Then
                        intAccountNumber = obj.AccountNumber

                    ElseIf obj.ClassCode = "S" Then
                        ' If the parent starter has not been created in this pass, the subaccount
                        ' is turned into a detail account in the parent's section. Otherwise it
                        ' starts just above its parent's number.
                        If mdicAccountsByStarterID.ContainsKey(obj.BaseAccountNumber) = False Then
                            obj.BaseAccountNumber = GetBaseAccountNumberByStarterID(obj.BaseAccountNumber)
                            obj.ClassCode = "D"
                            blnSetAccountNumber = True
                        Else
                            intAccountNumber = mdicAccountsByStarterID(obj.BaseAccountNumber).AccountNumber + 1

                        End If
                    Else
                        ' Other sectioned starters are placed by section lookup below.
                        blnSetAccountNumber = True
                    End If

                    If blnSetAccountNumber = True Then
                        'check if pre-2017 custom section already exists
                        Dim objHeaderAccount As clsGXAccounts = prvGXAccounts.GetByDescription(GetPreferredSectionHeaderTextByStarterID(obj))
                        ' An existing header with the same description as the nearest "H" starter,
                        ' and in the same category as the base, puts the first try 100 above that
                        ' header. Otherwise the base is rounded down to a multiple of 100000, so a
                        ' base of 123456 starts at 100000.
                        If objHeaderAccount IsNot Nothing AndAlso objHeaderAccount.AccountCategory = mgrGXAccounts.GetCategoryForAccountNumber(obj.BaseAccountNumber) Then
                            intAccountNumber = objHeaderAccount.AccountNumber + 100

                        Else
                            'section not there, start with the base starter account number
                            intAccountNumber = (obj.BaseAccountNumber \ 100000) * 100000
                        End If

                    End If

                    Dim enmAccountCategory As genmAccountCategory = mgrGXAccounts.GetCategoryForAccountNumber(intAccountNumber)

                    ' The search moves upward while the number stays in the starting category. If
                    ' it leaves the category before finding a free number, the starter is skipped
                    ' without an error.
                    Do While mgrGXAccounts.GetCategoryForAccountNumber(intAccountNumber) = enmAccountCategory
                        If prvGXAccounts.GetByAccountNumber(intAccountNumber) IsNot Nothing Then
                            'conflict, a different account is already there
                            '  the account numbers are not reserved so the inactive accounts from the demo will show up here
                            '  add it to the current one
                            If obj.ClassCode = "S" Then
                                ' Subaccounts move up by 1, and other accounts by 100, past each
                                ' number already in use.
                                intAccountNumber += 1
                            Else
                                intAccountNumber += 100
                            End If

                        Else
                            'increment actual account number to same as the starters
                            obj.AccountNumber = intAccountNumber
                            ' The free number is written into the starter before CreateAccounts
                            ' copies it into the new account.
                            If CreateAccounts(obj) = False Then Return False
                            Exit Do
                        End If
                    Loop


                End If
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Returns the BaseAccountNumber of the first starter with this StarterID, or 0 if there is
    ''' none.
    ''' </summary>
    Private Function GetBaseAccountNumberByStarterID(intStarterID As Integer) As Integer
        For Each obj In mlstStartersCompleteList
            If obj.StarterID = intStarterID Then Return obj.BaseAccountNumber
        Next
        Return 0

    End Function

    ''' <summary>
    ''' Scans backward from the starter itself, inclusive, and returns the description of the
    ''' nearest class "H" starter. It returns Nothing when there is none, including when the starter
    ''' is not in the list, because IndexOf then gives -1 and the loop never runs.
    ''' </summary>
    Private Function GetPreferredSectionHeaderTextByStarterID(obj As clsGXStarterAccounts) As String
        For intIndex As Integer = mlstStartersCompleteList.IndexOf(obj) To 0 Step -1
            Dim objTestStarter As clsGXStarterAccounts = mlstStartersCompleteList.Item(intIndex)
            If objTestStarter.ClassCode = "H" Then Return objTestStarter.Description
        Next
        Return Nothing
    End Function

End Class
