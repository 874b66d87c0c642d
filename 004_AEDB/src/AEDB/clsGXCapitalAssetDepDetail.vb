Namespace AEDB
''' <summary>
''' Holds one year's figures as six pairs, each an amount and a balance, such as UD with UDBalance
''' and SL with SLBalance. Every value is stored exactly as set, with no rounding or check. No
''' balance is derived from its amount, so the caller must set both of each pair.
''' </summary>
Friend Class clsGXCapitalAssetDepDetail

	''' <summary>
	''' The fields are Protected, so a derived class can write them directly and bypass the
	''' properties, and each Decimal starts at 0.
	''' </summary>
	Protected miYear As Integer
	Protected mdUD As Decimal
	Protected mdUDBalance As Decimal
	Protected mdSL As Decimal
	Protected mdSLBalance As Decimal
	Protected mdDB As Decimal
	Protected mdDBBalance As Decimal
	Protected mdDDB As Decimal
	Protected mdDDBBalance As Decimal
	Protected mdSOYD As Decimal
	Protected mdSOYDBalance As Decimal
	Protected mdCCAU As Decimal
	Protected mdCCAUBalance As Decimal
	Protected mdCCAM As Decimal
	Protected mdCCAMBalance As Decimal

    ''' <summary>
    ''' Year is not checked against any range, and an unset Year reads as 0.
    ''' </summary>
    Public Property Year() As Integer
        Set(ByVal Value As Integer)
            miYear = Value
        End Set
        Get
            Return miYear
        End Get
    End Property

    ''' <summary>
    ''' Setting UD does not touch UDBalance: with UD 100 and UDBalance 900 set, changing UD to 150
    ''' still leaves UDBalance at 900.
    ''' </summary>
    Public Property UD() As Decimal
        Set(ByVal Value As Decimal)
            mdUD = Value
        End Set
        Get
            Return mdUD
        End Get
    End Property

    Public Property UDBalance() As Decimal
        Set(ByVal Value As Decimal)
            mdUDBalance = Value
        End Set
        Get
            Return mdUDBalance
        End Get
    End Property

    ''' <summary>
    ''' SL is stored apart from DB, DDB and SOYD, and none of those amounts is computed from another
    ''' here.
    ''' </summary>
    Public Property SL() As Decimal
        Set(ByVal Value As Decimal)
            mdSL = Value
        End Set
        Get
            Return mdSL
        End Get
    End Property

    Public Property SLBalance() As Decimal
        Set(ByVal Value As Decimal)
            mdSLBalance = Value
        End Set
        Get
            Return mdSLBalance
        End Get
    End Property

    Public Property DB() As Decimal
        Set(ByVal Value As Decimal)
            mdDB = Value
        End Set
        Get
            Return mdDB
        End Get
    End Property

    ''' <summary>
    ''' A negative or zero balance is accepted as is, since the setter makes no comparison.
    ''' </summary>
    Public Property DBBalance() As Decimal
        Set(ByVal Value As Decimal)
            mdDBBalance = Value
        End Set
        Get
            Return mdDBBalance
        End Get
    End Property

    Public Property DDB() As Decimal
        Set(ByVal Value As Decimal)
            mdDDB = Value
        End Set
        Get
            Return mdDDB
        End Get
    End Property

    ''' <summary>
    ''' DDBBalance has no link to DBBalance even though the names share a stem, so each must be set
    ''' on its own.
    ''' </summary>
    Public Property DDBBalance() As Decimal
        Set(ByVal Value As Decimal)
            mdDDBBalance = Value
        End Set
        Get
            Return mdDDBBalance
        End Get
    End Property

    Public Property SOYD() As Decimal
        Set(ByVal Value As Decimal)
            mdSOYD = Value
        End Set
        Get
            Return mdSOYD
        End Get
    End Property

    ''' <summary>
    ''' Reading SOYDBalance before it is set returns 0, which a caller cannot tell apart from a real
    ''' zero balance.
    ''' </summary>
    Public Property SOYDBalance() As Decimal
        Set(ByVal Value As Decimal)
            mdSOYDBalance = Value
        End Set
        Get
            Return mdSOYDBalance
        End Get
    End Property

    ''' <summary>
    ''' CCAU and CCAM are separate pairs, so a caller who wants both together must add them: with
    ''' CCAU 300 and CCAM 200, the sum of 500 is stored nowhere in this class.
    ''' </summary>
    Public Property CCAU() As Decimal
        Set(ByVal Value As Decimal)
            mdCCAU = Value
        End Set
        Get
            Return mdCCAU
        End Get
    End Property

    Public Property CCAUBalance() As Decimal
        Set(ByVal Value As Decimal)
            mdCCAUBalance = Value
        End Set
        Get
            Return mdCCAUBalance
        End Get
    End Property

    ''' <summary>
    ''' Like every amount here, CCAM is not rounded, so a value with many decimal places reads back
    ''' unchanged.
    ''' </summary>
    Public Property CCAM() As Decimal
        Set(ByVal Value As Decimal)
            mdCCAM = Value
        End Set
        Get
            Return mdCCAM
        End Get
    End Property

    ''' <summary>
    ''' Each setter overwrites the previous value outright, so no earlier figure for the year is
    ''' kept.
    ''' </summary>
    Public Property CCAMBalance() As Decimal
        Set(ByVal Value As Decimal)
            mdCCAMBalance = Value
        End Set
        Get
            Return mdCCAMBalance
        End Get
    End Property

End Class

End Namespace
