''' <summary>
''' Holds one purchases or sales detail row: the detail type, contact ID and name, column label,
''' amount, quantity and its label, account number as text, audit number, reference, description,
''' date, group ID and detail row order. Each property simply stores and returns its field with no
''' checks, and the class defines no column enum. GroupID and DetailRoworder are plain stored
''' values; nothing here sorts or groups by them.
''' </summary>
Friend Class clsLinqPurchasesSales
  Private mstrTransactionDetailType As String
  Private mstrContactID As String
  Private mstrFullName As String
  Private mstrColumn As String
  Private mdecAmount As Decimal
  ''' <summary>
  ''' Amount and Quantity are separate Decimals. Nothing here derives one from the other or ties
  ''' QuantityLabel to Quantity, so callers must keep them consistent.
  ''' </summary>
  Private mdecQuantity As Decimal
  Private mstrAccountNumberString As String
  Private mstrQuantityLabel As String
  ''' <summary>
  ''' AuditNumber here is a plain Integer and reads 0 when unset, whereas clsLinqLoan uses Integer?
  ''' for the member of the same name.
  ''' </summary>
  Private mintAuditNumber As Integer
  Private mstrReference As String
  Private mstrDescription As String
  ''' <summary>
  ''' Not nullable, so an unassigned date reads as Date.MinValue rather than Nothing.
  ''' </summary>
  Private mdteTransactionDate As Date
  Private mstrGroupID As String
  Private mintDetailRowOrder As Integer

  Public Property TransactionDetailType() As String
    Get
      Return mstrTransactionDetailType
    End Get
    Set(ByVal Value As String)
      mstrTransactionDetailType = Value
    End Set
  End Property
  Public Property ContactID() As String
    Get
      Return mstrContactID
    End Get
    Set(ByVal Value As String)
      mstrContactID = Value
    End Set
  End Property
  Public Property FullName() As String
    Get
      Return mstrFullName
    End Get
    Set(ByVal Value As String)
      mstrFullName = Value
    End Set
  End Property
  Public Property [Column]() As String
    Get
      Return mstrColumn
    End Get
    Set(ByVal Value As String)
      mstrColumn = Value
    End Set
  End Property
  Public Property Amount() As Decimal
    Get
      Return mdecAmount
    End Get
    Set(ByVal Value As Decimal)
      mdecAmount = Value
    End Set
  End Property
  Public Property Quantity() As Decimal
    Get
      Return mdecQuantity
    End Get
    Set(ByVal Value As Decimal)
      mdecQuantity = Value
    End Set
  End Property
  Public Property AccountNumberString() As String
    Get
      Return mstrAccountNumberString
    End Get
    Set(ByVal Value As String)
      mstrAccountNumberString = Value
    End Set
  End Property
  Public Property QuantityLabel() As String
    Get
      Return mstrQuantityLabel
    End Get
    Set(ByVal Value As String)
      mstrQuantityLabel = Value
    End Set
  End Property
  Public Property AuditNumber() As Integer
    Get
      Return mintAuditNumber
    End Get
    Set(ByVal Value As Integer)
      mintAuditNumber = Value
    End Set
  End Property
  Public Property Reference() As String
    Get
      Return mstrReference
    End Get
    Set(ByVal Value As String)
      mstrReference = Value
    End Set
  End Property
  Public Property Description() As String
    Get
      Return mstrDescription
    End Get
    Set(ByVal Value As String)
      mstrDescription = Value
    End Set
  End Property
  Public Property TransactionDate() As Date
    Get
      Return mdteTransactionDate
    End Get
    Set(ByVal Value As Date)
      mdteTransactionDate = Value
    End Set
  End Property
  Public Property GroupID() As String
    Get
      Return mstrGroupID
    End Get
    Set(ByVal Value As String)
      mstrGroupID = Value
    End Set
  End Property
  ''' <summary>
  ''' The property's casing differs from its field's. Visual Basic names are case-insensitive, so
  ''' either spelling binds in VB code, but case-sensitive reflection lookups need DetailRoworder
  ''' exactly.
  ''' </summary>
  Public Property DetailRoworder() As Integer
    Get
      Return mintDetailRowOrder
    End Get
    Set(ByVal Value As Integer)
      mintDetailRowOrder = Value
    End Set
  End Property

End Class
