''' <summary>
''' Holds one account-reference row: the section the account belongs to, two free-text columns, and
''' the account's number and description. Each property stores and returns its field with no checks.
''' enmCols gives every property a fixed position from 0 to 4, in the order the properties are
''' declared.
''' </summary>
Friend Class clsLinqAccountReference
  Private menmAccountSection As enmSection
  Private mstrCol1 As String
  Private mstrCol2 As String
  Private mintAccountNumber As Integer
  Private mstrAccountDescription As String

  ''' <summary>
  ''' The members take the implicit values 0 to 6 in the order listed, so a new instance reports
  ''' T2042 until AccountSection is set.
  ''' </summary>
  Public Enum enmSection
    T2042
    T1163
    CASHFLOW
    INVENTORY
    INVADJ
    MANDATORY
    CCA
  End Enum

  Public Enum enmCols
    AccountSection = 0
    Col1 = 1
    Col2 = 2
    AccountNumber = 3
    AccountDescription = 4
  End Enum

  Public Property AccountSection() As enmSection
    Get
      Return Me.menmAccountSection
    End Get
    Set(ByVal Value As enmSection)
      Me.menmAccountSection = Value
    End Set
  End Property

  Public Property Col1() As String
    Get
      Return Me.mstrCol1
    End Get
    Set(ByVal Value As String)
      Me.mstrCol1 = Value
    End Set
  End Property

  Public Property Col2() As String
    Get
      Return Me.mstrCol2
    End Get
    Set(ByVal Value As String)
      Me.mstrCol2 = Value
    End Set
  End Property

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

End Class
