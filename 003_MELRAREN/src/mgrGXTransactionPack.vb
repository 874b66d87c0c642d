Option Strict On

Friend Class mgrGXTransactionPack

#Region " Private variables"

    Private mstrTransactionID As String
    Private mobjTransaction As clsGXTransactions
    Private mlstTransactionDetails As List(Of clsGXTransactionDetails)

#End Region

#Region " Properties "

    Public ReadOnly Property Transaction() As clsGXTransactions
        Get
            Return mobjTransaction
        End Get
    End Property

    Public ReadOnly Property TransactionDetails() As List(Of clsGXTransactionDetails)
        Get
            Return mlstTransactionDetails
        End Get
    End Property
#End Region

#Region " Enhanced Class definitions"

    Private mobjHeader As New clsGXMemorizedTransactions()
    Private mdicDetails As New Dictionary(Of Integer, clsGXMemorizedTransactionDetails)    '  30DEC11 changed SortedDict To Dictionary
    Public ReadOnly Property Header() As clsGXMemorizedTransactions
        Get
            Return mobjHeader
        End Get
    End Property

    '  To be used when sorting and for wholesale processing (bulk add/delete)
    Public ReadOnly Property Details() As List(Of clsGXMemorizedTransactionDetails)
        Get
            '  30DEC11 changed SortedDict To Dictionary
            Dim lst As New List(Of clsGXMemorizedTransactionDetails)
            ' A new list is built on each call, but it holds the same detail objects as the
            ' dictionary. Sort uses the detail class's default comparison, because the
            ' dictionary's enumeration order is not defined.
            lst.AddRange(mdicDetails.Values)
            '  17JAN12 a Dictionary (for performance) is not sorted, so we explicitly sort it here
            lst.Sort()
            Return lst
        End Get
    End Property

#End Region

#Region " Public Functions"

    ''' <summary>
    ''' Fills only Transaction and TransactionDetails; Header and Details are left as they were.
    ''' </summary>
    Public Function LoadTransactionRaw(ByVal strTransactionID As String) As Boolean

        mstrTransactionID = strTransactionID

        If Not GetRaw() Then
            Return False
        End If
        Return True

    End Function

    Public Function LoadTransaction(ByVal strTransactionID As String) As Boolean

        '  Entry point to populate contents of a transaction pack class

        mstrTransactionID = strTransactionID

        If Not GetRaw() Then
            Return False
        End If

        ' Each step relies on GetRaw having filled the transaction and its detail rows.
        If Not LoadHeader() Then
            Return False
        End If

        If Not LoadCreditNotes() Then
            Return False
        End If

        If Not LoadDetails() Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Replaces both the header and the detail dictionary with the memorized transaction's records.
    ''' </summary>
    Public Sub LoadMemorized(ByVal strMemorizedTransactionID As String)
        mobjHeader = mgrGXMemorizedTransactions.GetByKey(strMemorizedTransactionID)
        mdicDetails = mgrGXMemorizedTransactions.GetDetailsDictionaryByKey(strMemorizedTransactionID)
    End Sub

    ''' <summary>
    ''' The caller's dictionary is held by reference, so later additions to the details are visible
    ''' to the caller.
    ''' </summary>
    Public Sub LoadPrefilled(ByVal objHeader As clsGXMemorizedTransactions, ByVal dicDetails As Dictionary(Of Integer, clsGXMemorizedTransactionDetails))
        mobjHeader = objHeader
        mdicDetails = dicDetails
    End Sub

#End Region

