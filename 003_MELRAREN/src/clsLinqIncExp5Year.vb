''' <summary>
''' Holds one income or expense account row for a five-year comparison. It stores the account's id,
''' number, class, type, description and category, followed by one amount for each of five years.
''' enmCols numbers the same fields in declaration order, from AccountID at 0 to Year5 at 10.
''' Nothing is calculated; the class only stores assigned values.
''' </summary>
Public Class clsLinqIncExp5Year

    Public Enum enmCols
        AccountID = 0
        AccountNumber = 1
        ClassCode = 2
        TypeCode = 3
        Description = 4
        Category = 5
        Year1 = 6
        Year2 = 7
        Year3 = 8
        Year4 = 9
        Year5 = 10
    End Enum

    Private mstrAccountID As String
    Public Property AccountId() As String
        Get
            Return mstrAccountID
        End Get
        Set(ByVal value As String)
            mstrAccountID = value
        End Set
    End Property
    Private mintAccountNumber As Integer
    Public Property AccountNumber() As Integer
        Get
            Return mintAccountNumber
        End Get
        Set(ByVal value As Integer)
            mintAccountNumber = value
        End Set
    End Property
    Private mstrClassCode As String
    Public Property ClassCode() As String
        Get
            Return mstrClassCode
        End Get
        Set(ByVal value As String)
            mstrClassCode = value
        End Set
    End Property
    Private mstrTypeCode As String
    Public Property TypeCode() As String
        Get
            Return mstrTypeCode
        End Get
        Set(ByVal value As String)
            mstrTypeCode = value
        End Set
    End Property
    Private mstrDescription As String
    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal value As String)
            mstrDescription = value
        End Set
    End Property

    ''' <summary>
    ''' The field is typed as mgrGXStatic.genmAccountCategory, but the property exposes Integer. The
    ''' getter widens the enum to Integer and the setter narrows any Integer into it. An integer
    ''' that names no enum member is still stored unchanged.
    ''' </summary>
    Private mintCategory As mgrGXStatic.genmAccountCategory
    Public Property Category() As Integer
        Get
            Return mintCategory
        End Get
        Set(ByVal value As Integer)
            mintCategory = value
        End Set
    End Property

    ''' <summary>
    ''' Year1 to Year5 are independent; no total or difference across years is kept here.
    ''' </summary>
    Private mdecYear1 As Decimal
    Public Property Year1() As Decimal
        Get
            Return mdecYear1
        End Get
        Set(ByVal value As Decimal)
            mdecYear1 = value
        End Set
    End Property

    Private mdecYear2 As Decimal
    Public Property Year2() As Decimal
        Get
            Return mdecYear2
        End Get
        Set(ByVal value As Decimal)
            mdecYear2 = value
        End Set
    End Property

    Private mdecYear3 As Decimal
    Public Property Year3() As Decimal
        Get
            Return mdecYear3
        End Get
        Set(ByVal value As Decimal)
            mdecYear3 = value
        End Set
    End Property

    Private mdecYear4 As Decimal
    Public Property Year4() As Decimal
        Get
            Return mdecYear4
        End Get
        Set(ByVal value As Decimal)
            mdecYear4 = value
        End Set
    End Property

    Private mdecYear5 As Decimal
    Public Property Year5() As Decimal
        Get
            Return mdecYear5
        End Get
        Set(ByVal value As Decimal)
            mdecYear5 = value
        End Set
    End Property

End Class
