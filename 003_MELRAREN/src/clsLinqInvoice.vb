''' <summary>
''' Holds one line of an invoice and is visible only within its assembly. It stores the
''' transaction's id and date, the detail type and description, quantity with its label, unit price,
''' amount, GST, PST and total. Two further values group and type the detail row. menmCols numbers
''' the fields in declaration order, from TransactionId at 0 to DetailRowType at 12. No amount is
''' derived from another; every figure holds what a caller assigned.
''' </summary>
Friend Class clsLinqInvoice

    Public Enum menmCols
        TransactionId = 0
        TransactionDate = 1
        TransactionDetailType = 2
        Description = 3
        Quantity = 4
        QuantityLabel = 5
        UnitPrice = 6
        Amount = 7
        GST = 8
        PST = 9
        Total = 10
        DetailRowGroup = 11
        DetailRowType = 12
    End Enum

    ''' <summary>
    ''' The id is held as a String, and nothing here checks its format.
    ''' </summary>
    Private mguTransactionId As String
    Public Property TransactionId() As String
        Get
            Return mguTransactionId
        End Get
        Set(ByVal value As String)
            mguTransactionId = value
        End Set
    End Property

    Private mdteTransactionDate As Date
    Public Property TransactionDate() As Date
        Get
            Return mdteTransactionDate
        End Get
        Set(ByVal value As Date)
            mdteTransactionDate = value
        End Set
    End Property

    Private mstrTransactionDetailType As String
    Public Property TransactionDetailType() As String
        Get
            Return mstrTransactionDetailType
        End Get
        Set(ByVal value As String)
            mstrTransactionDetailType = value
        End Set
    End Property

    Private mstrDescription As String
    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal value As String)
            mstrDescription = value
        End Set
    End Property

    Private mdecQuantity As Decimal
    Public Property Quantity() As Decimal
        Get
            Return mdecQuantity
        End Get
        Set(ByVal value As Decimal)
            mdecQuantity = value
        End Set
    End Property

    Private mstrQuantityLabel As String
    Public Property QuantityLabel() As String
        Get
            Return mstrQuantityLabel
        End Get
        Set(ByVal value As String)
            mstrQuantityLabel = value
        End Set
    End Property

    ''' <summary>
    ''' This class never multiplies UnitPrice by Quantity. A line with Quantity 3 and UnitPrice 10
    ''' keeps whatever Amount was set rather than 30.
    ''' </summary>
    Private mdecUnitPrice As Decimal
    Public Property UnitPrice() As Decimal
        Get
            Return mdecUnitPrice
        End Get
        Set(ByVal value As Decimal)
            mdecUnitPrice = value
        End Set
    End Property

    Private mdecAmount As Decimal
    Public Property Amount() As Decimal
        Get
            Return mdecAmount
        End Get
        Set(ByVal value As Decimal)
            mdecAmount = value
        End Set
    End Property

    Private mdecGSTAmount As Decimal
    Public Property GST() As Decimal
        Get
            Return mdecGSTAmount
        End Get
        Set(ByVal value As Decimal)
            mdecGSTAmount = value
        End Set
    End Property

    Private mdecPSTAmount As Decimal
    Public Property PST() As Decimal
        Get
            Return mdecPSTAmount
        End Get
        Set(ByVal value As Decimal)
            mdecPSTAmount = value
        End Set
    End Property

    ''' <summary>
    ''' Total is stored on its own, not summed from Amount, GST and PST.
    ''' </summary>
    Private mdecTotal As Decimal
    Public Property Total() As Decimal
        Get
            Return mdecTotal
        End Get
        Set(ByVal value As Decimal)
            mdecTotal = value
        End Set
    End Property

    ''' <summary>
    ''' An unset group reads as 0, the same as a row assigned group 0.
    ''' </summary>
    Private mintDetailRowGroup As Integer
    Public Property DetailRowGroup() As Integer
        Get
            Return mintDetailRowGroup
        End Get
        Set(ByVal value As Integer)
            mintDetailRowGroup = value
        End Set
    End Property

    Private mstrDetailRowType As String
    Public Property DetailRowType() As String
        Get
            Return mstrDetailRowType
        End Get
        Set(ByVal value As String)
            mstrDetailRowType = value
        End Set
    End Property

End Class
