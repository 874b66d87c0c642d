''' <summary>
''' Describes one payroll setup item of the kind chosen by RecordType. It carries account numbers,
''' T4 and RL1 box codes, a deduction type, a tag, an annual maximum, EmpShareRate and five Boolean
''' flags. Properties are plain pass-throughs to their fields. enmCols numbers all sixteen
''' properties, but its order does not follow the order in which fields and properties are declared,
''' so code that works by position must go by the enum rather than by member order.
''' </summary>
Friend Class clsLinqPayrollSetup

  ''' <summary>
  ''' Although its name suggests an integer, the field is typed as the enum. It defaults to PayType
  ''' (value 0) until set.
  ''' </summary>
  Private mintRecordType As enmRecordType
  Private mstrDescription As String
  ''' <summary>
  ''' The nullable members AcctNo, MaxAnnual, LiabAcctNo, EmpShareRate and EmpExpAcctNo use Nothing
  ''' to mean no value. Readers must check HasValue first, because reading .Value on an empty
  ''' nullable throws InvalidOperationException.
  ''' </summary>
  Private mintAcctNo As Integer?
  Private mstrT4Box As String
  Private mstrRL1Box As String
  Private mstrDeductionType As String
  Private mstrTag As String
  Private mdecMaxAnnual As Decimal?
  Private mintLiabAcctNo As Integer?
  Private mdecEmpShareRate As Decimal?
  Private mintEmpExpAcctNo As Integer?
  ''' <summary>
  ''' All five flags start as False.
  ''' </summary>
  Private mblnROEHours As Boolean
  Private mblnROEEarnings As Boolean
  Private mblnHSF As Boolean
  Private mblnWCB As Boolean
  Private mblnVacationable As Boolean

  ''' <summary>
  ''' PayType, Benefit and Deduction take the implicit values 0, 1 and 2.
  ''' </summary>
  Public Enum enmRecordType
    PayType
    Benefit
    Deduction
  End Enum

  Public Enum enmCols
    RecordType = 0
    Description = 1
    AcctNo = 2
    T4Box = 3
    RL1Box = 4
    DeductionType = 5
    Tag = 6
    MaxAnnual = 7
    LiabAcctNo = 8
    EmpShareRate = 9
    EmpExpAcctNo = 10
    ''' <summary>
    ''' Here ROEEarnings comes before ROEHours, although the fields and properties declare them the
    ''' other way round. Likewise, HSF comes before WCB here, while the properties put WCB first.
    ''' </summary>
    ROEEarnings = 11
    ROEHours = 12
    HSF = 13
    WCB = 14
    Vacationable = 15
  End Enum


  Public Property RecordType() As enmRecordType
    Get
      Return Me.mintRecordType
    End Get
    Set(ByVal Value As enmRecordType)
      Me.mintRecordType = Value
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

  Public Property AcctNo() As Integer?
    Get
      Return Me.mintAcctNo
    End Get
    Set(ByVal Value As Integer?)
      Me.mintAcctNo = Value
    End Set
  End Property

  Public Property T4Box() As String
    Get
      Return Me.mstrT4Box
    End Get
    Set(ByVal Value As String)
      Me.mstrT4Box = Value
    End Set
  End Property

  Public Property RL1Box() As String
    Get
      Return Me.mstrRL1Box
    End Get
    Set(ByVal Value As String)
      Me.mstrRL1Box = Value
    End Set
  End Property

  Public Property DeductionType() As String
    Get
      Return Me.mstrDeductionType
    End Get
    Set(ByVal Value As String)
      Me.mstrDeductionType = Value
    End Set
  End Property

  Public Property Tag() As String
    Get
      Return Me.mstrTag
    End Get
    Set(ByVal Value As String)
      Me.mstrTag = Value
    End Set
  End Property

  Public Property MaxAnnual() As Decimal?
    Get
      Return Me.mdecMaxAnnual
    End Get
    Set(ByVal Value As Decimal?)
      Me.mdecMaxAnnual = Value
    End Set
  End Property

  Public Property LiabAcctNo() As Integer?
    Get
      Return Me.mintLiabAcctNo
    End Get
    Set(ByVal Value As Integer?)
      Me.mintLiabAcctNo = Value
    End Set
  End Property

  Public Property EmpShareRate() As Decimal?
    Get
      Return Me.mdecEmpShareRate
    End Get
    Set(ByVal Value As Decimal?)
      Me.mdecEmpShareRate = Value
    End Set
  End Property

  Public Property EmpExpAcctNo() As Integer?
    Get
      Return Me.mintEmpExpAcctNo
    End Get
    Set(ByVal Value As Integer?)
      Me.mintEmpExpAcctNo = Value
    End Set
  End Property

  Public Property ROEEarnings() As Boolean
    Get
      Return Me.mblnROEEarnings
    End Get
    Set(ByVal Value As Boolean)
      Me.mblnROEEarnings = Value
    End Set
  End Property

  Public Property ROEHours() As Boolean
    Get
      Return Me.mblnROEHours
    End Get
    Set(ByVal Value As Boolean)
      Me.mblnROEHours = Value
    End Set
  End Property

  Public Property WCB() As Boolean
    Get
      Return Me.mblnWCB
    End Get
    Set(ByVal Value As Boolean)
      Me.mblnWCB = Value
    End Set
  End Property

  Public Property HSF() As Boolean
    Get
      Return Me.mblnHSF
    End Get
    Set(ByVal Value As Boolean)
      Me.mblnHSF = Value
    End Set
  End Property

  Public Property Vacationable() As Boolean
    Get
      Return Me.mblnVacationable
    End Get
    Set(ByVal Value As Boolean)
      Me.mblnVacationable = Value
    End Set
  End Property

End Class
