''' <summary>
''' Holds one employee record for clsLinqT4: employer identity and address, employee identity and
''' address, a set of numbered box values, and a nested clsOptionalBoxes object. Every member is
''' plain stored data with no validation or computation, so callers can fill and read the properties
''' in any order. The constructor creates the clsOptionalBoxes instance at once, so BoxOptional is
''' never Nothing unless a caller assigns Nothing. Clone returns a shallow copy in which the nested
''' clsOptionalBoxes object is still shared with the source.
''' </summary>
Public Class clsLinqT4
    ''' <summary>
    ''' Employer fields are repeated on every instance, and nothing links several employee records
    ''' to one employer, so each record carries its own copy of these values and Clone copies them
    ''' along with everything else.
    ''' </summary>
    Private _EmployerName As String
    Private _EmployerAddress1 As String
    Private _EmployerAddress2 As String
    Private _EmployerAddress3 As String
    ''' <summary>
    ''' This is an Integer, so it reads 0 until it is set, and no range is checked.
    ''' </summary>
    Private _EmployerYear As Integer
    Private _EmployerPayrollAccountNumber As String
    Private _T4TypeText As String
    Private _EmployeeID As String
    Private _EmployeeNumber As String
    Private _EmployeeNameFull As String
    Private _EmployeeAddress1 As String
    Private _EmployeeAddress2 As String
    Private _EmployeeAddress3 As String
    ''' <summary>
    ''' Box10, Box12, Box29, Box45 and Box50 are strings rather than amounts, so they keep whatever
    ''' text the caller stores, including Nothing, which is their default.
    ''' </summary>
    Private _Box10 As String
    Private _Box12 As String
    ''' <summary>
    ''' Box12Text is separate from Box12, and neither setter updates the other, so callers must keep
    ''' the two consistent.
    ''' </summary>
    Private _Box12Text As String
    ''' <summary>
    ''' Money boxes are Decimal, which avoids binary rounding on amounts and defaults to 0, so a box
    ''' that was never set reads the same as a box explicitly set to zero.
    ''' </summary>
    Private _Box14 As Decimal
    Private _Box16 As Decimal
    Private _Box16a As Decimal
    Private _Box17 As Decimal
    Private _Box17a As Decimal
    Private _Box18 As Decimal
    Private _Box20 As Decimal
    Private _Box22 As Decimal
    Private _Box24 As Decimal
    Private _Box26 As Decimal
    ''' <summary>
    ''' Each Box28 entry is an Integer paired with a Text string. The Integer defaults to 0 and the
    ''' Text to Nothing, and the two are stored independently with no conversion between them.
    ''' </summary>
    Private _Box28CPP As Integer
    Private _Box28CPPText As String
    Private _Box28EI As Integer
    Private _Box28EIText As String
    Private _Box28PPIP As Integer
    Private _Box28PPIPText As String
    Private _Box29 As String
    Private _Box44 As Decimal
    Private _Box45 As String
    Private _Box46 As Decimal
    Private _Box50 As String
    Private _Box52 As Decimal
    Private _Box55 As Decimal
    Private _Box56 As Decimal
    ''' <summary>
    ''' This is the only member that refers to a mutable object, which is why the shallow copy made
    ''' by Clone matters for it.
    ''' </summary>
    Private _BoxOptional As clsOptionalBoxes
    ''' <summary>
    ''' The constructor assigns through the property rather than the field. With the plain setter
    ''' the effect is the same, but any logic later added to the BoxOptional setter would also run
    ''' here.
    ''' </summary>
    Public Sub New()
        BoxOptional = New clsOptionalBoxes
    End Sub
    ''' <summary>
    ''' These properties are plain get/set wrappers over the matching underscore fields; none of
    ''' them validates, trims or raises change notifications.
    ''' </summary>
    Public Property EmployerName() As String
        Get
            Return _EmployerName
        End Get
        Set(ByVal value As String)
            _EmployerName = value
        End Set
    End Property
    Public Property EmployerAddress1() As String
        Get
            Return _EmployerAddress1
        End Get
        Set(ByVal value As String)
            _EmployerAddress1 = value
        End Set
    End Property
    Public Property EmployerAddress2() As String
        Get
            Return _EmployerAddress2
        End Get
        Set(ByVal value As String)
            _EmployerAddress2 = value
        End Set
    End Property
    Public Property EmployerAddress3() As String
        Get
            Return _EmployerAddress3
        End Get
        Set(ByVal value As String)
            _EmployerAddress3 = value
        End Set
    End Property
    Public Property EmployerYear() As Integer
        Get
            Return _EmployerYear
        End Get
        Set(ByVal value As Integer)
            _EmployerYear = value
        End Set
    End Property
    Public Property EmployerPayrollAccountNumber() As String
        Get
            Return _EmployerPayrollAccountNumber
        End Get
        Set(ByVal value As String)
            _EmployerPayrollAccountNumber = value
        End Set
    End Property
    Public Property T4TypeText() As String
        Get
            Return _T4TypeText
        End Get
        Set(ByVal value As String)
            _T4TypeText = value
        End Set
    End Property
    Public Property EmployeeID() As String
        Get
            Return _EmployeeID
        End Get
        Set(ByVal value As String)
            _EmployeeID = value
        End Set
    End Property
    Public Property EmployeeNumber() As String
        Get
            Return _EmployeeNumber
        End Get
        Set(ByVal value As String)
            _EmployeeNumber = value
        End Set
    End Property
    Public Property EmployeeNameFull() As String
        Get
            Return _EmployeeNameFull
        End Get
        Set(ByVal value As String)
            _EmployeeNameFull = value
        End Set
    End Property
    Public Property EmployeeAddress1() As String
        Get
            Return _EmployeeAddress1
        End Get
        Set(ByVal value As String)
            _EmployeeAddress1 = value
        End Set
    End Property
    Public Property EmployeeAddress2() As String
        Get
            Return _EmployeeAddress2
        End Get
        Set(ByVal value As String)
            _EmployeeAddress2 = value
        End Set
    End Property
    Public Property EmployeeAddress3() As String
        Get
            Return _EmployeeAddress3
        End Get
        Set(ByVal value As String)
            _EmployeeAddress3 = value
        End Set
    End Property
    Public Property Box10() As String
        Get
            Return _Box10
        End Get
        Set(ByVal value As String)
            _Box10 = value
        End Set
    End Property
    Public Property Box12() As String
        Get
            Return _Box12
        End Get
        Set(ByVal value As String)
            _Box12 = value
        End Set
    End Property
    Public Property Box12Text() As String
        Get
            Return _Box12Text
        End Get
        Set(ByVal value As String)
            _Box12Text = value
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
    Public Property Box17() As Decimal
        Get
            Return _Box17
        End Get
        Set(ByVal value As Decimal)
            _Box17 = value
        End Set
    End Property
    Public Property Box17a() As Decimal
        Get
            Return _Box17a
        End Get
        Set(ByVal value As Decimal)
            _Box17a = value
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
    Public Property Box24() As Decimal
        Get
            Return _Box24
        End Get
        Set(ByVal value As Decimal)
            _Box24 = value
        End Set
    End Property
    Public Property Box26() As Decimal
        Get
            Return _Box26
        End Get
        Set(ByVal value As Decimal)
            _Box26 = value
        End Set
    End Property
    Public Property Box28CPP() As Integer
        Get
            Return _Box28CPP
        End Get
        Set(ByVal value As Integer)
            _Box28CPP = value
        End Set
    End Property
    Public Property Box28CPPText() As String
        Get
            Return _Box28CPPText
        End Get
        Set(ByVal value As String)
            _Box28CPPText = value
        End Set
    End Property
    Public Property Box28EI() As Integer
        Get
            Return _Box28EI
        End Get
        Set(ByVal value As Integer)
            _Box28EI = value
        End Set
    End Property
    Public Property Box28EIText() As String
        Get
            Return _Box28EIText
        End Get
        Set(ByVal value As String)
            _Box28EIText = value
        End Set
    End Property
    Public Property Box28PPIP() As Integer
        Get
            Return _Box28PPIP
        End Get
        Set(ByVal value As Integer)
            _Box28PPIP = value
        End Set
    End Property
    Public Property Box28PPIPText() As String
        Get
            Return _Box28PPIPText
        End Get
        Set(ByVal value As String)
            _Box28PPIPText = value
        End Set
    End Property
    Public Property Box29() As String
        Get
            Return _Box29
        End Get
        Set(ByVal value As String)
            _Box29 = value
        End Set
    End Property
    Public Property Box44() As Decimal
        Get
            Return _Box44
        End Get
        Set(ByVal value As Decimal)
            _Box44 = value
        End Set
    End Property
    Public Property Box45() As String
        Get
            Return _Box45
        End Get
        Set(ByVal value As String)
            _Box45 = value
        End Set
    End Property
    Public Property Box46() As Decimal
        Get
            Return _Box46
        End Get
        Set(ByVal value As Decimal)
            _Box46 = value
        End Set
    End Property
    Public Property Box50() As String
        Get
            Return _Box50
        End Get
        Set(ByVal value As String)
            _Box50 = value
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
    Public Property Box55() As Decimal
        Get
            Return _Box55
        End Get
        Set(ByVal value As Decimal)
            _Box55 = value
        End Set
    End Property
    Public Property Box56() As Decimal
        Get
            Return _Box56
        End Get
        Set(ByVal value As Decimal)
            _Box56 = value
        End Set
    End Property
    ''' <summary>
    ''' The setter accepts Nothing, and reading BoxOptional members afterwards would then throw a
    ''' NullReferenceException. The constructor guarantees a non-Nothing value only at creation.
    ''' </summary>
    Public Property BoxOptional() As clsOptionalBoxes
        Get
            Return _BoxOptional
        End Get
        Set(value As clsOptionalBoxes)
            _BoxOptional = value
        End Set
    End Property
    ''' <summary>
    ''' MemberwiseClone copies every field as it stands. Decimal and Integer values become
    ''' independent, and strings are immutable, so sharing them is harmless, but _BoxOptional is
    ''' copied as a reference. For example, if record A is cloned into B and a property is then set
    ''' on B.BoxOptional, A.BoxOptional changes as well, whereas assigning B.BoxOptional = New
    ''' clsOptionalBoxes leaves A untouched.
    ''' </summary>
    Public Function Clone() As clsLinqT4
        ' CType is needed because MemberwiseClone returns Object. The runtime type is the same as
        ' this instance, so the cast to clsLinqT4 succeeds.
        Return CType(MemberwiseClone(), clsLinqT4)
    End Function
End Class
