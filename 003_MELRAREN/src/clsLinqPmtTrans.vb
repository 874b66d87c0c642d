''' <summary>
''' Carries one payment transaction row: account number and description, audit number, cash amount
''' and quantity, transaction date, reference, description and the ID of the transaction it paid
''' off. Every property is a plain get/set over its own private field, with no validation,
''' formatting or derived values, so whatever a caller assigns is read back unchanged.
''' </summary>
Public Class clsLinqPmtTrans
    Private mstrTransactionID As String
    Private mstrTransPaidOffID As String
    ''' <summary>
    ''' This is an Integer, so it holds 0 until set, and any leading zeros in an account code are
    ''' not kept.
    ''' </summary>
    Private mintAccountNumber As Integer
    Private mdecCashAmount As Decimal
    Private mdecCashQuantity As Decimal
    ''' <summary>
    ''' This is DateTime.MinValue until assigned, so a row that was never given a date reads as that
    ''' value rather than failing.
    ''' </summary>
    Private mdteTransactionDate As DateTime
    Private mintAuditNumber As Integer
    Private mstrAccountDescription As String
    Private mstrReference As String
    Private mstrTransactionDescription As String

    Public Property AccountNumber() As Integer
        Get
            Return mintAccountNumber
        End Get
        Set(ByVal value As Integer)
            mintAccountNumber = value
        End Set
    End Property

    Public Property AuditNumber() As Integer
        Get
            Return mintAuditNumber
        End Get
        Set(ByVal value As Integer)
            mintAuditNumber = value
        End Set
    End Property

    Public Property AccountDescription() As String
        Get
            Return mstrAccountDescription
        End Get
        Set(ByVal value As String)
            mstrAccountDescription = value
        End Set
    End Property

    ''' <summary>
    ''' Amount and quantity are stored separately, and nothing here keeps them consistent with each
    ''' other. A caller that needs a unit value must divide them itself and handle a zero quantity.
    ''' </summary>
    Public Property CashAmount() As Decimal
        Get
            Return mdecCashAmount
        End Get
        Set(ByVal value As Decimal)
            mdecCashAmount = value
        End Set
    End Property

    Public Property CashQuantity() As Decimal
        Get
            Return mdecCashQuantity
        End Get
        Set(ByVal value As Decimal)
            mdecCashQuantity = value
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

    ''' <summary>
    ''' The public name differs from its backing field mstrTransPaidOffID, so both names matter when
    ''' searching. The value is Nothing until assigned.
    ''' </summary>
    Public Property TransactionPaidOffID() As String
        Get
            Return mstrTransPaidOffID
        End Get
        Set(ByVal value As String)
            mstrTransPaidOffID = value
        End Set
    End Property

    Public Property TransactionDate() As DateTime
        Get
            Return mdteTransactionDate
        End Get
        Set(ByVal value As DateTime)
            mdteTransactionDate = value
        End Set
    End Property

    Public Property Reference() As String
        Get
            Return mstrReference
        End Get
        Set(ByVal value As String)
            mstrReference = value
        End Set
    End Property

    Public Property TransactionDescription() As String
        Get
            Return mstrTransactionDescription
        End Get
        Set(ByVal value As String)
            mstrTransactionDescription = value
        End Set
    End Property
End Class
