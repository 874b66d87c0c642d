' Serves static lookup tables to combo boxes, grids and code lookups. Tables are named by the
' genmSStatic enum (string IDs) or the genmIStatic enum (integer IDs). Most methods read a table
' through StSList/StIList or the keyed views StSDictionary/StIDictionary, then filter, reorder,
' convert or look up items. List builders finish by calling StSLoadComboApplyOptions or
' StILoadComboApplyOptions, so an All, None or blank row is added after any sort or filter. Typed
' accessors cast the stored item to a specific subclass and return Nothing when the ID is absent.
Option Strict On
Imports System.Linq
Imports GARDENIA
Partial Friend Class mgrGXStatic
    ''' <summary>
    ''' Shared cache of string-keyed tables, one list per genmSStatic value, visible to every caller
    ''' in the process because the field is Shared.
    ''' </summary>
    Private Shared mdicSLists As Generic.Dictionary(Of genmSStatic, Generic.List(Of GARDENIA.AEListItemString)) = New Generic.Dictionary(Of genmSStatic, System.Collections.Generic.List(Of GARDENIA.AEListItemString))
    ''' <summary>
    ''' Integer-keyed counterpart of mdicSLists, one list per genmIStatic value.
    ''' </summary>
    Private Shared mdicILists As Generic.Dictionary(Of genmIStatic, Generic.List(Of GARDENIA.AEListItemInteger)) = New Generic.Dictionary(Of genmIStatic, System.Collections.Generic.List(Of GARDENIA.AEListItemInteger))
#Region "Grid"
    ''' <summary>
    ''' Builds an ID-to-text ListDictionary for a grid column. The table items go into a new list
    ''' first, so sorting and adding the option row change only lstTemp and leave the order of the
    ''' list StSList returned untouched.
    ''' </summary>
    Public Shared Function StGetGridList(intTable As genmSStatic, Optional intOption As genmDropDownOptions = 0, Optional blnSort As Boolean = False) As Specialized.ListDictionary
        Dim lstTemp As New List(Of AEListItemString)
        lstTemp.AddRange(StSList(intTable))
        ' Sorting runs before the option row is added, so an All or None row stays at the top or
        ' bottom instead of being sorted in among the items.
        If blnSort Then lstTemp.Sort()

        StSLoadComboApplyOptions(lstTemp, intOption)
        Dim ldReturn As New Specialized.ListDictionary

        For Each oSdString As AEListItemString In lstTemp
            ' ListDictionary.Add throws on a duplicate key, so the table must not already hold an
            ' item with an empty ID when an option row (which has an empty ID) is added.
            ldReturn.Add(oSdString.ID, oSdString.Text)
        Next
        Return ldReturn
    End Function

    ''' <summary>
    ''' Same flow as StGetGridList, but the value side of each entry is the code itself rather than
    ''' its description.
    ''' </summary>
    Public Shared Function StGetGridValues(intTable As genmSStatic, Optional intOption As genmDropDownOptions = 0, Optional blnSort As Boolean = False) As Specialized.ListDictionary
        Dim lstTemp As New List(Of AEListItemString)
        lstTemp.AddRange(StSList(intTable))
        If blnSort Then lstTemp.Sort()

        StSLoadComboApplyOptions(lstTemp, intOption)
        Dim ldReturn As New Specialized.ListDictionary

        For Each oSdString As AEListItemString In lstTemp
            ' Only rows with an empty ID show their text. These are the All/None/blank rows from
            ' StSLoadComboApplyOptions. For example, a table item ("A", "Active") becomes "A" ->
            ' "A", while the All row becomes "" -> the All text.
            ldReturn.Add(oSdString.ID, If(oSdString.ID = "", oSdString.Text, oSdString.ID))
        Next
        Return ldReturn
    End Function

    ''' <summary>
    ''' Integer-table version. The added row's ID is a genmDropDownResult code, so it must not
    ''' repeat an ID already in the table or Add throws.
    ''' </summary>
    Public Shared Function StGetGridList(intTable As genmIStatic, Optional intOption As genmDropDownOptions = 0, Optional blnSort As Boolean = False) As Specialized.ListDictionary
        Dim lstTemp As New List(Of AEListItemInteger)
        lstTemp.AddRange(StIList(intTable))
        If blnSort Then lstTemp.Sort()
        ' Unlike the string version, the option row is added straight after the optional sort, so
        ' the same ordering rule applies: the option row is never sorted.
        StILoadComboApplyOptions(lstTemp, intOption)

        Dim ldReturn As New Specialized.ListDictionary
        For Each oIdInteger As AEListItemInteger In lstTemp
            ldReturn.Add(oIdInteger.ID, oIdInteger.Text)
        Next

        Return ldReturn
    End Function
