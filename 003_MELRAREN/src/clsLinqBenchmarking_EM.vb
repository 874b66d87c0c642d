Public Class clsLinqBenchmarking_EM
    Private mstrCategory As String                   'to be left blank for grid header rows
    ''' <summary>
    ''' An Integer cannot be blank, so on a header row this stays 0 unless set.
    ''' </summary>
    Private mintColour As Integer                    'to be left blank for grid header rows

    ''' <summary>
    ''' The current year plus Minus1 to Minus4 give at most five years per row, with no slot for a
    ''' sixth.
    ''' </summary>
    Private mdecExpense As Decimal                   'Total of all expenses in categories in a group where colour groupByType is not 4
    Private mdecExpenseMinus1 As Decimal             'Total of all expenses in categories in a group where colour groupByType is not 4  in previous year 
    Private mdecExpenseMinus2 As Decimal             'Total of all expenses in categories in a group where colour groupByType is not 4  in previous year minus 1
    Private mdecExpenseMinus3 As Decimal             'Total of all expenses in categories in a group where colour groupByType is not 4  in previous year minus 2
    Private mdecExpenseMinus4 As Decimal             'Total of all expenses in categories in a group where colour groupByType is not 4  in previous year minus 3

    Private mdecIncome As Decimal                    'Total of all incoming categories in a group where colour groupByType is 4
    Private mdecIncomeMinus1 As Decimal              'Total of all incoming categories in a group where colour groupByType is 4 in previous year 
    Private mdecIncomeMinus2 As Decimal              'Total of all incoming categories in a group where colour groupByType is 4 in previous year minus 1
    Private mdecIncomeMinus3 As Decimal              'Total of all incoming categories in a group where colour groupByType is 4 in previous year minus 2
    Private mdecIncomeMinus4 As Decimal              'Total of all incoming categories in a group where colour groupByType is 4 in previous year minus 3

    ''' <summary>
    ''' Stored as passed and never worked out here, so setting Expense or Income later leaves it
    ''' unchanged. Expense 45,000 against Income 150,000 gives 0.3.
    ''' </summary>
    Private mdecRatio As Decimal                     'Expense / Income
    Private mdecRatioMinus1 As Decimal               'Ratio in previous year 
    Private mdecRatioMinus2 As Decimal               'Ratio in previous year minus 1
    Private mdecRatioMinus3 As Decimal               'Ratio in previous year minus 2
    Private mdecRatioMinus4 As Decimal               'Ratio in previous year minus 3

    Private mstrGridHeader As String                 'for grid header rows only
    Private mintTotalYears As Integer                'hidden column is used to sort GridHeader in descending order when multile years on report

    ''' <summary>
    ''' Parameters run Income, Expense, Ratio, but the fields and enmCols put Expense before Income.
    ''' Both groups are Decimal, so a swapped positional call still compiles and fills the wrong
    ''' columns.
    ''' </summary>
    Sub New(strCategory As String, intColour As Integer, decIncome As Decimal, decIncomeMinus1 As Decimal, decIncomeMinus2 As Decimal, decIncomeMinus3 As Decimal, decIncomeMinus4 As Decimal, decExpense As Decimal, decExpenseMinus1 As Decimal, decExpenseMinus2 As Decimal, decExpenseMinus3 As Decimal, decExpenseMinus4 As Decimal, decRatio As Decimal, decRatioMinus1 As Decimal, decRatioMinus2 As Decimal, decRatioMinus3 As Decimal, decRatioMinus4 As Decimal, strGridHeader As String, intTotalYears As Integer)
        mstrCategory = strCategory
        mintColour = intColour
        mdecIncome = decIncome
        mdecIncomeMinus1 = decIncomeMinus1
        mdecIncomeMinus2 = decIncomeMinus2
        mdecIncomeMinus3 = decIncomeMinus3
        mdecIncomeMinus4 = decIncomeMinus4
        mdecExpense = decExpense
        mdecExpenseMinus1 = decExpenseMinus1
        mdecExpenseMinus2 = decExpenseMinus2
        mdecExpenseMinus3 = decExpenseMinus3
        mdecExpenseMinus4 = decExpenseMinus4
        mdecRatio = decRatio
        mdecRatioMinus1 = decRatioMinus1
        mdecRatioMinus2 = decRatioMinus2
        mdecRatioMinus3 = decRatioMinus3
        mdecRatioMinus4 = decRatioMinus4
        mstrGridHeader = strGridHeader
        mintTotalYears = intTotalYears
    End Sub

    ''' <summary>
    ''' For header rows and rows filled property by property: amounts start at 0, strings at Nothing
    ''' and TotalYears at 0 until set.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Values follow declaration order from Category = 0, so Expense is 2, Income 7, Ratio 12,
    ''' GridHeader 17 and TotalYears 18. Inserting or moving a member shifts every index after it.
    ''' </summary>
    Enum enmCols
        Category = 0
        Colour
        Expense
        ExpenseMinus1
        ExpenseMinus2
        ExpenseMinus3
        ExpenseMinus4
        Income
        IncomeMinus1
        IncomeMinus2
        IncomeMinus3
        IncomeMinus4
        Ratio
        RatioMinus1
        RatioMinus2
        RatioMinus3
        RatioMinus4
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

    Public Property Income As Decimal
        Get
            Return mdecIncome
        End Get
        Set(value As Decimal)
            mdecIncome = value
        End Set
    End Property

    Public Property IncomeMinus1 As Decimal
        Get
            Return mdecIncomeMinus1
        End Get
        Set(value As Decimal)
            mdecIncomeMinus1 = value
        End Set
    End Property

    Public Property IncomeMinus2 As Decimal
        Get
            Return mdecIncomeMinus2
        End Get
        Set(value As Decimal)
            mdecIncomeMinus2 = value
        End Set
    End Property

    Public Property IncomeMinus3 As Decimal
        Get
            Return mdecIncomeMinus3
        End Get
        Set(value As Decimal)
            mdecIncomeMinus3 = value
        End Set
    End Property

    Public Property IncomeMinus4 As Decimal
        Get
            Return mdecIncomeMinus4
        End Get
        Set(value As Decimal)
            mdecIncomeMinus4 = value
        End Set
    End Property

    Public Property Ratio As Decimal
        Get
            Return mdecRatio
        End Get
        Set(value As Decimal)
            mdecRatio = value
        End Set
    End Property

    Public Property RatioMinus1 As Decimal
        Get
            Return mdecRatioMinus1
        End Get
        Set(value As Decimal)
            mdecRatioMinus1 = value
        End Set
    End Property

    Public Property RatioMinus2 As Decimal
        Get
            Return mdecRatioMinus2
        End Get
        Set(value As Decimal)
            mdecRatioMinus2 = value
        End Set
    End Property

    Public Property RatioMinus3 As Decimal
        Get
            Return mdecRatioMinus3
        End Get
        Set(value As Decimal)
            mdecRatioMinus3 = value
        End Set
    End Property

    Public Property RatioMinus4 As Decimal
        Get
            Return mdecRatioMinus4
        End Get
        Set(value As Decimal)
            mdecRatioMinus4 = value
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
