''' <summary>
''' Holds one chart-of-accounts entry: its number, description, type and unit, tax flags, the T2042
''' and T1163 codes, business percentage, the linked personal, inventory and inventory-adjustment
''' accounts, balance and active flag. Every scalar property is a plain read/write pass-through to
''' its field. Unlike the sibling row classes, this one defines no column enum. Only
''' EnterpriseSplits behaves differently: it is a dictionary created together with the object and
''' exposed through a read-only property.
''' </summary>
Friend Class clsLinqChartOfAccounts
  Private mintAccountNumber As Integer

  Private mstrDescription As String
  Private mstrType As String
  Private mstrUnit As String
  ''' <summary>
  ''' Nullable, so Nothing marks an account with no commodity, which is distinct from a stored 0.
  ''' </summary>
  Private mintCommodity As Integer?
  Private mstrGSTUsed As String
  Private mstrPSTUsed As String
  Private mstrT2042 As String
  Private mstrT1163 As String
  ''' <summary>
  ''' Has no range check, so any Decimal the caller supplies is kept as given.
  ''' </summary>
  Private mdecPercentBus As Decimal
  Private mstrPersAccount As String
  Private mstrInvAccount As String
  Private mstrInvAdjAccount As String
  Private mdecBalance As Decimal
  Private mblnIsActive As Boolean
  ''' <summary>
  ''' Created by the field initializer, so EnterpriseSplits is never Nothing on a new instance and
  ''' starts empty. Each string key maps to one Decimal. Calling Add with a key that already exists
  ''' throws ArgumentException, while assigning through the indexer overwrites the value.
  ''' </summary>
  Private mdicEnterpriseSplits As New Dictionary(Of String, Decimal)()

  ''' <summary>
  ''' Read-only protects only the reference. Callers receive the same dictionary object and can add,
  ''' change or remove entries, and every later reader of this instance sees those changes.
  ''' </summary>
  Public ReadOnly Property EnterpriseSplits() As Dictionary(Of String, Decimal)
    Get
      Return mdicEnterpriseSplits
    End Get
  End Property

  Public Property AccountNumber() As Integer
    Get
      Return Me.mintAccountNumber
    End Get
    Set(ByVal Value As Integer)
      Me.mintAccountNumber = Value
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

  Public Property Type() As String
    Get
      Return Me.mstrType
    End Get
    Set(ByVal Value As String)
      Me.mstrType = Value
    End Set
  End Property

  Public Property Unit() As String
    Get
      Return Me.mstrUnit
    End Get
    Set(ByVal Value As String)
      Me.mstrUnit = Value
    End Set
  End Property

  Public Property Commodity() As Integer?
    Get
      Return Me.mintCommodity
    End Get
    Set(ByVal Value As Integer?)
      Me.mintCommodity = Value
    End Set
  End Property

  Public Property GSTUsed() As String
    Get
      Return Me.mstrGSTUsed
    End Get
    Set(ByVal Value As String)
      Me.mstrGSTUsed = Value
    End Set
  End Property

  Public Property PSTUsed() As String
    Get
      Return Me.mstrPSTUsed
    End Get
    Set(ByVal Value As String)
      Me.mstrPSTUsed = Value
    End Set
  End Property

  Public Property T2042() As String
    Get
      Return Me.mstrT2042
    End Get
    Set(ByVal Value As String)
      Me.mstrT2042 = Value
    End Set
  End Property

  Public Property T1163() As String
    Get
      Return Me.mstrT1163
    End Get
    Set(ByVal Value As String)
      Me.mstrT1163 = Value
    End Set
  End Property

  Public Property PercentBus() As Decimal
    Get
      Return Me.mdecPercentBus
    End Get
    Set(ByVal Value As Decimal)
      Me.mdecPercentBus = Value
    End Set
  End Property

  Public Property PersAccount() As String
    Get
      Return Me.mstrPersAccount
    End Get
    Set(ByVal Value As String)
      Me.mstrPersAccount = Value
    End Set
  End Property

  Public Property InvAccount() As String
    Get
      Return Me.mstrInvAccount
    End Get
    Set(ByVal Value As String)
      Me.mstrInvAccount = Value
    End Set
  End Property

  Public Property InvAdjAccount() As String
    Get
      Return Me.mstrInvAdjAccount
    End Get
    Set(ByVal Value As String)
      Me.mstrInvAdjAccount = Value
    End Set
  End Property

  Public Property Balance() As Decimal
    Get
      Return Me.mdecBalance
    End Get
    Set(ByVal Value As Decimal)
      Me.mdecBalance = Value
    End Set
  End Property

  Public Property IsActive() As Boolean
    Get
      Return Me.mblnIsActive
    End Get
    Set(ByVal Value As Boolean)
      Me.mblnIsActive = Value
    End Set
  End Property


End Class