#Region " Raw Transaction"

    Private Function GetRaw() As Boolean

        '  Get the raw transaction and its details

        '  Retrieve the transaction header record
        mobjTransaction = mgrGXTransactions.GetByKey(mstrTransactionID)

        ' Returns False when the header is missing or there are no detail rows. In the second case
        ' the Transaction property is already set.
        If mobjTransaction Is Nothing Then Return False

        '  Retrieve the details for the transaction
        mlstTransactionDetails = mgrGXTransactions.GetDetailsListForTransactionID(mstrTransactionID)

        '  Should be at least 2 detail rows - if not, trouble!
        If mlstTransactionDetails.Count = 0 Then Return False

        Return True

    End Function

    Private Function GetDetails(ByVal strDetailRowType As String, ByVal strTransactionDetailType As String) As List(Of clsGXTransactionDetails)

        Dim lstReturn As New List(Of clsGXTransactionDetails)

        For Each objTD As clsGXTransactionDetails In mlstTransactionDetails
            If objTD.DetailRowType = strDetailRowType And objTD.TransactionDetailType = strTransactionDetailType Then
                lstReturn.Add(objTD)
            End If
        Next

        Return lstReturn

    End Function

    Private Function GetDetails(ByVal strDetailRowType As String, ByVal strTransactionDetailType1 As String, ByVal strTransactionDetailType2 As String) As List(Of clsGXTransactionDetails)

        Dim lstReturn As New List(Of clsGXTransactionDetails)

        For Each objTD As clsGXTransactionDetails In mlstTransactionDetails
            If objTD.DetailRowType = strDetailRowType And (objTD.TransactionDetailType = strTransactionDetailType1 Or objTD.TransactionDetailType = strTransactionDetailType2) Then
                lstReturn.Add(objTD)
            End If
        Next

        Return lstReturn

    End Function

    Private Function GetDerivedForParent(ByVal strTransactionID As String, ByVal intAccountCategory As Integer) As clsGXTransactionDetails

        For Each objTDD As clsGXTransactionDetails In mlstTransactionDetails
            If objTDD.DetailRowParentID = strTransactionID And objTDD.GetAccount.AccountCategory = intAccountCategory Then
                Return objTDD
            End If
        Next

        Return Nothing

    End Function


#End Region

#Region " Header"
    Private Function LoadHeader() As Boolean

        Dim strAccountID As String = String.Empty
        Dim strContactID As String = String.Empty

        For Each objTD As clsGXTransactionDetails In mlstTransactionDetails
            '  Only one "Header" transaction detail row is used to obtain the
            '  bank account and the contact of the transaction
            If objTD.DetailRowType = "H" Then
                ' The bank account is taken only from a B or R account. Otherwise it stays empty.
                ' The contact is taken from the first H row whatever its account type. If there is
                ' no H row, both values stay empty.
                If objTD.GetAccount.TypeCode = "B" Or objTD.GetAccount.TypeCode = "R" Then strAccountID = objTD.AccountID
                strContactID = objTD.ContactID
                Exit For
            End If
        Next

        '  Populate main segment
        mobjHeader = New clsGXMemorizedTransactions()
        With mobjHeader
            .BankAccountID = strAccountID
            .ContactID = strContactID       '  Copied from the detail row into the home of the table
            .Amount = mobjTransaction.Amount
            .Description = mobjTransaction.Description
            .GSTRate = mobjTransaction.GSTRate
            .NameAndAddress = mobjTransaction.NameAndAddress
            .Memo = mobjTransaction.Memo
            .Reference = mobjTransaction.Reference
            .IsOpeningBalance = mobjTransaction.IsOpeningBalance
            .IsCash = mobjTransaction.IsCash
            .IsCharge = mobjTransaction.IsCharge
            .IsCheque = mobjTransaction.IsCheque
            .IsCreditCard = mobjTransaction.IsCreditCard
            .PrintChecked = mobjTransaction.PrintChecked
            .PSTBasis = mobjTransaction.PSTBasis
            .PSAContactID = mobjTransaction.PSAContactID
            .PSTDetail = mobjTransaction.PSTDetail
            .PSTRate = mobjTransaction.PSTRate
            .ScreenEnteredWith = mobjTransaction.ScreenEnteredWith
            .TransactionDate = mobjTransaction.TransactionDate
            .TransactionType = mobjTransaction.TransactionType
            .InternalNotes = mobjTransaction.InternalNotes
            .ExternalNotes = mobjTransaction.ExternalNotes
            .Fitid = mobjTransaction.Fitid
            .WasAddedFromApp = mobjTransaction.WasAddedFromApp
        End With

        Return True

    End Function

    Private Function LoadCreditNotes() As Boolean

        '  Populate the portion of the credit note which otherwise wouldn't be caught

        For Each objTD As clsGXTransactionDetails In mlstTransactionDetails
            If objTD.DetailRowType = "C" Then
                If objTD.Column = "D" Then
                    mobjHeader.CreateCreditAmount = objTD.Amount
                Else
                    mobjHeader.ApplyCreditAmount = objTD.Amount
                End If
            End If
        Next

        Return True

    End Function

