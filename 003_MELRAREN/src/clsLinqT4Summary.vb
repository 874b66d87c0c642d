''' <summary>
''' Holds one set of employer-level totals and contact details: name, three address lines, year,
''' payroll account number, numbered box amounts, two proprietor identifiers, and a contact name and
''' phone. Like clsLinqT4 it is plain storage with no constructor, validation or computed members,
''' so every value must be filled in by the caller. Unlike clsLinqT4 it has no Clone method, and
''' apart from strings it holds no reference-typed members.
''' </summary>
Public Class clsLinqT4Summary
    ''' <summary>
    ''' Because there is no constructor, every String field starts as Nothing and every Decimal or
    ''' Integer field starts at 0.
    ''' </summary>
    Private _Name As String
    Private _Address1 As String
    Private _Address2 As String
    Private _Address3 As String
    ''' <summary>
    ''' Year and PayrollAccountNumber resemble EmployerYear and EmployerPayrollAccountNumber in
    ''' clsLinqT4, but nothing in this class copies them from those records or checks them against
    ''' those records.
    ''' </summary>
    Private _Year As Integer
    Private _PayrollAccountNumber As String
    ''' <summary>
    ''' The box amounts are Decimal, and nothing here sums them, so any total held in them is
    ''' whatever the caller computed and assigned.
    ''' </summary>
    Private _Box14 As Decimal
    Private _Box16 As Decimal
    Private _Box16a As Decimal
    Private _Box18 As Decimal
    Private _Box19 As Decimal
    Private _Box20 As Decimal
    Private _Box22 As Decimal
    Private _Box27 As Decimal
    Private _Box27a As Decimal
    Private _Box52 As Decimal
    Private _Box80 As Decimal
    Private _Box82 As Decimal
    ''' <summary>
    ''' BoxDiff is a stored value and is not derived from Box80, Box82 or any other field. If
    ''' callers compute it from those boxes, they must reassign it whenever those boxes change.
    ''' </summary>
    Private _BoxDiff As Decimal
    Private _Box84 As Decimal
    Private _Box86 As Decimal
    ''' <summary>
    ''' Box88 is the only Integer box, so it cannot carry fractions and defaults to 0.
    ''' </summary>
    Private _Box88 As Integer
    ''' <summary>
    ''' Proprietor identifiers are stored as strings, so no format or length is enforced and leading
    ''' zeros are kept as entered.
    ''' </summary>
    Private _Proprietor1SIN As String
    Private _Proprietor2SIN As String
    Private _ContactName As String
    ''' <summary>
    ''' The telephone number and the extension are separate strings, and the setters do not split or
    ''' join them.
    ''' </summary>
    Private _ContactTelephoneNumberFull As String
    Private _ContactExtensionNumber As String
    ''' <summary>
    ''' The properties wrap the fields one-to-one with no checks, so assigning Nothing to a string
    ''' or a negative value to an amount is accepted.
    ''' </summary>
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property
    Public Property Address1() As String
        Get
            Return _Address1
        End Get
        Set(ByVal value As String)
            _Address1 = value
        End Set
    End Property
    Public Property Address2() As String
        Get
            Return _Address2
        End Get
        Set(ByVal value As String)
            _Address2 = value
        End Set
    End Property
    Public Property Address3() As String
        Get
            Return _Address3
        End Get
        Set(ByVal value As String)
            _Address3 = value
        End Set
    End Property
    Public Property Year() As Integer
        Get
            Return _Year
        End Get
        Set(ByVal value As Integer)
            _Year = value
        End Set
    End Property
    Public Property PayrollAccountNumber() As String
        Get
            Return _PayrollAccountNumber
        End Get
        Set(ByVal value As String)
            _PayrollAccountNumber = value
        End Set
    End Property
    Public Property Box14() As Decimal
        Get
            Return _Box14
        End Get
        Set(ByVal value As Decimal)
            _Box14 = value
        End Set
    End Property
    Public Property Box16() As Decimal
        Get
            Return _Box16
        End Get
        Set(ByVal value As Decimal)
            _Box16 = value
        End Set
    End Property
    Public Property Box16a() As Decimal
        Get
            Return _Box16a
        End Get
        Set(ByVal value As Decimal)
            _Box16a = value
        End Set
    End Property
    Public Property Box18() As Decimal
        Get
            Return _Box18
        End Get
        Set(ByVal value As Decimal)
            _Box18 = value
        End Set
    End Property
    Public Property Box19() As Decimal
        Get
            Return _Box19
        End Get
        Set(ByVal value As Decimal)
            _Box19 = value
        End Set
    End Property
    Public Property Box20() As Decimal
        Get
            Return _Box20
        End Get
        Set(ByVal value As Decimal)
            _Box20 = value
        End Set
    End Property
    Public Property Box22() As Decimal
        Get
            Return _Box22
        End Get
        Set(ByVal value As Decimal)
            _Box22 = value
        End Set
    End Property
    Public Property Box27() As Decimal
        Get
            Return _Box27
        End Get
        Set(ByVal value As Decimal)
            _Box27 = value
        End Set
    End Property
    Public Property Box27a() As Decimal
        Get
            Return _Box27a
        End Get
        Set(ByVal value As Decimal)
            _Box27a = value
        End Set
    End Property
    Public Property Box52() As Decimal
        Get
            Return _Box52
        End Get
        Set(ByVal value As Decimal)
            _Box52 = value
        End Set
    End Property
    Public Property Box80() As Decimal
        Get
            Return _Box80
        End Get
        Set(ByVal value As Decimal)
            _Box80 = value
        End Set
    End Property
    Public Property Box82() As Decimal
        Get
            Return _Box82
        End Get
        Set(ByVal value As Decimal)
            _Box82 = value
        End Set
    End Property
    Public Property BoxDiff() As Decimal
        Get
            Return _BoxDiff
        End Get
        Set(ByVal value As Decimal)
            _BoxDiff = value
        End Set
    End Property
    Public Property Box84() As Decimal
        Get
            Return _Box84
        End Get
        Set(ByVal value As Decimal)
            _Box84 = value
        End Set
    End Property
    Public Property Box86() As Decimal
        Get
            Return _Box86
        End Get
        Set(ByVal value As Decimal)
            _Box86 = value
        End Set
    End Property
    Public Property Box88() As Integer
        Get
            Return _Box88
        End Get
        Set(ByVal value As Integer)
            _Box88 = value
        End Set
    End Property
    Public Property Proprietor1SIN() As String
        Get
            Return _Proprietor1SIN
        End Get
        Set(ByVal value As String)
            _Proprietor1SIN = value
        End Set
    End Property
    Public Property Proprietor2SIN() As String
        Get
            Return _Proprietor2SIN
        End Get
        Set(ByVal value As String)
            _Proprietor2SIN = value
        End Set
    End Property
    Public Property ContactName() As String
        Get
            Return _ContactName
        End Get
        Set(ByVal value As String)
            _ContactName = value
        End Set
    End Property
    Public Property ContactTelephoneNumberFull() As String
        Get
            Return _ContactTelephoneNumberFull
        End Get
        Set(ByVal value As String)
            _ContactTelephoneNumberFull = value
        End Set
    End Property
    Public Property ContactExtensionNumber() As String
        Get
            Return _ContactExtensionNumber
        End Get
        Set(ByVal value As String)
            _ContactExtensionNumber = value
        End Set
    End Property
End Class
