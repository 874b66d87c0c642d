' Represents one charge-or-payment row: trimmed identifying text, an audit number, a date, a
' balance, payments to date and a pending new payment amount. The two pro-rated factors split the
' item between what is still owed and what is already paid. The detail lines are fetched once
' through mgrGXTransactions, kept in mlstDetails, and then filtered by detail type code for the
' contact, income, expense and AgriStability lookups.
Namespace AEDB
Class clsGXChargesAndPayments


  ' Protected Members
  Protected mstrTransactionID As String = String.Empty
  ''' <summary>
  ''' Assigning Nothing to a DateTime gives DateTime.MinValue, so an unset date reads as that value
  ''' rather than as a null.
  ''' </summary>
  Protected mdtmTransactionDate As DateTime = Nothing
  Protected mintAuditNumber As Int32
  Protected mstrReference As String = String.Empty
  Protected mstrDescription As String = String.Empty
  Protected mdecBalance As Decimal
  Protected mdecPayments As Decimal
  Protected mdecNewPaymentAmount As Decimal

  ' Transient properties
  Protected mobjTransaction As clsGXTransactions
  ''' <summary>
  ''' Stays Nothing until the first call that reads details; from then on every filter method reuses
  ''' this same list.
  ''' </summary>
  Protected mlstDetails As List(Of clsGXTransactionDetails)

  ' Public Sets and Gets
  Public Property TransactionID() As String
    Set(ByVal Value As String)
      ' Nothing is stored as an empty string and other values are trimmed, so "  A12 " becomes
      ' "A12". Reference and Description follow the same rule.
      If Value Is Nothing Then mstrTransactionID = String.Empty Else mstrTransactionID = Value.Trim
    End Set
    Get
      Return mstrTransactionID
    End Get
  End Property
  Public Property AuditNumber() As Int32
    Set(ByVal Value As Int32)
      mintAuditNumber = Value
    End Set
    Get
      Return mintAuditNumber
    End Get
  End Property
  Public Property TransactionDate() As DateTime
    Set(ByVal Value As DateTime)
      mdtmTransactionDate = Value
    End Set
    Get
      Return mdtmTransactionDate
    End Get
  End Property
  Public Property Reference() As String
    Set(ByVal Value As String)
      If Value Is Nothing Then mstrReference = String.Empty Else mstrReference = Value.Trim
    End Set
    Get
      Return mstrReference
    End Get
  End Property
  Public Property Description() As String
    Set(ByVal Value As String)
      If Value Is Nothing Then mstrDescription = String.Empty Else mstrDescription = Value.Trim
    End Set
    Get
      Return mstrDescription
    End Get
  End Property
  Public Property Balance() As Decimal
    Set(ByVal Value As Decimal)
      ' Only Balance is rounded on assignment, to 4 places with Math.Round's default to-even rule,
      ' so 12.345678 is stored as 12.3457; Payments and NewPaymentAmount keep whatever is
      ' assigned.
      mdecBalance = Math.Round(Value, 4)
    End Set
    Get
      Return mdecBalance
    End Get
  End Property
  Public Property Payments() As Decimal
    Set(ByVal Value As Decimal)
      mdecPayments = Value
    End Set
    Get
      Return mdecPayments
    End Get
  End Property
  Public Property NewPaymentAmount() As Decimal
    Set(ByVal Value As Decimal)
      mdecNewPaymentAmount = Value
    End Set
    Get
      Return mdecNewPaymentAmount
    End Get
  End Property
  ' Read only properties
  Public ReadOnly Property ProRatedFactorAmountLeft() As Decimal
    Get
      ' Share of the original amount still outstanding: with Balance 30 and Payments 70 this
      ' returns 30 / 100 = 0.3. A zero total returns 0 instead of dividing by zero.
      If (Balance + Payments) = Decimal.Zero Then
        Return Decimal.Zero
      Else
        Return Balance / (Balance + Payments)
      End If
    End Get
  End Property
  Public ReadOnly Property ProRatedFactorAmountPaid() As Decimal
    Get
      ' Complement of ProRatedFactorAmountLeft: with Balance 30 and Payments 70 this returns 0.7.
      ' A zero total returns 1, so the two factors still add up to 1.
      If (Balance + Payments) = Decimal.Zero Then
        Return Decimal.One
      Else
        Return Decimal.One - (Balance / (Balance + Payments))
      End If
    End Get
  End Property

  ''' <summary>
  ''' Loads the details if needed and returns the contact of the first qualifying detail in list
  ''' order, so when several details qualify, only the earliest one counts.
  ''' </summary>
  Public Function GetContact() As clsGXContacts
    ' Find the first "G" or "X" (reversal of a receivable) detail that has a contact

    GetDetails()
    For Each objDetail As clsGXTransactionDetails In mlstDetails
      If (objDetail.TransactionDetailType = "G" Or objDetail.TransactionDetailType = "X") _
        And objDetail.ContactID <> String.Empty Then
        Return objDetail.GetContact()
      End If
    Next

    ' If couldn't find contact then return nothing
    Return Nothing

  End Function

  ''' <summary>
  ''' Each filter returns a new list holding references to the cached detail objects. Income uses
  ''' type "I" and expense uses type "E".
  ''' </summary>
  Public Function GetIncomeDetails() As List(Of clsGXTransactionDetails)
    GetDetails()
    Dim lstReturn As New List(Of clsGXTransactionDetails)
    For Each objDetail As clsGXTransactionDetails In mlstDetails
      If objDetail.TransactionDetailType = "I" Then
        lstReturn.Add(objDetail)
      End If
    Next
    Return lstReturn
  End Function

  Public Function GetExpenseDetails() As List(Of clsGXTransactionDetails)
    GetDetails()
    Dim lstReturn As New List(Of clsGXTransactionDetails)
    For Each objDetail As clsGXTransactionDetails In mlstDetails
      If objDetail.TransactionDetailType = "E" Then
        lstReturn.Add(objDetail)
      End If
    Next
    Return lstReturn
  End Function

  Public Function GetAgristabilitySaleDetails() As List(Of clsGXTransactionDetails)
    GetDetails()
    Dim lstReturn As New List(Of clsGXTransactionDetails)
    For Each objDetail As clsGXTransactionDetails In mlstDetails
      ' A "V" detail is kept only when its AgriStability commodity ID is not empty.
      If objDetail.TransactionDetailType = "V" AndAlso Not objDetail.AgriStabilityCommodityID = "" Then
        lstReturn.Add(objDetail)
      End If
    Next
    Return lstReturn
  End Function

  Public Function GetLastPaymentDate() As DateTime
    ' Reads from the provider each time, keyed on the current TransactionID, and does not use the
    ' cached details.
    Return prvGXChargesAndPayments.GetLastPaymentDate(TransactionID)
  End Function

  ' Methods used to provide access to extra properties
  Private Sub GetDetails()
    ' The load happens only once. If TransactionID changes after the first load, the old
    ' transaction's details are still returned.
    If mlstDetails Is Nothing Then mlstDetails = mgrGXTransactions.GetDetailsListForTransactionID(TransactionID)
  End Sub
  Private Sub GetTransaction()
    ' Caches the transaction record in the same load-once way as the details.
    If mobjTransaction Is Nothing Then mobjTransaction = mgrGXTransactions.GetByKey(TransactionID)
  End Sub

  Public Function Clone() As clsGXChargesAndPayments
    ' MemberwiseClone makes a shallow copy: the clone shares the cached detail list and
    ' transaction object with the original.
    Return DirectCast(MyBase.MemberwiseClone, clsGXChargesAndPayments)
  End Function

End Class
End Namespace
