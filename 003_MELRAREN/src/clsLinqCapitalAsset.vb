''' <summary>
''' Carries one capital asset record: identifiers, purchase and sale data, tax amounts, book value,
''' class number, business-use split, gain or loss, possession and audit numbers. Every property
''' except InPossessionFormatted just stores and returns its field, so no money value is derived
''' from another here; BusinessPortion, PersonalPortion, GainOrLoss and NetBookValue hold whatever
''' the caller computed. PurchaseDate, SaleDate and both audit numbers are nullable, so each can be
''' left without a value and must be tested with HasValue before reading. InPossessionFormatted
''' turns the possession flag into display text through utlMsg.
''' </summary>
Friend Class clsLinqCapitalAsset

    Protected mstrCapitalAssetID As String
    ''' <summary>
    ''' Nullable; stays Nothing until a purchase date is assigned.
    ''' </summary>
    Protected mdtePurchaseDate As DateTime?
    Protected mstrDescription As String
    Protected mdecOriginalCost As Decimal
    ''' <summary>
    ''' Independent of OriginalCost; setting one does not change the other.
    ''' </summary>
    Protected mdecAdjustedCost As Decimal
    Protected mdteSaleDate As DateTime?
    ''' <summary>
    ''' Unlike SaleDate this is a plain Decimal, so a record with no sale reads zero here rather
    ''' than no value.
    ''' </summary>
    Protected mdecSaleAmount As Decimal
    Protected mdecGSTPaid As Decimal
    Protected mdecScreenPSTAmount As Decimal
    Protected mdecNetBookValue As Decimal
    Protected mstrCCAClassNumber As String
    ''' <summary>
    ''' Stored unscaled; whether 100 or 1 means full business use is up to the code that fills it,
    ''' and nothing checks it against BusinessPortion and PersonalPortion.
    ''' </summary>
    Protected mdecBusinessPercent As Decimal
    Protected mstrAssetID As String
    Protected mstrSerialNumber As String
    Protected mstrTransactionID As String
    Protected mstrTag As String
    ''' <summary>
    ''' These two flags are independent; nothing here stops both being True at once.
    ''' </summary>
    Protected mblnUseAcceleratedInvestmentIncentive As Boolean
    Protected mblnUseDesignatedImmediateExpensingProperties As Boolean
    Protected mdecBusinessPortion As Decimal
    Protected mdecPersonalPortion As Decimal
    ''' <summary>
    ''' Signed Decimal not computed from SaleAmount and AdjustedCost here, so it stays zero until
    ''' set.
    ''' </summary>
    Protected mdecGainOrLoss As Decimal
    Protected mblnInPossession As Boolean
    Protected mdecLastEnteredFairMarketValue As Decimal
    ''' <summary>
    ''' Nullable so a missing audit number stays distinct from zero.
    ''' </summary>
    Protected mintPurchaseAuditNumber As Integer?
    Protected mintSaleAuditNumber As Integer?
    Protected mstrNotes As String

    Public Property CapitalAssetID() As String
        Get
            Return mstrCapitalAssetID
        End Get
        Set(ByVal value As String)
            mstrCapitalAssetID = value
        End Set
    End Property

    Public Property PurchaseDate() As DateTime?
        Get
            Return mdtePurchaseDate
        End Get
        Set(ByVal value As DateTime?)
            mdtePurchaseDate = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal value As String)
            mstrDescription = value
        End Set
    End Property

    Public Property OriginalCost() As Decimal
        Get
            Return mdecOriginalCost
        End Get
        Set(ByVal value As Decimal)
            mdecOriginalCost = value
        End Set
    End Property

    Public Property AdjustedCost() As Decimal
        Get
            Return mdecAdjustedCost
        End Get
        Set(ByVal value As Decimal)
            mdecAdjustedCost = value
        End Set
    End Property

    Public Property SaleDate() As DateTime?
        Get
            Return mdteSaleDate
        End Get
        Set(ByVal value As DateTime?)
            mdteSaleDate = value
        End Set
    End Property

    Public Property SaleAmount() As Decimal
        Get
            Return mdecSaleAmount
        End Get
        Set(ByVal value As Decimal)
            mdecSaleAmount = value
        End Set
    End Property

    Public Property GSTPaid() As Decimal
        Get
            Return mdecGSTPaid
        End Get
        Set(ByVal value As Decimal)
            mdecGSTPaid = value
        End Set
    End Property

    Public Property ScreenPSTAmount() As Decimal
        Get
            Return mdecScreenPSTAmount
        End Get
        Set(ByVal value As Decimal)
            mdecScreenPSTAmount = value
        End Set
    End Property

    Public Property NetBookValue() As Decimal
        Get
            Return mdecNetBookValue
        End Get
        Set(ByVal value As Decimal)
            mdecNetBookValue = value
        End Set
    End Property

    Public Property CCAClassNumber() As String
        Get
            Return mstrCCAClassNumber
        End Get
        Set(ByVal value As String)
            mstrCCAClassNumber = value
        End Set
    End Property

    Public Property AssetID() As String
        Get
            Return mstrAssetID
        End Get
        Set(ByVal value As String)
            mstrAssetID = value
        End Set
    End Property

    Public Property BusinessPercent() As Decimal
        Get
            Return mdecBusinessPercent
        End Get
        Set(ByVal value As Decimal)
            mdecBusinessPercent = value
        End Set
    End Property

    Public Property SerialNumber() As String
        Get
            Return mstrSerialNumber
        End Get
        Set(ByVal value As String)
            mstrSerialNumber = value
        End Set
    End Property

    Public Property TransactionID() As String
        Get
            Return mstrTransactionID
        End Get
        Set(ByVal value As String)
            mstrTransactionID = value
        End Set
    End Property

    Public Property Tag() As String
        Get
            Return mstrTag
        End Get
        Set(ByVal value As String)
            mstrTag = value
        End Set
    End Property

    Public Property UseAcceleratedInvestmentIncentive() As Boolean
        Get
            Return mblnUseAcceleratedInvestmentIncentive
        End Get
        Set(ByVal value As Boolean)
            mblnUseAcceleratedInvestmentIncentive = value
        End Set
    End Property

    Public Property UseDesignatedImmediateExpensingProperties() As Boolean
        Get
            Return mblnUseDesignatedImmediateExpensingProperties
        End Get
        Set(ByVal value As Boolean)
            mblnUseDesignatedImmediateExpensingProperties = value
        End Set
    End Property

    Public Property BusinessPortion() As Decimal
        Get
            Return mdecBusinessPortion
        End Get
        Set(ByVal value As Decimal)
            mdecBusinessPortion = value
        End Set
    End Property

    Public Property PersonalPortion() As Decimal
        Get
            Return mdecPersonalPortion
        End Get
        Set(ByVal value As Decimal)
            mdecPersonalPortion = value
        End Set
    End Property

    Public Property GainOrLoss() As Decimal
        Get
            Return mdecGainOrLoss
        End Get
        Set(ByVal value As Decimal)
            mdecGainOrLoss = value
        End Set
    End Property

    Public Property InPossession() As Boolean
        Get
            Return mblnInPossession
        End Get
        Set(ByVal value As Boolean)
            mblnInPossession = value
        End Set
    End Property

    Public Property LastEnteredFairMarketValue() As Decimal
        Get
            Return mdecLastEnteredFairMarketValue
        End Get
        Set(ByVal value As Decimal)
            mdecLastEnteredFairMarketValue = value
        End Set
    End Property

    Public Property PurchaseAuditNumber() As Integer?
        Get
            Return mintPurchaseAuditNumber
        End Get
        Set(ByVal value As Integer?)
            mintPurchaseAuditNumber = value
        End Set
    End Property

    Public Property SaleAuditNumber() As Integer?
        Get
            Return mintSaleAuditNumber
        End Get
        Set(ByVal value As Integer?)
            mintSaleAuditNumber = value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return mstrNotes
        End Get
        Set(ByVal value As String)
            mstrNotes = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the field directly and fetches the text on every call, so the result always follows
    ''' the current flag and whatever utlMsg.GetString returns at that moment; there is no cached
    ''' string to refresh.
    ''' </summary>
    Public ReadOnly Property InPossessionFormatted() As String
        Get
            If mblnInPossession = True Then
                Return utlMsg.GetString(-47409236, "", "", "")
            Else
                Return utlMsg.GetString(126412010, "", "", "")
            End If
        End Get
    End Property

End Class
