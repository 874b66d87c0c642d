''' <summary>
''' Carries one inventory ledger row: account identity, a transaction reference and description, the
''' change in quantity and balance, the resulting end quantity and balance, a quantity label and an
''' average unit value. Every value is kept in a Protected field behind a pass-through property that
''' performs no checks or calculation. TransactionDate and AuditNumber are nullable, so a row can
''' leave them as Nothing rather than holding a placeholder. enmCols numbers the columns from 0 in
''' the same order as the fields.
''' </summary>
Friend Class clsLinqInventory

    Protected mstrAccountID As String
    ''' <summary>
    ''' Integer, unlike the string AccountID, so it defaults to 0 when never set.
    ''' </summary>
    Protected mintAccountNumber As Integer
    Protected mstrAccountDescription As String
    Protected mstrTransactionID As String
    Protected mstrTransactionDetailID As String
    ''' <summary>
    ''' Nullable, so an unset date stays Nothing; read .HasValue before .Value, which throws when
    ''' empty.
    ''' </summary>
    Protected mdteTransactionDate As Date?
    Protected mstrDescription As String
    Protected mdecChgQty As Decimal
    ''' <summary>
    ''' Change and end figures are independent fields; EndQty and EndBal are not computed from
    ''' ChgQty and ChgBal here.
    ''' </summary>
    Protected mdecChgBal As Decimal
    Protected mdecEndQty As Decimal
    Protected mdecEndBal As Decimal
    ''' <summary>
    ''' Nullable like TransactionDate, so a missing audit number is Nothing rather than 0.
    ''' </summary>
    Protected mintAuditNumber As Integer?
    Protected mstrQuantityLabel As String
    Protected mdecAverageUnitValue As Decimal

    ''' <summary>
    ''' AccountID is 0 and AverageUnitValue is 13; the blank line before ChgQty does not affect
    ''' numbering, so ChgQty is 7.
    ''' </summary>
    Enum enmCols
        AccountID = 0
        AccountNumber
        AccountDescription
        TransactionID
        TransactionDetailID
        TransactionDate
        Description

        ChgQty
        ChgBal
        EndQty
        EndBal
        AuditNumber
        QuantityLabel
        AverageUnitValue
    End Enum

    Public Property AccountID() As String
        Get
            Return (mstrAccountID)
        End Get
        Set(ByVal Value As String)
            mstrAccountID = Value
        End Set
    End Property

    Public Property AccountNumber() As Integer
        Get
            Return (mintAccountNumber)
        End Get
        Set(ByVal Value As Integer)
            mintAccountNumber = Value
        End Set
    End Property

    Public Property AccountDescription() As String
        Get
            Return (mstrAccountDescription)
        End Get
        Set(ByVal Value As String)
            mstrAccountDescription = Value
        End Set
    End Property

    Public Property TransactionID() As String
        Get
            Return (mstrTransactionID)
        End Get
        Set(ByVal Value As String)
            mstrTransactionID = Value
        End Set
    End Property

    Public Property TransactionDetailID() As String
        Get
            Return (mstrTransactionDetailID)
        End Get
        Set(ByVal Value As String)
            mstrTransactionDetailID = Value
        End Set
    End Property

    Public Property TransactionDate() As Date?
        Get
            Return (mdteTransactionDate)
        End Get
        Set(ByVal Value As Date?)
            mdteTransactionDate = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return (mstrDescription)
        End Get
        Set(ByVal Value As String)
            mstrDescription = Value
        End Set
    End Property

    Public Property ChgQty() As Decimal
        Get
            Return (mdecChgQty)
        End Get
        Set(ByVal Value As Decimal)
            mdecChgQty = Value
        End Set
    End Property

    Public Property ChgBal() As Decimal
        Get
            Return (mdecChgBal)
        End Get
        Set(ByVal Value As Decimal)
            mdecChgBal = Value
        End Set
    End Property

    Public Property EndQty() As Decimal
        Get
            Return (mdecEndQty)
        End Get
        Set(ByVal Value As Decimal)
            mdecEndQty = Value
        End Set
    End Property

    Public Property EndBal() As Decimal
        Get
            Return (mdecEndBal)
        End Get
        Set(ByVal Value As Decimal)
            mdecEndBal = Value
        End Set
    End Property

    Public Property AuditNumber() As Integer?
        Get
            Return (mintAuditNumber)
        End Get
        Set(ByVal Value As Integer?)
            mintAuditNumber = Value
        End Set
    End Property

    Public Property QuantityLabel() As String
        Get
            Return (mstrQuantityLabel)
        End Get
        Set(ByVal Value As String)
            mstrQuantityLabel = Value
        End Set
    End Property

    Public Property AverageUnitValue() As Decimal
        Get
            Return (mdecAverageUnitValue)
        End Get
        Set(ByVal Value As Decimal)
            mdecAverageUnitValue = Value
        End Set
    End Property

End Class
