''' <summary>
''' Carries one bank-reconciliation history row: transaction date, reference, description, column
''' label, amount, cleared flag and audit number. Each property reads and writes its own backing
''' field with no validation. enmCols numbers the seven properties 0 to 6 in the order they are
''' declared.
''' </summary>
Friend Class clsLinqBankRecHistory
  ''' <summary>
  ''' Date is a value type, so a TransactionDate that is never assigned reads as Date.MinValue
  ''' (#1/1/0001#) rather than Nothing.
  ''' </summary>
  Private mdteTransactionDate As Date
  Private mstrReference As String
  Private mstrDescription As String
  Private mstrColumn As String
  Private mdecAmount As Decimal
  ''' <summary>
  ''' Starts as False, so a row counts as uncleared until a caller sets the flag.
  ''' </summary>
  Private mblnItemCleared As Boolean
  Private mintAudit As Integer

  Public Enum enmCols
    TransactionDate = 0
    Reference = 1
    Description = 2
    Column = 3
    Amount = 4
    ItemCleared = 5
    Audit = 6
  End Enum

  Public Property TransactionDate() As Date
    Get
      Return Me.mdteTransactionDate
    End Get
    Set(ByVal Value As Date)
      Me.mdteTransactionDate = Value
    End Set
  End Property

  Public Property Reference() As String
    Get
      Return Me.mstrReference
    End Get
    Set(ByVal Value As String)
      Me.mstrReference = Value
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

  Public Property Column() As String
    Get
      Return Me.mstrColumn
    End Get
    Set(ByVal Value As String)
      Me.mstrColumn = Value
    End Set
  End Property

  Public Property Amount() As Decimal
    Get
      Return Me.mdecAmount
    End Get
    Set(ByVal Value As Decimal)
      Me.mdecAmount = Value
    End Set
  End Property

  Public Property ItemCleared() As Boolean
    Get
      Return Me.mblnItemCleared
    End Get
    Set(ByVal Value As Boolean)
      Me.mblnItemCleared = Value
    End Set
  End Property

  Public Property Audit() As Integer
    Get
      Return Me.mintAudit
    End Get
    Set(ByVal Value As Integer)
      Me.mintAudit = Value
    End Set
  End Property

End Class
