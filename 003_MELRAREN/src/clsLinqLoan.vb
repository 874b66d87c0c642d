''' <summary>
''' Holds one line of a loan listing: the loan account's number, description and text form, then a
''' transaction's audit number, description, date, opening balance, additions, payments and
''' transaction ID. GroupSort tags the line as either an opening-balance row or any other row.
''' Properties are plain pass-throughs to their fields. enmCols gives positions 0 to 9 to every
''' property except GroupSort.
''' </summary>
Friend Class clsLinqLoan

  Private mintAccountNumber As Integer
  Private mstrAccountDescription As String
  Private mstrAccountNumberString As String
  ''' <summary>
  ''' AuditNumber and Date are nullable, so a line can exist without either value. AccountNumber is
  ''' a plain Integer and reads 0 when unset.
  ''' </summary>
  Private mintAuditNumber As Integer?
  Private mstrDescription As String
  Private mdteDate As Date?
  Private mdecOpeningBalance As Decimal
  Private mdecAdditions As Decimal
  Private mdecPayments As Decimal
  Private mintGroupSort As enmGroupSort
  Private mstrTransactionID As String

  ''' <summary>
  ''' OpeningBalance is 0 and Other is 1, so ordering by GroupSort places opening-balance lines
  ''' ahead of the rest. A new instance defaults to OpeningBalance until GroupSort is set.
  ''' </summary>
  Public Enum enmGroupSort
    OpeningBalance
    Other
  End Enum

  Public Enum enmCols
    AccountNumber = 0
    AccountDescription = 1
    AccountNumberString = 2
    AuditNumber = 3
    Description = 4
    ''' <summary>
    ''' The brackets are required because Date is a Visual Basic keyword; the Date property below
    ''' needs them for the same reason.
    ''' </summary>
    [Date] = 5
    OpeningBalance = 6
    Additions = 7
    Payments = 8
    TransactionID = 9
  End Enum

  Public Property AccountNumber() As Integer
    Get
      Return Me.mintAccountNumber
    End Get
    Set(ByVal Value As Integer)
      Me.mintAccountNumber = Value
    End Set
  End Property

  Public Property AccountDescription() As String
    Get
      Return Me.mstrAccountDescription
    End Get
    Set(ByVal Value As String)
      Me.mstrAccountDescription = Value
    End Set
  End Property

  Public Property AccountNumberString() As String
    Get
      Return Me.mstrAccountNumberString
    End Get
    Set(ByVal Value As String)
      Me.mstrAccountNumberString = Value
    End Set
  End Property

  Public Property AuditNumber() As Integer?
    Get
      Return Me.mintAuditNumber
    End Get
    Set(ByVal Value As Integer?)
      Me.mintAuditNumber = Value
    End Set
  End Property

  Public Property Description() As String
    Get
      Return Me.mstrDescription
    End Get
    Set(ByVal Value As String)
      Me.mstrDescription = Value
    End Set
  End Property

  Public Property [Date]() As Date?
    Get
      Return Me.mdteDate
    End Get
    Set(ByVal Value As Date?)
      Me.mdteDate = Value
    End Set
  End Property

  Public Property OpeningBalance() As Decimal
    Get
      Return Me.mdecOpeningBalance
    End Get
    Set(ByVal Value As Decimal)
      Me.mdecOpeningBalance = Value
    End Set
  End Property

  Public Property Additions() As Decimal
    Get
      Return Me.mdecAdditions
    End Get
    Set(ByVal Value As Decimal)
      Me.mdecAdditions = Value
    End Set
  End Property

  Public Property Payments() As Decimal
    Get
      Return Me.mdecPayments
    End Get
    Set(ByVal Value As Decimal)
      Me.mdecPayments = Value
    End Set
  End Property

  Public Property GroupSort() As enmGroupSort
    Get
      Return Me.mintGroupSort
    End Get
    Set(ByVal Value As enmGroupSort)
      Me.mintGroupSort = Value
    End Set
  End Property

  Public Property TransactionId() As String
    Get
      Return mstrTransactionID
    End Get
    Set(ByVal Value As String)
      mstrTransactionID = Value
    End Set
  End Property

End Class