#End Region
#Region "Lists"
    ''' <summary>
    ''' Adds at most one option row to the list, in place. Its ID is String.Empty and its text comes
    ''' from the DropDownResult integer table. Any option not listed here, such as NoOptions, leaves
    ''' the list unchanged.
    ''' </summary>
    Public Shared Sub StSLoadComboApplyOptions(lst As Generic.List(Of AEListItemString), intOption As genmDropDownOptions)
        Select Case intOption
            Case genmDropDownOptions.AddAllTop
                lst.Insert(0, New AEListItemString(String.Empty, StText(genmIStatic.DropDownResult, genmDropDownResult.All)))
            Case genmDropDownOptions.AddNoneTop
                lst.Insert(0, New AEListItemString(String.Empty, StText(genmIStatic.DropDownResult, genmDropDownResult.None)))
            Case genmDropDownOptions.AddAllBottom
                lst.Add(New AEListItemString(String.Empty, StText(genmIStatic.DropDownResult, genmDropDownResult.All)))
            Case genmDropDownOptions.AddNoneBottom
                lst.Add(New AEListItemString(String.Empty, StText(genmIStatic.DropDownResult, genmDropDownResult.None)))
            Case genmDropDownOptions.AddBlankTop
                ' The blank row has both an empty ID and empty text, so it displays as an empty
                ' first entry.
                lst.Insert(0, New AEListItemString(String.Empty, String.Empty))
        End Select
    End Sub

    ''' <summary>
    ''' Integer counterpart of StSLoadComboApplyOptions. Option rows carry the genmDropDownResult
    ''' code as their ID instead of an empty string, so callers can tell All from None by value.
    ''' </summary>
    Public Shared Sub StILoadComboApplyOptions(lst As Generic.List(Of AEListItemInteger), intOption As genmDropDownOptions)
        Select Case intOption
            Case genmDropDownOptions.AddAllTop
                lst.Insert(0, New AEListItemInteger(genmDropDownResult.All, StText(genmIStatic.DropDownResult, genmDropDownResult.All)))
            Case genmDropDownOptions.AddNoneTop
                lst.Insert(0, New AEListItemInteger(genmDropDownResult.None, StText(genmIStatic.DropDownResult, genmDropDownResult.None)))
            Case genmDropDownOptions.AddAllBottom
                lst.Add(New AEListItemInteger(genmDropDownResult.All, StText(genmIStatic.DropDownResult, genmDropDownResult.All)))
            Case genmDropDownOptions.AddNoneBottom
                lst.Add(New AEListItemInteger(genmDropDownResult.None, StText(genmIStatic.DropDownResult, genmDropDownResult.None)))
            Case genmDropDownOptions.AddBlankTop
                ' The blank row reuses the None code as its ID, but with empty text.
                lst.Insert(0, New AEListItemInteger(genmDropDownResult.None, String.Empty))
        End Select
    End Sub

    ''' <summary>
    ''' Returns a list where each item's text is replaced by its ID, so a combo shows the raw codes.
    ''' The option row is added afterwards and keeps its normal text.
    ''' </summary>
    Public Shared Function StSListValuesOnly(intTable As genmSStatic, Optional intOption As genmDropDownOptions = genmDropDownOptions.NoOptions) As Generic.List(Of AEListItemString)
        Dim lstReturn As New Generic.List(Of AEListItemString)
        For Each oSdString As AEListItemString In StSList(intTable)
            lstReturn.Add(New AEListItemString(oSdString.ID, oSdString.ID))
        Next
        StSLoadComboApplyOptions(lstReturn, intOption)
        Return lstReturn
    End Function

    ''' <summary>
    ''' Uses the description in the current UI language as both ID and text, so the selected value
    ''' is the visible text rather than the code.
    ''' </summary>
    Public Shared Function StSListTextID(intTable As genmSStatic) As Generic.List(Of AEListItemString)
        Dim lstReturn As New Generic.List(Of AEListItemString)
        For Each oItem As AEListItemString In StSList(intTable)
            If glbCulture.IsEnglish Then
                lstReturn.Add(New AEListItemString(oItem.EnglishText, oItem.EnglishText))
            Else
                lstReturn.Add(New AEListItemString(oItem.FrenchText, oItem.FrenchText))
            End If
        Next
        Return lstReturn
    End Function
#End Region
#Region "Objects"
    ''' <summary>
    ''' Looks up an item by its string ID. strID must not be Nothing, because Dictionary.ContainsKey
    ''' throws ArgumentNullException on a null key. Each StSDictionary call builds a new dictionary,
    ''' so this lookup builds it twice.
    ''' </summary>
    Public Shared Function StObject(intTable As genmSStatic, strID As String) As AEListItemString
        If StSDictionary(intTable).ContainsKey(strID) Then
            Return StSDictionary(intTable)(strID)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Integer lookup that returns Nothing for an unknown ID instead of throwing.
    ''' </summary>
    Public Shared Function StObject(intTable As genmIStatic, intID As Integer) As AEListItemInteger
        If StIDictionary(intTable).ContainsKey(intID) Then
            Return StIDictionary(intTable)(intID)
        End If
        Return Nothing
    End Function
#End Region
#Region "Lists"
    ''' <summary>
    ''' Substitutes the |GST| and |PST| placeholders with the tax names from
    ''' mgrGXBusinessInformation. For example, "|GST| paid" becomes the GST tax name followed by "
    ''' paid". Text without placeholders is returned as given.
    ''' </summary>
    Private Shared Function StTax(strValue As String) As String
        If InStr(strValue, "|GST|") > 0 Then
            strValue = strValue.Replace("|GST|", mgrGXBusinessInformation.GetTaxName(genmTaxRemittanceType.GST))
        End If

        If InStr(strValue, "|PST|") > 0 Then
            strValue = strValue.Replace("|PST|", mgrGXBusinessInformation.GetTaxName(genmTaxRemittanceType.PST))
        End If

        Return strValue
    End Function
    ''' <summary>
    ''' A category of 0 returns every account type. Any other value keeps only the items whose
    ''' Category matches. The option row is added last.
    ''' </summary>
    Public Shared Function StListAccountType(intCategory As genmAccountCategory, Optional intOption As genmDropDownOptions = genmDropDownOptions.NoOptions, Optional blnSort As Boolean = False) As Generic.List(Of AEListItemString)
        Dim lstReturn As New Generic.List(Of AEListItemString)
        Dim SList = StSList(genmSStatic.AccountType)
        ' The sort runs on the list StSList returned, before filtering, so the filtered output
        ' keeps the sorted order.
        If blnSort = True Then SList.Sort()
        If intCategory = 0 Then
            lstReturn.AddRange(SList)
        Else
            ' The For Each variable is typed clsGXAccountType, so every AccountType item must be
            ' that subclass or the loop throws InvalidCastException.
            For Each oItem As clsGXAccountType In SList
                If oItem.Category = intCategory Then
                    lstReturn.Add(oItem)
                End If
            Next
        End If
        StSLoadComboApplyOptions(lstReturn, intOption)
        Return lstReturn
    End Function
    Public Shared Function StListChequeDateFormat(blnStub As Boolean, Optional intOption As genmDropDownOptions = 0) As Generic.List(Of AEListItemString)
        Dim lstReturn As New Generic.List(Of AEListItemString)
        For Each oItem As clsGXChequeDateFormat In StSList(genmSStatic.ChequeDateFormat)
            ' With blnStub True, only formats whose ChequeSection is "S" are kept. With False,
            ' only "C" is kept. Items with any other section value are never returned.
            If blnStub Then
                If oItem.ChequeSection = "S" Then
                    lstReturn.Add(oItem)
                End If
            Else
                If oItem.ChequeSection = "C" Then
                    lstReturn.Add(oItem)
                End If
            End If
        Next
        StSLoadComboApplyOptions(lstReturn, intOption)
        Return lstReturn
    End Function
    Public Shared Function StListInventoryTransactionTypePerishableSale() As Generic.List(Of GARDENIA.AEListItemString)
        ' Fixed pair in the order "S" then "L". The dictionary indexer throws KeyNotFoundException
        ' if either code is missing from the table.
        Return New Generic.List(Of GARDENIA.AEListItemString) From {StSDictionary(genmSStatic.InventoryTransactionType)("S"), StSDictionary(genmSStatic.InventoryTransactionType)("L")}
    End Function

    Public Shared Function StListInventoryTransactionType(intAgriStabilityCommodityType As Integer, strInventoryDetailScreen As String) As Generic.List(Of AEListItemString)
        Dim lstReturn As New Generic.List(Of AEListItemString)
        For Each oItem As clsGXInventoryTransactionType In StSList(genmSStatic.InventoryTransactionType)
            ' Both tests are substring matches through InStr, and And evaluates both sides. A
            ' commodity type of 1 therefore also matches a field containing "12", because InStr
            ' finds "1" at position 1.
            If InStr(oItem.AgriStabilityCommodityTypes, CStr(intAgriStabilityCommodityType)) > 0 And InStr(oItem.DetailScreen, strInventoryDetailScreen) > 0 Then
                lstReturn.Add(oItem)
            End If
        Next
        Return lstReturn
    End Function
    Public Shared Function StListTransactionType(strTransactionScreen As String) As Generic.List(Of AEListItemString)
        Dim lstReturn As New Generic.List(Of AEListItemString)
        ' Only the "EN" screen gets entries: five codes in a fixed order. Any other screen value
        ' returns an empty list.
        If strTransactionScreen = "EN" Then
            lstReturn.Add(StSDictionary(genmSStatic.TransactionType)("W"))
            lstReturn.Add(StSDictionary(genmSStatic.TransactionType)("D"))
            lstReturn.Add(StSDictionary(genmSStatic.TransactionType)("B"))
            lstReturn.Add(StSDictionary(genmSStatic.TransactionType)("P"))
            lstReturn.Add(StSDictionary(genmSStatic.TransactionType)("R"))
        End If
        Return lstReturn
    End Function
    Public Shared Function StListTransactionTypeCommodityDetailEdit() As Generic.List(Of AEListItemString)
        ' Drawn from the TransactionHistory table rather than TransactionType, with "All" first.
        ' Each code must exist there or the indexer throws.
        Return New Generic.List(Of GARDENIA.AEListItemString) From {StSDictionary(genmSStatic.TransactionHistory)("All"), StSDictionary(genmSStatic.TransactionHistory)("W"), StSDictionary(genmSStatic.TransactionHistory)("D"), StSDictionary(genmSStatic.TransactionHistory)("P"), StSDictionary(genmSStatic.TransactionHistory)("R")}
    End Function
    ''' <summary>
    ''' Builds the detail types allowed for a screen. "GJ" gets a fixed list in a fixed order. "EN"
    ''' filters the whole table by transaction type. Any other screen returns an empty list.
    ''' </summary>
    Public Shared Function StListTansactionDetailType(strScreen As String, strTransactionType As String) As Generic.List(Of clsGXTransactionDetailType)
        Dim dicTransactionDetailType As Generic.Dictionary(Of String, AEListItemString) = StSDictionary(genmSStatic.TransactionDetailType)
        Dim lstReturn As New Generic.List(Of clsGXTransactionDetailType)
        Select Case strScreen
            Case "GJ"
                lstReturn.Add(CType(dicTransactionDetailType("I"), clsGXTransactionDetailType)) 'Income Revenue
                lstReturn.Add(CType(dicTransactionDetailType("E"), clsGXTransactionDetailType)) 'Expense
                ' "F" is offered only when capital assets are shown and the application is not in
                ' Accountant mode. Both conditions are evaluated, because And does not
                ' short-circuit.
                If mgrGXPreferences.Settings.ShowCapitalAssets And mgrGXSystemSettings.Settings.ApplicationMode <> genmApplicationMode.Accountant Then
                    lstReturn.Add(CType(dicTransactionDetailType("F"), clsGXTransactionDetailType)) 'Capital Purchase Farm
                End If
                lstReturn.Add(CType(dicTransactionDetailType("N"), clsGXTransactionDetailType)) 'NCI
                lstReturn.Add(CType(dicTransactionDetailType("K"), clsGXTransactionDetailType)) 'Cash
                lstReturn.Add(CType(dicTransactionDetailType("D"), clsGXTransactionDetailType)) 'Deemed Expense
                lstReturn.Add(CType(dicTransactionDetailType("S"), clsGXTransactionDetailType)) 'Cash in Hand
            Case "EN"
                For Each oItem As clsGXTransactionDetailType In StSList(genmSStatic.TransactionDetailType)
                    ' With capital assets hidden, both "C" and "F" are skipped. The GoTo jumps to
                    ' NEXTITEM at the end of the loop body, which acts as a continue.
                    If mgrGXPreferences.Settings.ShowCapitalAssets = False Then
                        If oItem.ID = "C" Or oItem.ID = "F" Then GoTo NEXTITEM
                    End If
                    ' Accountant mode also skips "F", even when capital assets are shown.
                    If mgrGXSystemSettings.Settings.ApplicationMode = genmApplicationMode.Accountant Then
                        If oItem.ID = "F" Then GoTo NEXTITEM
                    End If
                    ' Keeps an item when strTransactionType appears anywhere in its
                    ' TransactionTypes string.
                    If InStr(oItem.TransactionTypes, strTransactionType) > 0 Then
                        lstReturn.Add(oItem)
                    End If
