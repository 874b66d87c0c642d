''' <summary>
''' Holds one account row for a net-worth statement and is visible only within its assembly. It
''' stores the account's id, number, class code and class number, type, description and category,
''' plus two amounts, Col1 and Col2. enmCols numbers those fields in declaration order, from
''' AccountID at 0 to Col2 at 8.
''' </summary>
Friend Class clsLinqNetWorth


    ''' <summary>
    ''' ClassNumber sits at index 3. TypeCode, Description and Category are therefore one higher
    ''' here than in clsLinqIncExp5Year and clsLinqIncExpBudget.
    ''' </summary>
    Public Enum enmCols
        AccountID = 0
        AccountNumber = 1
        ClassCode = 2
        ClassNumber = 3
        TypeCode = 4
        Description = 5
        Category = 6
        Col1 = 7
        Col2 = 8
    End Enum

    Private mstrAccountID As String
    Public Property AccountID() As String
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
    ''' <summary>
    ''' ClassNumber is a String, so sorting by it compares text, and "10" comes before "9".
    ''' </summary>
    Private mstrClassNumber As String
    Public Property ClassNumber() As String
        Get
            Return mstrClassNumber
        End Get
        Set(ByVal value As String)
            mstrClassNumber = value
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
    ''' Unlike the income and expense rows, the category is exposed with its enum type, so callers
    ''' assign genmAccountCategory values rather than plain integers.
    ''' </summary>
    Private mintCategory As mgrGXStatic.genmAccountCategory
    Public Property Category() As mgrGXStatic.genmAccountCategory
        Get
            Return mintCategory
        End Get
        Set(ByVal value As mgrGXStatic.genmAccountCategory)
            mintCategory = value
        End Set
    End Property

    Private mdecCol1 As Decimal
    Public Property Col1() As Decimal
        Get
            Return mdecCol1
        End Get
        Set(ByVal value As Decimal)
            mdecCol1 = value
        End Set
    End Property

    Private mdecCol2 As Decimal
    Public Property Col2() As Decimal
        Get
            Return mdecCol2
        End Get
        Set(ByVal value As Decimal)
            mdecCol2 = value
        End Set
    End Property


End Class
