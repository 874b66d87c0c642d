''' <summary>
''' Holds one row of twenty values, a class number followed by nineteen Decimal amounts and a rate,
''' which other code fills and reads column by column through the Col01 to Col20 properties. Each
''' property only stores and returns its backing field, so no column is derived from another here;
''' whoever sets the subtotal, base amount, claim or closing balance must compute them first and
''' keep them consistent. A new instance starts with every Decimal at zero and the class number as
''' Nothing, so unset columns read as zero instead of failing.
''' </summary>
Public Class clsGXCCADepreciation

	''' <summary>
	''' Kept as a String rather than a number, so any class label text is accepted and no range
	''' check applies.
	''' </summary>
	Private _Col01_ClassNumber As String
	Private _Col02_BeginningBalance As Decimal
	Private _Col03_Purchases As Decimal
	Private _Col04_PurchasesDIEP As Decimal
	Private _Col05_Disposals As Decimal
	Private _Col06_DispositionsDIEP As Decimal
	Private _Col07_SubTotal As Decimal
	Private _Col08_UCCDIEP As Decimal
	Private _Col09_ImmediateExpensing As Decimal
	Private _Col10_AdditionsOnRemainder As Decimal
	Private _Col11_PurchasesAIIP As Decimal
	Private _Col12_RemainingUCC As Decimal
	Private _Col13_SalesToReduceAIIP As Decimal
	Private _Col14_CostAIIPPurchases As Decimal
	Private _Col15_AdjustmentAIIP As Decimal
	Private _Col16_HalfOff As Decimal
	Private _Col17_BaseAmount As Decimal
	''' <summary>
	''' Stored as a plain Decimal with no scaling or rounding; whether it is a fraction or a whole
	''' percentage is decided by the code that fills and uses it.
	''' </summary>
	Private _Col18_RateCCA As Decimal
	Private _Col19_ClaimCCA As Decimal
	Private _Col20_UCCEndOfYear As Decimal

    ''' <summary>
    ''' The two-digit prefix on this and each following property matches its backing field and gives
    ''' the column position, so Col01 through Col20 can be read or written in a fixed order.
    ''' </summary>
    Public Property Col01_ClassNumber() As String
        Get
            Return _Col01_ClassNumber
        End Get
        Set(ByVal value As String)
            _Col01_ClassNumber = value
        End Set
    End Property

    Public Property Col02_BeginningBalance() As Decimal
        Get
            Return _Col02_BeginningBalance
        End Get
        Set(ByVal value As Decimal)
            _Col02_BeginningBalance = value
        End Set
    End Property

    Public Property Col03_Purchases() As Decimal
        Get
            Return _Col03_Purchases
        End Get
        Set(ByVal value As Decimal)
            _Col03_Purchases = value
        End Set
    End Property

    Public Property Col04_PurchasesDIEP() As Decimal
        Get
            Return _Col04_PurchasesDIEP
        End Get
        Set(ByVal value As Decimal)
            _Col04_PurchasesDIEP = value
        End Set
    End Property

    Public Property Col05_Disposals() As Decimal
        Get
            Return _Col05_Disposals
        End Get
        Set(ByVal value As Decimal)
            _Col05_Disposals = value
        End Set
    End Property

    Public Property Col06_DispositionsDIEP() As Decimal
        Get
            Return _Col06_DispositionsDIEP
        End Get
        Set(ByVal value As Decimal)
            _Col06_DispositionsDIEP = value
        End Set
    End Property

    ''' <summary>
    ''' Not recalculated when Col02 to Col06 change; it keeps whatever value was last assigned.
    ''' </summary>
    Public Property Col07_SubTotal() As Decimal
        Get
            Return _Col07_SubTotal
        End Get
        Set(ByVal value As Decimal)
            _Col07_SubTotal = value
        End Set
    End Property

    Public Property Col08_UCCDIEP() As Decimal
        Get
            Return _Col08_UCCDIEP
        End Get
        Set(ByVal value As Decimal)
            _Col08_UCCDIEP = value
        End Set
    End Property

    Public Property Col09_ImmediateExpensing() As Decimal
        Get
            Return _Col09_ImmediateExpensing
        End Get
        Set(ByVal value As Decimal)
            _Col09_ImmediateExpensing = value
        End Set
    End Property

    Public Property Col10_AdditionsOnRemainder() As Decimal
        Get
            Return _Col10_AdditionsOnRemainder
        End Get
        Set(ByVal value As Decimal)
            _Col10_AdditionsOnRemainder = value
        End Set
    End Property

    Public Property Col11_PurchasesAIIP() As Decimal
        Get
            Return _Col11_PurchasesAIIP
        End Get
        Set(ByVal value As Decimal)
            _Col11_PurchasesAIIP = value
        End Set
    End Property

    Public Property Col12_RemainingUCC() As Decimal
        Get
            Return _Col12_RemainingUCC
        End Get
        Set(ByVal value As Decimal)
            _Col12_RemainingUCC = value
        End Set
    End Property

    Public Property Col13_SalesToReduceAIIP() As Decimal
        Get
            Return _Col13_SalesToReduceAIIP
        End Get
        Set(ByVal value As Decimal)
            _Col13_SalesToReduceAIIP = value
        End Set
    End Property

    Public Property Col14_CostAIIPPurchases() As Decimal
        Get
            Return _Col14_CostAIIPPurchases
        End Get
        Set(ByVal value As Decimal)
            _Col14_CostAIIPPurchases = value
        End Set
    End Property

    Public Property Col15_AdjustmentAIIP() As Decimal
        Get
            Return _Col15_AdjustmentAIIP
        End Get
        Set(ByVal value As Decimal)
            _Col15_AdjustmentAIIP = value
        End Set
    End Property

    Public Property Col16_HalfOff() As Decimal
        Get
            Return _Col16_HalfOff
        End Get
        Set(ByVal value As Decimal)
            _Col16_HalfOff = value
        End Set
    End Property

    Public Property Col17_BaseAmount() As Decimal
        Get
            Return _Col17_BaseAmount
        End Get
        Set(ByVal value As Decimal)
            _Col17_BaseAmount = value
        End Set
    End Property

    Public Property Col18_RateCCA() As Decimal
        Get
            Return _Col18_RateCCA
        End Get
        Set(ByVal value As Decimal)
            _Col18_RateCCA = value
        End Set
    End Property

    ''' <summary>
    ''' Not capped against Col17 or multiplied by Col18 here, so any limit on the claim must be
    ''' applied before assignment.
    ''' </summary>
    Public Property Col19_ClaimCCA() As Decimal
        Get
            Return _Col19_ClaimCCA
        End Get
        Set(ByVal value As Decimal)
            _Col19_ClaimCCA = value
        End Set
    End Property

    ''' <summary>
    ''' Holds only what the caller assigns; it is not copied into Col02 of any other instance, so
    ''' carrying a closing value into the next row's opening value is the caller's job.
    ''' </summary>
    Public Property Col20_UCCEndOfYear() As Decimal
        Get
            Return _Col20_UCCEndOfYear
        End Get
        Set(ByVal value As Decimal)
            _Col20_UCCEndOfYear = value
        End Set
    End Property

End Class
