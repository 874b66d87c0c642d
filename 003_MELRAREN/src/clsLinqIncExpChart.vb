''' <summary>
''' Holds one period of an income and expense chart: start and end dates, a period number, and that
''' period's income and expense.
''' </summary>
Public Class clsLinqIncExpChart

    Private mintPeriod As Integer
    Private mdteStartDate As Date
    Private mdteEndDate As Date
    Private mdecIncome As Decimal
    Private mdecExpense As Decimal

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
    Public WriteOnly Property Period() As Integer
        Set(ByVal value As Integer)
            mintPeriod = value
        End Set
    End Property
    Public ReadOnly Property PeriodDate() As String
        Get
            ' The label comes from StartDate's month alone, abbreviated. Two periods starting in
            ' the same month of different years therefore get the same label.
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
End Class
