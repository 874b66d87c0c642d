''' <summary>
''' Holds one row of a financial-ratio benchmarking grid: the ratio's identifying and descriptive
''' text, plus its numerator, denominator and ratio value for the current year and for four
''' earlier-year slots named Minus1 to Minus4. enmCols numbers those values 0 to 22 in the same
''' order as the fields. The shared MapBalancesToFinancialRatio fills one earlier-year slot of an
''' entry already held in a dictionary keyed by an integer ratio number, so entries must be created
''' and added before it is called. The current-year values are set only through the properties.
''' </summary>
Public Class clsLinqBenchmarking_FR
    Private mintRatioID As Integer
    Private mstrRatioName As String
    ''' <summary>
    ''' The descriptive text fields carry no figures and are set only through their properties,
    ''' since the only constructor takes no arguments.
    ''' </summary>
    Private mstrRatioCategory As String
    Private mstrRatioDescription As String
    Private mstrNumeratorDescription As String
    Private mstrDenominatorDescription As String

    ''' <summary>
    ''' Current-year numerator; the four Minus fields hold the same figure for earlier-year slots 1
    ''' to 4, which MapBalancesToFinancialRatio writes by year number.
    ''' </summary>
    Private mdecNumerator As Decimal
    Private mdecNumeratorMinus1 As Decimal
    Private mdecNumeratorMinus2 As Decimal
    Private mdecNumeratorMinus3 As Decimal
    Private mdecNumeratorMinus4 As Decimal

    ''' <summary>
    ''' Current-year denominator; each Minus field pairs with the numerator slot of the same number.
    ''' </summary>
    Private mdecDenominator As Decimal
    Private mdecDenominatorMinus1 As Decimal
    Private mdecDenominatorMinus2 As Decimal
    Private mdecDenominatorMinus3 As Decimal
    Private mdecDenominatorMinus4 As Decimal

    ''' <summary>
    ''' The ratio is stored as given and never computed here from numerator and denominator. For
    ''' example, numerator 50 and denominator 200 sit beside whatever ratio the caller passes, since
    ''' nothing in this class checks that the three agree.
    ''' </summary>
    Private mdecRatio As Decimal
    Private mdecRatioMinus1 As Decimal
    Private mdecRatioMinus2 As Decimal
    Private mdecRatioMinus3 As Decimal
    Private mdecRatioMinus4 As Decimal

    Private mstrGridHeader As String                 'for grid header rows only
    Private mintTotalYears As Integer                'hidden column is used to sort GridHeader in descending order when multile years on report

    ''' <summary>
    ''' Leaves every Decimal at 0 and every String at Nothing, so year slots that are never assigned
    ''' read as zero.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Values run in declaration order: Numerator is 6, Denominator 11, Ratio 16, GridHeader 21 and
    ''' TotalYears 22, so inserting a member shifts every later number.
    ''' </summary>
    Enum enmCols
        RatioID = 0
        RatioName
        RatioCategory
        RatioDescription
        NumeratorDescription
        DenominatorDescription

        Numerator
        NumeratorMinus1
        NumeratorMinus2
        NumeratorMinus3
        NumeratorMinus4

        Denominator
        DenominatorMinus1
        DenominatorMinus2
        DenominatorMinus3
        DenominatorMinus4

        Ratio
        RatioMinus1
        RatioMinus2
        RatioMinus3
        RatioMinus4

        GridHeader
        TotalYears
    End Enum

    ''' <summary>
    ''' Writes one earlier year's denominator, numerator and ratio into the existing entry for
    ''' intRatio. Because the entry is a class instance, changing it through Item changes the object
    ''' held in the dictionary. Item throws KeyNotFoundException when intRatio has no entry.
    ''' </summary>
    Friend Shared Sub MapBalancesToFinancialRatio(ByVal intYearNum As Integer, ByVal intRatio As Integer, ByRef dicFRSummary As Dictionary(Of Integer, clsLinqBenchmarking_FR), ByVal decDenominator As Decimal, ByVal decNumerator As Decimal, ByVal decRatio As Decimal)
        ' Year numbers 1 to 4 pick the Minus1 to Minus4 slots; any other value, including 0,
        ' matches no case and changes nothing. For example, intYearNum 2 and intRatio 7 set
        ' DenominatorMinus2, NumeratorMinus2 and RatioMinus2 of entry 7.
        Select Case intYearNum
            Case 1
                ' Each assignment looks the entry up again by key, and all three reach the same
                ' object.
                dicFRSummary.Item(intRatio).DenominatorMinus1 = decDenominator
                dicFRSummary.Item(intRatio).NumeratorMinus1 = decNumerator
                dicFRSummary.Item(intRatio).RatioMinus1 = decRatio

            Case 2
                dicFRSummary.Item(intRatio).DenominatorMinus2 = decDenominator
                dicFRSummary.Item(intRatio).NumeratorMinus2 = decNumerator
                dicFRSummary.Item(intRatio).RatioMinus2 = decRatio

            Case 3
                dicFRSummary.Item(intRatio).DenominatorMinus3 = decDenominator
                dicFRSummary.Item(intRatio).NumeratorMinus3 = decNumerator
                dicFRSummary.Item(intRatio).RatioMinus3 = decRatio

            Case 4
                dicFRSummary.Item(intRatio).DenominatorMinus4 = decDenominator
                dicFRSummary.Item(intRatio).NumeratorMinus4 = decNumerator
                dicFRSummary.Item(intRatio).RatioMinus4 = decRatio

        End Select
    End Sub

    'standard properties-----------------------------------------------------------------------------------------------------------------
    Public Property RatioID As Integer
        Get
            Return mintRatioID
        End Get
        Set(value As Integer)
            mintRatioID = value
        End Set
    End Property

    Public Property RatioName() As String
        Get
            Return mstrRatioName
        End Get
        Set(value As String)
            mstrRatioName = value
        End Set
    End Property

    Public Property RatioCategory() As String
        Get
            Return mstrRatioCategory
        End Get
        Set(value As String)
            mstrRatioCategory = value
        End Set
    End Property

    Public Property RatioDescription() As String
        Get
            Return mstrRatioDescription
        End Get
        Set(value As String)
            mstrRatioDescription = value
        End Set
    End Property

    Public Property NumeratorDescription() As String
        Get
            Return mstrNumeratorDescription
        End Get
        Set(value As String)
            mstrNumeratorDescription = value
        End Set
    End Property

    Public Property DenominatorDescription() As String
        Get
            Return mstrDenominatorDescription
        End Get
        Set(value As String)
            mstrDenominatorDescription = value
        End Set
    End Property

    Public Property Numerator As Decimal
        Get
            Return mdecNumerator
        End Get
        Set(value As Decimal)
            mdecNumerator = value
        End Set
    End Property

    Public Property NumeratorMinus1 As Decimal
        Get
            Return mdecNumeratorMinus1
        End Get
        Set(value As Decimal)
            mdecNumeratorMinus1 = value
        End Set
    End Property

    Public Property NumeratorMinus2 As Decimal
        Get
            Return mdecNumeratorMinus2
        End Get
        Set(value As Decimal)
            mdecNumeratorMinus2 = value
        End Set
    End Property

    Public Property NumeratorMinus3 As Decimal
        Get
            Return mdecNumeratorMinus3
        End Get
        Set(value As Decimal)
            mdecNumeratorMinus3 = value
        End Set
    End Property

    Public Property NumeratorMinus4 As Decimal
        Get
            Return mdecNumeratorMinus4
        End Get
        Set(value As Decimal)
            mdecNumeratorMinus4 = value
        End Set
    End Property

    Public Property Denominator As Decimal
        Get
            Return mdecDenominator
        End Get
        Set(value As Decimal)
            mdecDenominator = value
        End Set
    End Property

    Public Property DenominatorMinus1 As Decimal
        Get
            Return mdecDenominatorMinus1
        End Get
        Set(value As Decimal)
            mdecDenominatorMinus1 = value
        End Set
    End Property

    Public Property DenominatorMinus2 As Decimal
        Get
            Return mdecDenominatorMinus2
        End Get
        Set(value As Decimal)
            mdecDenominatorMinus2 = value
        End Set
    End Property

    Public Property DenominatorMinus3 As Decimal
        Get
            Return mdecDenominatorMinus3
        End Get
        Set(value As Decimal)
            mdecDenominatorMinus3 = value
        End Set
    End Property

    Public Property DenominatorMinus4 As Decimal
        Get
            Return mdecDenominatorMinus4
        End Get
        Set(value As Decimal)
            mdecDenominatorMinus4 = value
        End Set
    End Property

    ''' <summary>
    ''' Plain storage like the other properties; setting it does not touch Numerator or Denominator.
    ''' </summary>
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
