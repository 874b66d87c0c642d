' Holds the figures of one CCA depreciation line as six independent decimal read/write properties;
' nothing is computed or checked here, so whichever code fills it has to keep the figures
' consistent with each other.
Namespace AEDB
Class clsGXCCADepreciation
    ''' <summary>
    ''' All six fields start at zero, the Decimal default, until their properties are set.
    ''' </summary>
    Private mdecSubTotal As System.Decimal
    Private mdecHalfOff As System.Decimal
    Private mdecBaseAmount As System.Decimal
    Private mdecRateCCA As System.Decimal
    Private mdecClaimCCA As System.Decimal
    Private mdecUCCEndOfYear As System.Decimal

    Public Property SubTotal() As System.Decimal
        Get
            Return mdecSubTotal
        End Get
        Set(ByVal value As System.Decimal)
            mdecSubTotal = value
        End Set
    End Property
    Public Property HalfOff() As System.Decimal
        Get
            Return mdecHalfOff
        End Get
        Set(ByVal value As System.Decimal)
            mdecHalfOff = value
        End Set
    End Property
    ''' <summary>
    ''' Setting SubTotal or HalfOff does not update BaseAmount, and no property recalculates
    ''' ClaimCCA or UCCEndOfYear; each value is stored exactly as given.
    ''' </summary>
    Public Property BaseAmount() As System.Decimal
        Get
            Return mdecBaseAmount
        End Get
        Set(ByVal value As System.Decimal)
            mdecBaseAmount = value
        End Set
    End Property
    Public Property RateCCA() As System.Decimal
        Get
            Return mdecRateCCA
        End Get
        Set(ByVal value As System.Decimal)
            mdecRateCCA = value
        End Set
    End Property
    Public Property ClaimCCA() As System.Decimal
        Get
            Return mdecClaimCCA
        End Get
        Set(ByVal value As System.Decimal)
            mdecClaimCCA = value
        End Set
    End Property
    Public Property UCCEndOfYear() As System.Decimal
        Get
            Return mdecUCCEndOfYear
        End Get
        Set(ByVal value As System.Decimal)
            mdecUCCEndOfYear = value
        End Set
    End Property
End Class
End Namespace
