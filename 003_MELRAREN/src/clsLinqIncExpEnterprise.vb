''' <summary>
''' Holds one income or expense account row split across five enterprises. It stores the account's
''' category, number, id, class, type and description, a balance for each enterprise, and an overall
''' Balance. enmCols puts Category first at 0, the five enterprise balances at 6 to 10, and Balance
''' at 11.
''' </summary>
Public Class clsLinqIncExpEnterprise


    ''' <summary>
    ''' Column order here differs from the declaration order of the properties. Description is
    ''' column 5 even though it is declared before ClassCode and TypeCode. Code that maps columns by
    ''' index must follow this enum, not the property order.
    ''' </summary>
    Public Enum enmCols
        Category = 0
        AccountNumber = 1
        AccountID = 2
        ClassCode = 3
        TypeCode = 4
        Description = 5
        EnterpriseOneBalance = 6
        EnterpriseTwoBalance = 7
        EnterpriseThreeBalance = 8
        EnterpriseFourBalance = 9
        EnterpriseFiveBalance = 10
        Balance = 11
    End Enum

    ''' <summary>
    ''' A plain Integer here, unlike the other income and expense rows, which keep the category in a
    ''' mgrGXStatic.genmAccountCategory field.
    ''' </summary>
    Private mintCategory As Integer
    Public Property Category() As Integer
        Get
            Return mintCategory
        End Get
        Set(ByVal value As Integer)
            mintCategory = value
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
    Private mstrAccountId As String
    Public Property AccountId() As String
        Get
            Return mstrAccountId
        End Get
        Set(ByVal value As String)
            mstrAccountId = value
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
    Private mdecEntOneBalance As Decimal
    Public Property EnterpriseOneBalance() As Decimal
        Get
            Return mdecEntOneBalance
        End Get
        Set(ByVal value As Decimal)
            mdecEntOneBalance = value
        End Set
    End Property
    Private mdecEntTwoBalance As Decimal
    Public Property EnterpriseTwoBalance() As Decimal
        Get
            Return mdecEntTwoBalance
        End Get
        Set(ByVal value As Decimal)
            mdecEntTwoBalance = value
        End Set
    End Property
    Private mdecEntThreeBalance As Decimal
    Public Property EnterpriseThreeBalance() As Decimal
        Get
            Return mdecEntThreeBalance
        End Get
        Set(ByVal value As Decimal)
            mdecEntThreeBalance = value
        End Set
    End Property
    Private mdecEntFourBalance As Decimal
    Public Property EnterpriseFourBalance() As Decimal
        Get
            Return mdecEntFourBalance
        End Get
        Set(ByVal value As Decimal)
            mdecEntFourBalance = value
        End Set
    End Property
    Private mdecEntFiveBalance As Decimal
    Public Property EnterpriseFiveBalance() As Decimal
        Get
            Return mdecEntFiveBalance
        End Get
        Set(ByVal value As Decimal)
            mdecEntFiveBalance = value
        End Set
    End Property
    ''' <summary>
    ''' Balance is backed by mdecTotalBalance and set on its own; it is not summed from the five
    ''' enterprise balances. For example, setting EnterpriseOneBalance to 100 and
    ''' EnterpriseTwoBalance to 200 leaves Balance at 0 until it is assigned.
    ''' </summary>
    Private mdecTotalBalance As Decimal
    Public Property Balance() As Decimal
        Get
            Return mdecTotalBalance
        End Get
        Set(ByVal value As Decimal)
            mdecTotalBalance = value
        End Set
    End Property

End Class
