''' <summary>
''' Holds one period of an income and expense chart measured against budget. It stores start, end
''' and current-year dates, actual income and expense, and their budgeted counterparts. PeriodDate
''' labels the period from its start month.
''' </summary>
Public Class clsLinqIncExpBudgetChart

    Private mdteCurrentYear As Date
    Private mintPeriod As Integer
    Private mdecIncome As Decimal
    Private mdecExpense As Decimal
    Private mdecBudgetIncome As Decimal
    Private mdecBudgetExpense As Decimal
    Private mdteStartDate As Date
    Private mdteEndDate As Date

    Public Property StartDate() As Date
        Get
            Return mdteStartDate
        End Get
        Set(ByVal value As Date)
            mdteStartDate = value
        End Set
    End Property
    Public Property EndDate() As Date
        Get
            Return mdteEndDate
        End Get
        Set(ByVal value As Date)
            mdteEndDate = value
        End Set
    End Property
    Public Property CurrentYear() As Date
        Get
            Return mdteCurrentYear
        End Get
        Set(ByVal value As Date)
            mdteCurrentYear = value
        End Set
    End Property
    Public WriteOnly Property Period() As Integer
        Set(ByVal value As Integer)
            mintPeriod = value
        End Set
    End Property
    Public ReadOnly Property PeriodDate() As String
        Get
            ' MonthName with True yields the abbreviated name of StartDate's month in the current
            ' culture, for example "Jun" for any June start date. EndDate plays no part.
            Return MonthName(mdteStartDate.Month, True)
        End Get
    End Property
    Public Property Income() As Decimal
        Get
            Return mdecIncome
        End Get
        Set(ByVal value As Decimal)
            mdecIncome = value
        End Set
    End Property
    Public Property Expense() As Decimal
        Get
            Return mdecExpense
        End Get
        Set(ByVal value As Decimal)
            mdecExpense = value
        End Set
    End Property
    ''' <summary>
    ''' Budget figures are stored alongside the actual ones, not derived from them, so each of the
    ''' four amounts is assigned separately.
    ''' </summary>
    Public Property BudgetIncome() As Decimal
        Get
            Return mdecBudgetIncome
        End Get
        Set(ByVal value As Decimal)
            mdecBudgetIncome = value
        End Set
    End Property
    Public Property BudgetExpense() As Decimal
        Get
            Return mdecBudgetExpense
        End Get
        Set(ByVal value As Decimal)
            mdecBudgetExpense = value
        End Set
    End Property
End Class
