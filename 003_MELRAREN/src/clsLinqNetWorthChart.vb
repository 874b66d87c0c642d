''' <summary>
''' Holds net-worth chart figures for up to five years in one object: assets, liabilities and net
''' worth for the report year, and the same three for each of four earlier years. It also stores a
''' report date and a five-year start date. MergeYear copies a single-year object's current figures
''' into the slot chosen by a year difference. GetSingleYear does the reverse, building a new
''' single-year object from one slot. A difference of 0 means the report year and 1 to 4 mean
''' earlier years. NetWorth values are stored as given, not computed from assets and liabilities.
''' </summary>
Friend Class clsLinqNetWorthChart

    ''' <summary>
    ''' Column indices follow declaration order. The current figures sit at 1 to 3, and the
    ''' earlier-year assets, liabilities and net worth come next at 4 to 15, grouped by kind.
    ''' FiveYearStartDate comes last at 16.
    ''' </summary>
    Public Enum enmCols
        ReportDate = 0
        Assets = 1
        Liabilities = 2
        NetWorth = 3
        AssetsMinus1 = 4
        AssetsMinus2 = 5
        AssetsMinus3 = 6
        AssetsMinus4 = 7
        LiabilitiesMinus1 = 8
        LiabilitiesMinus2 = 9
        LiabilitiesMinus3 = 10
        LiabilitiesMinus4 = 11
        NetWorthMinus1 = 12
        NetWorthMinus2 = 13
        NetWorthMinus3 = 14
        NetWorthMinus4 = 15
        FiveYearStartDate = 16
    End Enum

    Private mdteReportDate As Date
    Public Property ReportDate() As Date
        Get
            Return mdteReportDate
        End Get
        Set(ByVal value As Date)
            mdteReportDate = value
        End Set
    End Property

    Private mdecAssets As Decimal
    Public Property Assets() As Decimal
        Get
            Return mdecAssets
        End Get
        Set(ByVal value As Decimal)
            mdecAssets = value
        End Set
    End Property

    Private mdecLiabilities As Decimal
    Public Property Liabilities() As Decimal
        Get
            Return mdecLiabilities
        End Get
        Set(ByVal value As Decimal)
            mdecLiabilities = value
        End Set
    End Property

    Private mdecNetWorth As Decimal
    Public Property NetWorth() As Decimal
        Get
            Return mdecNetWorth
        End Get
        Set(ByVal value As Decimal)
            mdecNetWorth = value
        End Set
    End Property

    ''' <summary>
    ''' Filled by MergeYear with intYearDiff 1 and read by GetSingleYear(1). The Minus2 to Minus4
    ''' fields follow the same numbering.
    ''' </summary>
    Private mdecAssetsMinus1 As Decimal
    Public Property AssetsMinus1() As Decimal
        Get
            Return mdecAssetsMinus1
        End Get
        Set(ByVal value As Decimal)
            mdecAssetsMinus1 = value
        End Set
    End Property

    Private mdecAssetsMinus2 As Decimal
    Public Property AssetsMinus2() As Decimal
        Get
            Return mdecAssetsMinus2
        End Get
        Set(ByVal value As Decimal)
            mdecAssetsMinus2 = value
        End Set
    End Property

    Private mdecAssetsMinus3 As Decimal
    Public Property AssetsMinus3() As Decimal
        Get
            Return mdecAssetsMinus3
        End Get
        Set(ByVal value As Decimal)
            mdecAssetsMinus3 = value
        End Set
    End Property

    Private mdecAssetsMinus4 As Decimal
    Public Property AssetsMinus4() As Decimal
        Get
            Return mdecAssetsMinus4
        End Get
        Set(ByVal value As Decimal)
            mdecAssetsMinus4 = value
        End Set
    End Property

    Private mdecLiabilitiesMinus1 As Decimal
    Public Property LiabilitiesMinus1() As Decimal
        Get
            Return mdecLiabilitiesMinus1
        End Get
        Set(ByVal value As Decimal)
            mdecLiabilitiesMinus1 = value
        End Set
    End Property

    Private mdecLiabilitiesMinus2 As Decimal
    Public Property LiabilitiesMinus2() As Decimal
        Get
            Return mdecLiabilitiesMinus2
        End Get
        Set(ByVal value As Decimal)
            mdecLiabilitiesMinus2 = value
        End Set
    End Property

    Private mdecLiabilitiesMinus3 As Decimal
    Public Property LiabilitiesMinus3() As Decimal
        Get
            Return mdecLiabilitiesMinus3
        End Get
        Set(ByVal value As Decimal)
            mdecLiabilitiesMinus3 = value
        End Set
    End Property

    Private mdecLiabilitiesMinus4 As Decimal
    Public Property LiabilitiesMinus4() As Decimal
        Get
            Return mdecLiabilitiesMinus4
        End Get
        Set(ByVal value As Decimal)
            mdecLiabilitiesMinus4 = value
        End Set
    End Property

    Private mdecNetWorthMinus1 As Decimal
    Public Property NetWorthMinus1() As Decimal
        Get
            Return mdecNetWorthMinus1
        End Get
        Set(ByVal value As Decimal)
            mdecNetWorthMinus1 = value
        End Set
    End Property

    Private mdecNetWorthMinus2 As Decimal
    Public Property NetWorthMinus2() As Decimal
        Get
            Return mdecNetWorthMinus2
        End Get
        Set(ByVal value As Decimal)
            mdecNetWorthMinus2 = value
        End Set
    End Property

    Private mdecNetWorthMinus3 As Decimal
    Public Property NetWorthMinus3() As Decimal
        Get
            Return mdecNetWorthMinus3
        End Get
        Set(ByVal value As Decimal)
            mdecNetWorthMinus3 = value
        End Set
    End Property

    Private mdecNetWorthMinus4 As Decimal
    Public Property NetWorthMinus4() As Decimal
        Get
            Return mdecNetWorthMinus4
        End Get
        Set(ByVal value As Decimal)
            mdecNetWorthMinus4 = value
        End Set
    End Property

    ''' <summary>
    ''' Neither MergeYear nor GetSingleYear reads or writes this date, so it keeps whatever was
    ''' assigned directly.
    ''' </summary>
    Private mdtmFiveYearStartDate As Date
    Public Property FiveYearStartDate() As Date
        Get
            Return mdtmFiveYearStartDate
        End Get
        Set(ByVal value As Date)
            mdtmFiveYearStartDate = value
        End Set
    End Property

    ''' <summary>
    ''' Reads only obj's Assets, Liabilities and NetWorth, whatever year obj describes. obj's
    ''' earlier-year fields and ReportDate are ignored, and this object's ReportDate is not touched.
    ''' For example, MergeYear(2, obj) with obj.Assets at 500000 sets AssetsMinus2 to 500000,
    ''' replacing any value already there. An intYearDiff outside 0 to 4 matches no Case and changes
    ''' nothing, with no error.
    ''' </summary>
    Friend Sub MergeYear(ByVal intYearDiff As Integer, obj As clsLinqNetWorthChart)
        'Merge single year object with Five year object
        With obj
            Select Case intYearDiff
                ' Difference 0 writes the current-year fields, so merging here overwrites the
                ' five-year object's own report-year figures.
                Case 0
                    Me.Assets = .Assets
                    Me.Liabilities = .Liabilities
                    Me.NetWorth = .NetWorth
                Case 1
                    Me.AssetsMinus1 = .Assets
                    Me.LiabilitiesMinus1 = .Liabilities
                    Me.NetWorthMinus1 = .NetWorth
                Case 2
                    Me.AssetsMinus2 = .Assets
                    Me.LiabilitiesMinus2 = .Liabilities
                    Me.NetWorthMinus2 = .NetWorth
                Case 3
                    Me.AssetsMinus3 = .Assets
                    Me.LiabilitiesMinus3 = .Liabilities
                    Me.NetWorthMinus3 = .NetWorth
                Case 4
                    Me.AssetsMinus4 = .Assets
                    Me.LiabilitiesMinus4 = .Liabilities
                    Me.NetWorthMinus4 = .NetWorth
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Builds a fresh object and moves one slot's three values into its current-year fields. Its
    ''' earlier-year fields and FiveYearStartDate stay at their defaults. After MergeYear(3, x),
    ''' GetSingleYear(3) returns an object whose Assets, Liabilities and NetWorth equal x's. An
    ''' intYearDiff outside 0 to 4 yields an object with zero amounts but with the report date still
    ''' set.
    ''' </summary>
    Friend Function GetSingleYear(ByVal intYearDiff As Integer) As clsLinqNetWorthChart
        'Set Single Year Object with a given Year from Five year object

        Dim objSingle As New clsLinqNetWorthChart

        With objSingle
            Select Case intYearDiff
                Case 0
                    .Assets = Me.Assets
                    .Liabilities = Me.Liabilities
                    .NetWorth = Me.NetWorth
                Case 1
                    .Assets = Me.AssetsMinus1
                    .Liabilities = Me.LiabilitiesMinus1
                    .NetWorth = Me.NetWorthMinus1
                Case 2
                    .Assets = Me.AssetsMinus2
                    .Liabilities = Me.LiabilitiesMinus2
                    .NetWorth = Me.NetWorthMinus2
                Case 3
                    .Assets = Me.AssetsMinus3
                    .Liabilities = Me.LiabilitiesMinus3
                    .NetWorth = Me.NetWorthMinus3
                Case 4
                    .Assets = Me.AssetsMinus4
                    .Liabilities = Me.LiabilitiesMinus4
                    .NetWorth = Me.NetWorthMinus4
            End Select
            ' Sits outside the Select, so it runs for every intYearDiff. Each object returned here
            ' therefore carries the five-year object's ReportDate, not a date shifted back by the
            ' year difference.
            .ReportDate = Me.ReportDate
        End With

        Return objSingle

    End Function

End Class
