''' <summary>
''' Holds one income or expense account row for a budget comparison: the account's id, number,
''' class, type, description and category, with an actual Balance and a Budget amount. enmCols gives
''' each field its column index in declaration order, from AccountID at 0 to Budget at 7.
''' </summary>
Public Class clsLinqIncExpBudget


    Public Enum enmCols
        AccountID = 0
        AccountNumber = 1
        ClassCode = 2
        TypeCode = 3
        Description = 4
        Category = 5
        Balance = 6
        Budget = 7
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
    ''' Stored as mgrGXStatic.genmAccountCategory but exposed as Integer. The setter converts any
    ''' Integer into the enum without checking that it names a member.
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
    ''' Balance and Budget are set independently, and the class keeps no variance between them.
    ''' </summary>
    Private mdecBalance As Decimal
    Public Property Balance() As Decimal
        Get
            Return mdecBalance
        End Get
        Set(ByVal value As Decimal)
            mdecBalance = value
        End Set
    End Property

    Private mdecBudget As Decimal
    Public Property Budget() As Decimal
        Get
            Return mdecBudget
        End Get
        Set(ByVal value As Decimal)
            mdecBudget = value
        End Set
    End Property

End Class
