''' <summary>
''' Holds one point of a five-year income or expense chart: a period's start and end dates, a
''' current-year date, and five amounts exposed as Present and Historical1 to Historical4. The
''' amounts are kept in fields named Year1 to Year5. Present maps to mdecYear1 and each HistoricalN
''' maps to the field one number higher.
''' </summary>
Public Class clsLinqIncExp5YearChart

    Private mdteCurrentYear As Date
    Private mintPeriod As Integer
    Private mdecYear1 As Decimal
    Private mdecYear2 As Decimal
    Private mdecYear3 As Decimal
    Private mdecYear4 As Decimal
    Private mdecYear5 As Decimal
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
            ' Returns the abbreviated month name of StartDate, so a point starting in March reads
            ' as "Mar" under an English culture. EndDate and CurrentYear do not affect it, and an
            ' unset StartDate gives January.
            Return MonthName(mdteStartDate.Month, True)
        End Get
    End Property
    Public Property Present() As Decimal
        Get
            Return mdecYear1
        End Get
        Set(ByVal value As Decimal)
            mdecYear1 = value
        End Set
    End Property
    ''' <summary>
    ''' Historical1 reads and writes mdecYear2, one field past its own number, and the chain ends
    ''' with Historical4 on mdecYear5.
    ''' </summary>
    Public Property Historical1() As Decimal
        Get
            Return mdecYear2
        End Get
        Set(ByVal value As Decimal)
            mdecYear2 = value
        End Set
    End Property
    Public Property Historical2() As Decimal
        Get
            Return mdecYear3
        End Get
        Set(ByVal value As Decimal)
            mdecYear3 = value
        End Set
    End Property
    Public Property Historical3() As Decimal
        Get
            Return mdecYear4
        End Get
        Set(ByVal value As Decimal)
            mdecYear4 = value
        End Set
    End Property
    Public Property Historical4() As Decimal
        Get
            Return mdecYear5
        End Get
        Set(ByVal value As Decimal)
            mdecYear5 = value
        End Set
    End Property
End Class
