Public Class clsLinqBenchmarking_COP
    Private mstrCategory As String                   'to be left blank for grid header rows
    ''' <summary>
    ''' An Integer cannot be blank, so a header row leaves this 0 unless set.
    ''' </summary>
    Private mintColour As Integer                    'to be left blank for grid header rows

    Private mdecExpense As Decimal                   'Total of all expenses in categories in a group
    Private mdecExpenseMinus1 As Decimal             'Total of all expenses in categories in a group in previous year 
    Private mdecExpenseMinus2 As Decimal             'Total of all expenses in categories in a group in previous year minus 1
    Private mdecExpenseMinus3 As Decimal             'Total of all expenses in categories in a group in previous year minus 2
    Private mdecExpenseMinus4 As Decimal             'Total of all expenses in categories in a group in previous year minus 3

    ''' <summary>
    ''' Quantity has no MinusN fields, so a row carries quantity for one year only, even when five
    ''' years of expense are present.
    ''' </summary>
    Private mdecQuantity As Decimal                  'Total of Quantity column for categories in a group
    Private mstrQuantityLabel As String              'User defined label for Quantity column of individual income categories

    Private mstrGridHeader As String                 'for grid header rows only
    Private mintTotalYears As Integer                'hidden column is used to sort GridHeader in descending order when multile years on report

    Sub New(strCategory As String, intColour As Integer, decExpense As Decimal, decExpenseMinus1 As Decimal, decExpenseMinus2 As Decimal, decExpenseMinus3 As Decimal, decExpenseMinus4 As Decimal, decQuantity As Decimal, strQuantityLabel As String, strGridHeader As String, intTotalYears As Integer)
        mstrCategory = strCategory
        mintColour = intColour
        mdecExpense = decExpense
        mdecExpenseMinus1 = decExpenseMinus1
        mdecExpenseMinus2 = decExpenseMinus2
        mdecExpenseMinus3 = decExpenseMinus3
        mdecExpenseMinus4 = decExpenseMinus4
        mdecQuantity = decQuantity
        mstrQuantityLabel = strQuantityLabel
        mstrGridHeader = strGridHeader
        mintTotalYears = intTotalYears
    End Sub

    ''' <summary>
    ''' Leaves amounts at 0 and strings at Nothing for rows filled by property.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Declaration order gives Category = 0 through TotalYears = 10, with Quantity at 7 and
    ''' QuantityLabel at 8. Unlike the expense-to-income row, the constructor takes its arguments in
    ''' this same order.
    ''' </summary>
    Enum enmCols
        Category = 0
        Colour
        Expense
        ExpenseMinus1
        ExpenseMinus2
        ExpenseMinus3
        ExpenseMinus4
        Quantity
        QuantityLabel
        GridHeader
        TotalYears
    End Enum

    'standard properties---------------------------------------------------
    Public Property Category As String
        Get
            Return mstrCategory
        End Get
        Set(value As String)
            mstrCategory = value
        End Set
    End Property

    Public Property Colour As Integer
        Get
            Return mintColour
        End Get
        Set(value As Integer)
            mintColour = value
        End Set
    End Property

    Public Property Expense As Decimal
        Get
            Return mdecExpense
        End Get
        Set(value As Decimal)
            mdecExpense = value
        End Set
    End Property

    Public Property ExpenseMinus1 As Decimal
        Get
            Return mdecExpenseMinus1
        End Get
        Set(value As Decimal)
            mdecExpenseMinus1 = value
        End Set
    End Property

    Public Property ExpenseMinus2 As Decimal
        Get
            Return mdecExpenseMinus2
        End Get
        Set(value As Decimal)
            mdecExpenseMinus2 = value
        End Set
    End Property

    Public Property ExpenseMinus3 As Decimal
        Get
            Return mdecExpenseMinus3
        End Get
        Set(value As Decimal)
            mdecExpenseMinus3 = value
        End Set
    End Property

    Public Property ExpenseMinus4 As Decimal
        Get
            Return mdecExpenseMinus4
        End Get
        Set(value As Decimal)
            mdecExpenseMinus4 = value
        End Set
    End Property

    Public Property Quantity As Decimal
        Get
            Return mdecQuantity
        End Get
        Set(value As Decimal)
            mdecQuantity = value
        End Set
    End Property

    Public Property QuantityLabel As String
        Get
            Return mstrQuantityLabel
        End Get
        Set(value As String)
            mstrQuantityLabel = value
        End Set
    End Property

    Public Property GridHeader As String
        Get
            Return mstrGridHeader
        End Get
        Set(value As String)
            mstrGridHeader = value
        End Set
    End Property

    Public Property TotalYears As Integer
        Get
            Return mintTotalYears
        End Get
        Set(value As Integer)
            mintTotalYears = value
        End Set
    End Property
End Class
