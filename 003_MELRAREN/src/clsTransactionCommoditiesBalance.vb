''' <summary>
''' One transaction detail line with the commodity amounts or quantities recorded against it, as
''' read by prvTransactionCommoditiesBalance. Amount and Quantity are signed to the account's
''' default column by the provider; CommodityBalance is the sum of the commodity rows (0 when none).
''' </summary>
Friend Class clsTransactionCommoditiesBalance

    ''' <summary>
    ''' String fields start as String.Empty, so a line whose text was never set reads as empty
    ''' rather than Nothing. A setter given Nothing still stores Nothing, because no setter checks
    ''' its value.
    ''' </summary>
    Protected mstrTransactionID As String = String.Empty
    Protected mstrTransactionDetailID As String = String.Empty
    ''' <summary>
    ''' Left unset, this holds Date.MinValue, the default for a Date field.
    ''' </summary>
    Protected mdtmTransactionDate As Date
    ''' <summary>
    ''' Integer and Decimal fields start at zero until the reader sets them.
    ''' </summary>
    Protected mintAuditNumber As Integer
    Protected mstrReference As String = String.Empty
    Protected mstrDescription As String = String.Empty
    Protected mstrTransactionDetailType As String = String.Empty
    Protected mstrAccountID As String = String.Empty
    Protected mintAccountNumber As Integer
    Protected mstrColumn As String = String.Empty
    Protected mdecAmount As Decimal
    Protected mdecQuantity As Decimal
    Protected mstrQuantityLabel As String = String.Empty
    Protected mstrCommodityId As String = String.Empty
    ''' <summary>
    ''' Starting at zero matches the rule that a line with no commodity rows has a balance of 0.
    ''' </summary>
    Protected mdecCommodityBalance As Decimal

#Region " Properties "

    ''' <summary>
    ''' Each property reads and writes its Protected field directly, with no validation, trimming or
    ''' change notification. Subclasses can also reach the fields without going through these
    ''' setters.
    ''' </summary>
    Public Property TransactionID() As String
        Get
            Return mstrTransactionID
        End Get
        Set(ByVal Value As String)
            mstrTransactionID = Value
        End Set
    End Property

    Public Property TransactionDetailID() As String
        Get
            Return mstrTransactionDetailID
        End Get
        Set(ByVal Value As String)
            mstrTransactionDetailID = Value
        End Set
    End Property

    Public Property TransactionDate() As Date
        Get
            Return mdtmTransactionDate
        End Get
        Set(ByVal Value As Date)
            mdtmTransactionDate = Value
        End Set
    End Property

    Public Property AuditNumber() As Integer
        Get
            Return mintAuditNumber
        End Get
        Set(ByVal Value As Integer)
            mintAuditNumber = Value
        End Set
    End Property

    Public Property Reference() As String
        Get
            Return mstrReference
        End Get
        Set(ByVal Value As String)
            mstrReference = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal Value As String)
            mstrDescription = Value
        End Set
    End Property

    Public Property TransactionDetailType() As String
        Get
            Return mstrTransactionDetailType
        End Get
        Set(ByVal Value As String)
            mstrTransactionDetailType = Value
        End Set
    End Property

    Public Property AccountID() As String
        Get
            Return mstrAccountID
        End Get
        Set(ByVal Value As String)
            mstrAccountID = Value
        End Set
    End Property

    Public Property AccountNumber() As Integer
        Get
            Return mintAccountNumber
        End Get
        Set(ByVal Value As Integer)
            mintAccountNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' "D" or "C", the column the detail line was posted to.
    ''' </summary>
    Public Property Column() As String
        Get
            Return mstrColumn
        End Get
        Set(ByVal Value As String)
            ' The setter accepts any string. Nothing in this class holds the value to "D" or "C".
            mstrColumn = Value
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return mdecAmount
        End Get
        Set(ByVal Value As Decimal)
            ' Stored as given. Any signing to the account's default column must already be applied
            ' before this is set.
            mdecAmount = Value
        End Set
    End Property

    Public Property Quantity() As Decimal
        Get
            Return mdecQuantity
        End Get
        Set(ByVal Value As Decimal)
            mdecQuantity = Value
        End Set
    End Property

    Public Property QuantityLabel() As String
        Get
            Return mstrQuantityLabel
        End Get
        Set(ByVal Value As String)
            mstrQuantityLabel = Value
        End Set
    End Property

    ''' <summary>
    ''' The commodity of a production line; empty for expense lines.
    ''' </summary>
    Public Property CommodityId() As String
        Get
            Return mstrCommodityId
        End Get
        Set(ByVal Value As String)
            ' Stored as given. Nothing here checks this value against TransactionDetailType, so an
            ' expense line stays empty only if the reader leaves it unset.
            mstrCommodityId = Value
        End Set
    End Property

    ''' <summary>
    ''' Expense lines: the amount already split over commodities. Production lines: the quantity
    ''' recorded for the commodity.
    ''' </summary>
    Public Property CommodityBalance() As Decimal
        Get
            Return mdecCommodityBalance
        End Get
        Set(ByVal Value As Decimal)
            ' Nothing in this class derives this value from Amount or Quantity. It changes only
            ' when a caller sets it, so it must be assigned after the commodity rows are summed.
            mdecCommodityBalance = Value
        End Set
    End Property

#End Region

End Class