#End Region

#Region " Details "

    Private Function LoadDetails() As Boolean

        mdicDetails = New Dictionary(Of Integer, clsGXMemorizedTransactionDetails)()

        '  28JAN13 Moved transaction type tests to new
        '  routines: this section now just calls the new ones
        LoadDetailsMain("A")
        LoadDetailsMain("K")
        LoadDetailsMain("B")
        LoadDetailsMain("F")
        LoadDetailsMain("3")
        LoadDetailsMain("1")                    '  28JAN13 ambiguity caused by no "&" separated accounts on right half of screen
        LoadDetailsMain("2")                    '  (other than payment - type 1), so we do it together here
        LoadDetailsMain("M")
        LoadDetailsMain("W")
        LoadDetailsMain("Q")
        LoadDetailsMain("J")
        LoadDetailsMain("V")
        LoadDetailsMain("L")
        LoadDetailsMain("N")
        LoadDetailsMain("X")
        LoadDetailsMain("S")
        LoadDetailsMain("D")
        LoadDetailsMain("G")
        LoadDetailsMain("4")
        LoadDetailsMain("5")
        LoadDetailsIncome()
        LoadDetailsExpense()
        LoadDetailsRecvPmt()
        LoadDetailsPaybPmt()
        LoadDetailsPurchase()                   '  "Purchase" section of purchase screen

        Return True

    End Function

    Private Function LoadDetailsMain(ByVal strType As String) As Boolean

        '  The &-separated types have detail row groups which reflect
        '  groupings of payments (left side) matched to rows (detail
        '  groups) on the right side of a payment form, which enables
        '  users to break out payments into correct account categories.
        '  The section below forms an Details List Of Row Groups which
        '  no longer contain the payment account part but instead
        '  accumulate the Charges & Payments portion.

        For Each objTD As clsGXTransactionDetails In GetDetails("M", strType)
            Dim objMT As clsGXMemorizedTransactionDetails = LoadDetailsMap(objTD)
            ' Dictionary.Add throws on a repeated key. Each row group loaded by these types must
            ' therefore be unique across all LoadDetailsMain calls.
            mdicDetails.Add(objMT.SortOrder, objMT)
        Next

        Return True

    End Function

    Private Function LoadDetailsMap(ByVal obj As clsGXTransactionDetails) As clsGXMemorizedTransactionDetails

        '  Forms a Details List Of Row Groups which contains the account details part

        With obj
            Dim objMT = New clsGXMemorizedTransactionDetails()
            objMT.AccountID = .AccountID
            objMT.ContactID = .ContactID
            objMT.AddPST = .ScreenPSTChecked
            objMT.Amount = .ScreenAmount
            objMT.CapitalAssetID = .CapitalAssetID
            objMT.CapitalAsset = .GetCapitalAsset()
            objMT.Description = .Description
            objMT.SortOrder = .DetailRowGroup
            objMT.GSTAmount = .ScreenGSTAmount
            objMT.GSTUsed = .GSTUsed
            objMT.AgriStabilityCommodityID = .AgriStabilityCommodityID
            objMT.InventoryTransactionType = .InventoryTransactionType
            objMT.OriginalColumn = .Column
            objMT.PSTAmount = .ScreenPSTAmount
            objMT.PSTUsed = .ScreenPSTUsed
            ' The quantity takes the sign of the screen amount. For example, Quantity 5 with
            ' ScreenAmount -120 gives -5, and an amount of zero counts as positive.
            objMT.Quantity = .Quantity * CDec(IIf(.ScreenAmount >= 0D, 1, -1))
            objMT.TaxCode = .TaxCode
            objMT.TransactionDetailType = .TransactionDetailType
            Return objMT
        End With

    End Function

    Private Function LoadDetailsExpense() As Boolean

        '  Load expense details in the left/right sense

        If Not LoadDetailsIncomeExpense("E") Then Return False

        Return True
    End Function

    Private Function LoadDetailsIncome() As Boolean

        '  Load income details in the left/right sense

        If Not LoadDetailsIncomeExpense("I") Then Return False

        Return True
    End Function

    Private Function DetailListContains(ByVal intDetailRowGroup As Integer) As Boolean

        '  Returns true if the supplied detail list contains the matching row group

        For Each objMT As clsGXMemorizedTransactionDetails In mdicDetails.Values
            If objMT.SortOrder = intDetailRowGroup Then
                Return True
            End If
        Next

        Return False

    End Function

    Private Function LoadDetailsIncomeExpense(ByVal strType As String) As Boolean

        '  Expense and income are different from the other accounts:
        '  on the right half of a charges screen one is allowed to
        '  put in the same account twice. When this happens, the
        '  totals are expected to be combined into one allocation

        For Each objTD As clsGXTransactionDetails In GetDetails("M", strType)
            ' Only rows sharing a DetailRowGroup are merged. Their quantities and screen amounts
            ' are summed into the group's first allocation.
            If DetailListContains(objTD.DetailRowGroup) Then
                With mdicDetails.Item(objTD.DetailRowGroup)
                    .Quantity += objTD.QuantitySigned
                    .Amount += objTD.ScreenAmount
                    .GSTAmount += objTD.ScreenGSTAmount
                    .PSTAmount += objTD.ScreenPSTAmount
                End With
            Else
                mdicDetails.Add(objTD.DetailRowGroup, LoadDetailsMap(objTD))
                ' Personal-use quantity is added only once, when the group is created. It is
                ' pushed away from zero in the direction of the sign: a quantity of -10 with
                ' personal use of 2 becomes -12, and 10 becomes 12. A quantity of zero counts as
                ' positive.
                If mdicDetails.Item(objTD.DetailRowGroup).Quantity >= 0D Then
                    mdicDetails.Item(objTD.DetailRowGroup).Quantity += GetPersonalQuantity(objTD)
                Else
                    mdicDetails.Item(objTD.DetailRowGroup).Quantity -= GetPersonalQuantity(objTD)
                End If
            End If
            '  Add an Inventory Detail if there is one: they are attached to the first detail row of
            '  the income or expense allocation, even though there may be several "D" rows
            LoadDetailsIncomeExpenseInventory(objTD)
        Next

        Return True

    End Function

    Private Function GetPersonalQuantity(ByVal objTDMain As clsGXTransactionDetails) As Decimal

        '  Look at the Personal Use section of the income/expense screen, and find the
        '  D-D-S transaction detail line which is linked to this D-D-S via having the
        '  same DetailRowGroup. If it exists, return its quantity as a positive value

        For Each objTD As clsGXTransactionDetails In GetDetails("D", "D", "S")
            If objTD.DetailRowGroup = objTDMain.DetailRowGroup Then
                Return Math.Abs(objTD.Quantity)
            End If
        Next

        Return 0D
    End Function

    Private Function LoadDetailsIncomeExpenseInventory(ByVal objTD As clsGXTransactionDetails) As Boolean

        ' Takes the first row whose parent is this detail row and whose account category is 1. If
        ' there is none, no inventory detail is created and True is returned.
        Dim objTDD As clsGXTransactionDetails = GetDerivedForParent(objTD.TransactionDetailID, 1)

        If objTDD Is Nothing Then Return True

        '  If it gets here it is an Inventory Detail
        Dim objInvDtl As New clsGXInventoryDetail()
        With objInvDtl
            .Amount = objTD.ScreenAmount
            ' The sign rule matches LoadDetailsMap: quantity is negated when the screen amount is
            ' below zero.
            .Quantity = objTD.Quantity * CDec(IIf(objTD.ScreenAmount >= 0D, 1, -1))
            .AgriStabilityCommodityID = objTDD.AgriStabilityCommodityID
            .InventoryTransactionType = objTDD.InventoryTransactionType
        End With

        '  The Inventory collection is added to the row with the matching DetailRowGroup
        If mdicDetails.Item(objTD.DetailRowGroup).InventoryDetails Is Nothing Then
            mdicDetails.Item(objTD.DetailRowGroup).InventoryDetails = New clsGXInventoryDetails
        End If

        mdicDetails.Item(objTD.DetailRowGroup).InventoryDetails.Details.Add(objInvDtl)
        Return True

    End Function


    Private Function LoadDetailsPurchase() As Boolean

        Dim objMT As clsGXMemorizedTransactionDetails

        For Each objTD As clsGXTransactionDetails In GetDetails("M", "C")

            objMT = LoadDetailsMap(objTD)                       '  Creates the initial MT with a field for each screen column like any other allocation record
            objMT.CapitalAsset = objMT.GetCapitalAsset()        '  Add the Capital Asset to the memorized transaction (using old field which allows stuff that may not be in the db yet)
            ' This assumes GetCapitalAsset returns an object. Only an exact "10.1" class number
            ' sets CCASchedule101.
            If objMT.CapitalAsset.CCAScheduleID <> String.Empty Then
                '  If there is a CCA Schedule specified, see if it is class 10.1
                Dim objTDD As clsGXCCASchedule = objMT.CapitalAsset.GetCCASchedule
                If objTDD.ClassNumber = "10.1" Then objMT.CCASchedule101 = objTDD
            End If
            ' Add throws if a group with this DetailRowGroup was already loaded by an earlier
            ' call.
            mdicDetails.Add(objTD.DetailRowGroup, objMT)        '  Adds it to the detail list (even if TypeCode="C" there need not be more than 1 row because a purchase can be for only one item)

        Next

        Return True

    End Function

    Private Function LoadDetailsPaybPmt() As Boolean

        If Not LoadDetailsPayments("Y") Then Return False

        Return True
    End Function

    Private Function LoadDetailsRecvPmt() As Boolean

        If Not LoadDetailsPayments("H") Then Return False

        Return True
    End Function

    Private Function LoadDetailsPayments(ByVal strType As String) As Boolean

        '  Since (like Income/Expense) the screen lets you put the same account in twice, these
        '  the detail rows are combined into one allocation: amounts are totaled into the row
        '  detail just like the income/expense screen.
        For Each objDT As clsGXTransactionDetails In GetDetails("M", strType)
            Dim objMT As clsGXMemorizedTransactionDetails = Nothing

            '  Create the details row on the right side of the payment
            '  screen: the column for the payment amount (left side of the screen)
            '  is the amount TOWARDS the payments amount

            If DetailListContains(objDT.DetailRowGroup) Then
                ' A later row in the same group reuses the Payments list built for the group's
                ' first row. The open items are therefore those of the first row's contact.
                objMT = mdicDetails.Item(objDT.DetailRowGroup)
            Else
                objMT = LoadDetailsMap(objDT)
                mdicDetails.Add(objDT.DetailRowGroup, objMT)
                '  Create the Payments collection restricted to the specific contact
                If strType = "H" Then                                       '  Receipt
                    ' Open items are fetched only once per row group, and the transaction being
                    ' loaded is excluded from them.
                    objMT.Payments = mgrGXChargesAndPayments.GetOpenReceivablesForContactIDExcludeTransactionID(objMT.ContactID, objDT.TransactionID)
                Else                                                        '  strType = "Y"  Payment
                    objMT.Payments = mgrGXChargesAndPayments.GetOpenPayablesForContactIDExcludeTransactionID(objMT.ContactID, objDT.TransactionID)
                End If
            End If
            '  Place the amounts in the correct place in the payment structure
            For Each objPT As clsGXChargesAndPayments In objMT.Payments
                If objPT.TransactionID = objDT.TransactionIDBeingPaidOff Then
                    ' The payment takes the sign of the open balance. For example, Amount 100 on a
                    ' Balance of -250 gives -100, and a zero balance gives 0. This is an
                    ' assignment, so when several rows pay off the same transaction, the last
                    ' row's amount is kept.
                    objPT.NewPaymentAmount = objDT.Amount * CDec(Math.Sign(objPT.Balance))
                End If
            Next
        Next

        Return True
    End Function

#End Region

End Class