NEXTITEM:
                Next
        End Select
        Return lstReturn
    End Function
#End Region
#Region "Objects"
    Public Shared Function StCashflowSection(strID As String) As clsGXCashflowSection
        ' In Visual Basic, comparing a string with = Nothing is also True for "", so both a null
        ' and an empty ID return Nothing without touching the dictionary.
        If strID = Nothing Then
            Return Nothing
        Else
            If StSDictionary(genmSStatic.CashflowSection).ContainsKey(strID) Then
                ' CType throws InvalidCastException if the stored item is not a
                ' clsGXCashflowSection. The same holds for each typed accessor below.
                Return CType(StSDictionary(genmSStatic.CashflowSection)(strID), clsGXCashflowSection)
            Else
                Return Nothing
            End If
        End If
    End Function

    Public Shared Function StChequeDateFormat(strID As String) As clsGXChequeDateFormat
        If strID = Nothing Then
            Return Nothing
        Else
            If StSDictionary(genmSStatic.ChequeDateFormat).ContainsKey(strID) Then
                Return CType(StSDictionary(genmSStatic.ChequeDateFormat)(strID), clsGXChequeDateFormat)
            Else
                Return Nothing
            End If
        End If
    End Function

    Public Shared Function StChequePaperType(strID As String) As clsGXChequePaperType
        If strID = Nothing Then
            Return Nothing
        Else
            If StSDictionary(genmSStatic.ChequePaperType).ContainsKey(strID) Then
                Return CType(StSDictionary(genmSStatic.ChequePaperType)(strID), clsGXChequePaperType)
            Else
                Return Nothing
            End If
        End If
    End Function

    Public Shared Function StCRASource(strID As String) As clsGXCRASource
        If strID = Nothing Then
            Return Nothing
        Else
            If StSDictionary(genmSStatic.CRASource).ContainsKey(strID) Then
                Return CType(StSDictionary(genmSStatic.CRASource)(strID), clsGXCRASource)
            Else
                Return Nothing
            End If
        End If
    End Function


    ''' <summary>
    ''' No Nothing check is needed here, because an Integer key can never be null.
    ''' </summary>
    Public Shared Function StFinancialRatio(intID As Integer) As clsGXFinancialRatio
        If StIDictionary(genmIStatic.FinancialRatio).ContainsKey(intID) Then
            Return CType(StIDictionary(genmIStatic.FinancialRatio)(intID), clsGXFinancialRatio)
        Else
            Return Nothing
        End If
    End Function

    Public Shared Function StInventoryTransactionType(strID As String) As clsGXInventoryTransactionType
        If strID = Nothing Then
            Return Nothing
        Else
            If StSDictionary(genmSStatic.InventoryTransactionType).ContainsKey(strID) Then
                Return CType(StSDictionary(genmSStatic.InventoryTransactionType)(strID), clsGXInventoryTransactionType)
            Else
                Return Nothing
            End If
        End If
    End Function

    Public Shared Function StInvoiceDateFormat(strID As String) As clsGXInvoiceDateFormat
        If strID = Nothing Then
            Return Nothing
        Else
            If StSDictionary(genmSStatic.InvoiceDateFormat).ContainsKey(strID) Then
                Return CType(StSDictionary(genmSStatic.InvoiceDateFormat)(strID), clsGXInvoiceDateFormat)
            Else
                Return Nothing
            End If
        End If
    End Function

    Public Shared Function StInvoiceTemplate(intID As Integer) As clsGXInvoiceTemplate
        ' For an Integer, = Nothing means = 0, so template ID 0 always returns Nothing, even if
        ' the table holds an entry with that ID.
        If intID = Nothing Then
            Return Nothing
        Else
            If StIDictionary(genmIStatic.InvoiceTemplate).ContainsKey(intID) Then
                Return CType(StIDictionary(genmIStatic.InvoiceTemplate)(intID), clsGXInvoiceTemplate)
            Else
                Return Nothing
            End If
        End If
    End Function
    Public Shared Function StPayCycle(strID As String) As clsGXPayCycle
        If strID = Nothing Then
            Return Nothing
        Else
            If StSDictionary(genmSStatic.PayCycle).ContainsKey(strID) Then
                Return CType(StSDictionary(genmSStatic.PayCycle)(strID), clsGXPayCycle)
            Else
                Return Nothing
            End If
        End If
    End Function
    Public Shared Function StReports() As Generic.List(Of clsGXReports)
        ' ConvertAll casts every Report item to clsGXReports. One item of another type makes the
        ' whole call throw.
        Dim lstReports As Generic.List(Of clsGXReports) = StIList(genmIStatic.Report).ConvertAll(Of clsGXReports)(Function(x) (CType(x, clsGXReports)))
        'Sort this list
        lstReports.Sort()
        'Reverse the contents of a List
        lstReports.Reverse()
        Return lstReports
    End Function

    Public Shared Function StROEPayPeriod(strID As String) As clsGXROEPayPeriod
        If strID = Nothing Then
            Return Nothing
        Else
            If StSDictionary(genmSStatic.ROEPayPeriod).ContainsKey(strID) Then
                Return CType(StSDictionary(genmSStatic.ROEPayPeriod)(strID), clsGXROEPayPeriod)
            Else
                Return Nothing
            End If
        End If
    End Function
    Public Shared Function StReports(intID As Integer) As clsGXReports
        If StIDictionary(genmIStatic.Report).ContainsKey(intID) Then
            Return CType(StIDictionary(genmIStatic.Report)(intID), clsGXReports)
        Else
            Return Nothing
        End If
    End Function

    Public Shared Function StTransactionDetailType(strID As String) As clsGXTransactionDetailType
        If strID = Nothing Then
            Return Nothing
        Else
            If StSDictionary(genmSStatic.TransactionDetailType).ContainsKey(strID) Then
                Return CType(StSDictionary(genmSStatic.TransactionDetailType)(strID), clsGXTransactionDetailType)
            Else
                Return Nothing
            End If
        End If
    End Function

    Public Shared Function StTransactionType(strID As String) As clsGXTransactionType
        If strID = Nothing Then
            Return Nothing
        Else
            If StSDictionary(genmSStatic.TransactionType).ContainsKey(strID) Then
                Return CType(StSDictionary(genmSStatic.TransactionType)(strID), clsGXTransactionType)
            Else
                Return Nothing
            End If
        End If
    End Function
#End Region
#Region "Code Lookup"
    ''' <summary>
    ''' Maps a pay cycle given as periods per year to a single-letter pay period code. For example,
    ''' "26" gives "B" and "52" gives "W". "1" and any unlisted value give String.Empty.
    ''' </summary>
    Public Shared Function StROEPayPeriodByPayCycle(strPayCycle As String) As String
        Select Case strPayCycle
            Case "1"
                'Short Haul
                Return String.Empty
            Case "26" 'Bi-Weekly
                Return "B"
            Case "12" 'Monthly
                Return "M"
            Case "24" 'Bi-Monthly
                Return "S"
            Case "52" 'Weekly
                Return "W"
            Case Else
                Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Converts an active-status code to a tri-state result. Active gives True, Inactive gives
    ''' False, and any other value gives a Boolean? with no value.
    ''' </summary>
    Public Shared Function StGetActiveStatusBoolean(intActivity As Integer) As Boolean?
        Select Case intActivity
            Case genmActiveStatus.Active
                Return True
            Case genmActiveStatus.Inactive
                Return False
            Case Else
                Return Nothing
        End Select
    End Function
#End Region

#Region "Text"
    ''' <summary>
    ''' Uses Is Nothing rather than = Nothing, so an empty ID is still looked up, while a null ID
    ''' returns String.Empty before ContainsKey could throw.
    ''' </summary>
    Public Shared Function StText(intTable As genmSStatic, strID As String) As String
        If strID Is Nothing Then
            Return String.Empty
        Else
            If StSDictionary(intTable).ContainsKey(strID) Then
                Return StSDictionary(intTable)(strID).Text
            Else
                Return String.Empty
            End If
        End If
    End Function

    ''' <summary>
    ''' Reverse lookup: returns the ID of the first item whose English or French text equals
    ''' strText. With no match, Nothing converts to 0 for an Integer, so a miss cannot be told apart
    ''' from a real ID of 0.
    ''' </summary>
    Public Shared Function StID(intTable As genmIStatic, strText As String) As Integer
        For Each oItem As GARDENIA.AEListItemInteger In StIList(intTable)
            If oItem.EnglishText = strText Or oItem.FrenchText = strText Then
                Return oItem.ID
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' String counterpart of the reverse lookup. The first match in list order wins, and a miss
    ''' returns String.Empty.
    ''' </summary>
    Public Shared Function StID(intTable As genmSStatic, strText As String) As String
        For Each oItem As GARDENIA.AEListItemString In StSList(intTable)
            If oItem.EnglishText = strText Or oItem.FrenchText = strText Then
                Return oItem.ID
            End If
        Next
        Return String.Empty
    End Function


    ''' <summary>
    ''' Returns the current Text of the item, or String.Empty when the ID is not in the table.
    ''' </summary>
    Public Shared Function StText(intTable As genmIStatic, intID As Integer) As String
        If StIDictionary(intTable).ContainsKey(intID) Then
            Return StIDictionary(intTable)(intID).Text
        Else
            Return String.Empty
        End If

    End Function
#End Region
#Region "Exists"
    ''' <summary>
    ''' The explicit null test returns False where Dictionary.ContainsKey would throw
    ''' ArgumentNullException.
    ''' </summary>
    Public Shared Function StExists(intTable As genmSStatic, strID As String) As Boolean
        If strID Is Nothing Then
            Return False
        Else
            Return StSDictionary(intTable).ContainsKey(strID)
        End If
    End Function

    Public Shared Function StExists(intTable As genmIStatic, intID As Integer) As Boolean
        Return StIDictionary(intTable).ContainsKey(intID)
    End Function
#End Region
#Region "Other Lookups"
    ''' <summary>
    ''' Returns the French text of the first item whose English text equals strEnglish exactly, or
    ''' String.Empty when none does.
    ''' </summary>
    Public Shared Function StFrenchByEnglish(intTable As mgrGXStatic.genmSStatic, ByVal strEnglish As String) As String

        For Each oItem As GARDENIA.AEListItemString In StSList(intTable)
            If oItem.EnglishText = strEnglish Then
                Return oItem.FrenchText
            End If
        Next

        Return String.Empty

    End Function

    ''' <summary>
    ''' Integer-table version of the English-to-French lookup, with the same first-match and
    ''' empty-result rules.
    ''' </summary>
    Public Shared Function StFrenchByEnglish(intTable As mgrGXStatic.genmIStatic, ByVal strEnglish As String) As String

        For Each oItem As GARDENIA.AEListItemInteger In StIList(intTable)
            If oItem.EnglishText = strEnglish Then
                Return oItem.FrenchText
            End If
        Next

        Return String.Empty

    End Function
#End Region
#Region "Dictionary"
    ''' <summary>
    ''' Builds a new ID-keyed dictionary from the table on each call. Callers that use it twice in a
    ''' row, such as the ContainsKey-then-indexer pattern above, build it twice.
    ''' </summary>
    Public Shared Function StSDictionary(intTable As genmSStatic) As Generic.Dictionary(Of String, GARDENIA.AEListItemString)
        Dim dicReturn As New Generic.Dictionary(Of String, AEListItemString)

        For Each oItem As GARDENIA.AEListItemString In StSList(intTable)
            ' Duplicate IDs do not throw here: the first item with a given ID is kept and later
            ' ones are dropped. For example, items ("A","x") then ("A","y") give "A" -> ("A","x").
            If dicReturn.ContainsKey(oItem.ID) = False Then
                dicReturn.Add(oItem.ID, oItem)
            End If
        Next

        Return dicReturn
    End Function
#End Region
End Class
