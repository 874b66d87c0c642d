''' <summary>
''' Holds one name-and-address record as plain settable properties, with no logic beyond storing and
''' returning each value. A caller fills an instance field by field and reads it back. Nothing here
''' derives one property from another, so Name is stored on its own and is not built from
''' CompanyName, FirstName or LastName. The four IsActive flags are independent Booleans that start
''' False, and nothing stops more than one of them being True at once. Setters keep values exactly
''' as given, without trimming or checks.
''' </summary>
Friend Class clsLinqLabels
    ''' <summary>
    ''' Column positions run from ID = 0 to PostalCode = 6 in declaration order, so inserting or
    ''' reordering members shifts every later value. CompanyName, FirstName, LastName and the flags
    ''' have no member here, and nothing in this class reads the enum.
    ''' </summary>
    Public Enum enmCols
        ID
        Name
        Address1
        Address2
        City
        Province
        PostalCode
    End Enum

#Region " Variable Declarations "

    Private mstrID As String

    ''' <summary>
    ''' These three start as empty strings, so reading them before any set gives "" rather than
    ''' Nothing; every other String field in the class starts as Nothing.
    ''' </summary>
    Private mstrCompanyName As String = ""
    Private mstrFirstName As String = ""
    Private mstrLastName As String = ""
    Private mstrName As String

    Private mstrAddress1 As String
    Private mstrAddress2 As String
    Private mstrCity As String
    Private mstrProvince As String
    Private mstrPostalCode As String

    Private mblnIsActiveCustomer As Boolean
    Private mblnIsActiveSupplier As Boolean
    Private mblnIsActivePersonal As Boolean
    Private mblnIsActiveEmployee As Boolean

#End Region

#Region " Property Procedures "

    Public Property ID() As String
        Get
            Return mstrID
        End Get
        Set(ByVal Value As String)
            mstrID = Value
        End Set
    End Property

    Public Property CompanyName() As String
        Get
            Return mstrCompanyName
        End Get
        Set(ByVal Value As String)
            mstrCompanyName = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mstrFirstName
        End Get
        Set(ByVal Value As String)
            mstrFirstName = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mstrLastName
        End Get
        Set(ByVal Value As String)
            mstrLastName = Value
        End Set
    End Property

    ''' <summary>
    ''' Name has its own field and is not recomputed when CompanyName, FirstName or LastName change,
    ''' so a caller that sets both Name and the name parts must keep them in step.
    ''' </summary>
    Public Property Name() As String
        Get
            Return mstrName
        End Get
        Set(ByVal Value As String)
            mstrName = Value
        End Set
    End Property

    Public Property Address1() As String
        Get
            Return mstrAddress1
        End Get
        Set(ByVal Value As String)
            mstrAddress1 = Value
        End Set
    End Property

    Public Property Address2() As String
        Get
            Return mstrAddress2
        End Get
        Set(ByVal Value As String)
            mstrAddress2 = Value
        End Set
    End Property

    Public Property City() As String
        Get
            Return mstrCity
        End Get
        Set(ByVal Value As String)
            mstrCity = Value
        End Set
    End Property

    Public Property Province() As String
        Get
            Return mstrProvince
        End Get
        Set(ByVal Value As String)
            mstrProvince = Value
        End Set
    End Property

    Public Property PostalCode() As String
        Get
            Return mstrPostalCode
        End Get
        Set(ByVal Value As String)
            mstrPostalCode = Value
        End Set
    End Property

    Public Property IsActiveCustomer() As Boolean
        Get
            Return mblnIsActiveCustomer
        End Get
        Set(ByVal Value As Boolean)
            mblnIsActiveCustomer = Value
        End Set
    End Property

    Public Property IsActiveSupplier() As Boolean
        Get
            Return mblnIsActiveSupplier
        End Get
        Set(ByVal Value As Boolean)
            mblnIsActiveSupplier = Value
        End Set
    End Property

    Public Property IsActivePersonal() As Boolean
        Get
            Return mblnIsActivePersonal
        End Get
        Set(ByVal Value As Boolean)
            mblnIsActivePersonal = Value
        End Set
    End Property

    Public Property IsActiveEmployee() As Boolean
        Get
            Return mblnIsActiveEmployee
        End Get
        Set(ByVal Value As Boolean)
            mblnIsActiveEmployee = Value
        End Set
    End Property

#End Region

End Class
