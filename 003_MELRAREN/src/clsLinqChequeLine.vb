''' <summary>
''' Holds one row that shows two cheque lines side by side. Each side has a detail type, column,
''' description, invoice, amount, GST, PST and total, and the left side also has a tax code.
''' menmCols gives every property a fixed column index. CopyToRight fills this row's right side from
''' another row's left side, which lets two single-sided rows be combined into one. The class
''' computes nothing, so totals and taxes hold whatever callers assign.
''' </summary>
Public Class clsLinqChequeLine

    ''' <summary>
    ''' Left columns run 0 to 8 and right columns 9 to 16. Because TaxCode has only a left column,
    ''' the right index is the left index plus 9 from TransactionDetailType (0 to 9) through PST (6
    ''' to 15). Total goes from 8 to 16, a gap of only 8.
    ''' </summary>
    Public Enum menmCols
        TransactionDetailTypeLeft = 0
        ColumnLeft = 1
        DescriptionLeft = 2
        InvoiceLeft = 3
        AmountLeft = 4
        GSTLeft = 5
        PSTLeft = 6
        TaxCodeLeft = 7
        TotalLeft = 8
        TransactionDetailTypeRight = 9
        ColumnRight = 10
        DescriptionRight = 11
        InvoiceRight = 12
        AmountRight = 13
        GSTRight = 14
        PSTRight = 15
        TotalRight = 16
    End Enum
    Private mstrTransactionDetailTypeLeft As String
    Public Property TransactionDetailTypeLeft() As String
        Get
            Return mstrTransactionDetailTypeLeft
        End Get
        Set(ByVal value As String)
            mstrTransactionDetailTypeLeft = value
        End Set
    End Property
    Private mstrColumnLeft As String
    Public Property ColumnLeft() As String
        Get
            Return mstrColumnLeft
        End Get
        Set(ByVal value As String)
            mstrColumnLeft = value
        End Set
    End Property
    Private mstrDescriptionLeft As String
    Public Property DescriptionLeft() As String
        Get
            Return mstrDescriptionLeft
        End Get
        Set(ByVal value As String)
            mstrDescriptionLeft = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as String.Empty, so an unset InvoiceLeft reads as an empty string, while the other
    ''' left-side strings start as Nothing.
    ''' </summary>
    Private mstrInvoiceLeft As String = String.Empty
    Public Property InvoiceLeft() As String
        Get
            Return mstrInvoiceLeft
        End Get
        Set(ByVal value As String)
            mstrInvoiceLeft = value
        End Set
    End Property
    Private mdecAmountLeft As Decimal
    Public Property AmountLeft() As Decimal
        Get
            Return mdecAmountLeft
        End Get
        Set(ByVal value As Decimal)
            mdecAmountLeft = value
        End Set
    End Property
    Private mdecGSTLeft As Decimal
    Public Property GSTLeft() As Decimal
        Get
            Return mdecGSTLeft
        End Get
        Set(ByVal value As Decimal)
            mdecGSTLeft = value
        End Set
    End Property
    Private mdecPSTLeft As Decimal
    Public Property PSTLeft() As Decimal
        Get
            Return mdecPSTLeft
        End Get
        Set(ByVal value As Decimal)
            mdecPSTLeft = value
        End Set
    End Property
    ''' <summary>
    ''' The only member without a right-side twin, so CopyToRight does not carry it across and
    ''' menmCols has no TaxCodeRight.
    ''' </summary>
    Private mstrTaxCodeLeft As String
    Public Property TaxCodeLeft() As String
        Get
            Return mstrTaxCodeLeft
        End Get
        Set(ByVal value As String)
            mstrTaxCodeLeft = value
        End Set
    End Property
    ''' <summary>
    ''' Stored independently: setting AmountLeft, GSTLeft or PSTLeft does not change TotalLeft.
    ''' </summary>
    Private mdecTotalLeft As Decimal
    Public Property TotalLeft() As Decimal
        Get
            Return mdecTotalLeft
        End Get
        Set(ByVal value As Decimal)
            mdecTotalLeft = value
        End Set
    End Property
    Private mstrTransactionDetailTypeRight As String
    Public Property TransactionDetailTypeRight() As String
        Get
            Return mstrTransactionDetailTypeRight
        End Get
        Set(ByVal value As String)
            mstrTransactionDetailTypeRight = value
        End Set
    End Property
    Private mstrColumnRight As String
    Public Property ColumnRight() As String
        Get
            Return mstrColumnRight
        End Get
        Set(ByVal value As String)
            mstrColumnRight = value
        End Set
    End Property
    ''' <summary>
    ''' Like InvoiceRight below, this starts as String.Empty. CopyToRight overwrites it with the
    ''' source's DescriptionLeft, which is Nothing if the source never set it.
    ''' </summary>
    Private mstrDescriptionRight As String = String.Empty
    Public Property DescriptionRight() As String
        Get
            Return mstrDescriptionRight
        End Get
        Set(ByVal value As String)
            mstrDescriptionRight = value
        End Set
    End Property
    Private mstrInvoiceRight As String = String.Empty
    Public Property InvoiceRight() As String
        Get
            Return mstrInvoiceRight
        End Get
        Set(ByVal value As String)
            mstrInvoiceRight = value
        End Set
    End Property
    Private mdecAmountRight As Decimal
    Public Property AmountRight() As Decimal
        Get
            Return mdecAmountRight
        End Get
        Set(ByVal value As Decimal)
            mdecAmountRight = value
        End Set
    End Property
    Private mdecGSTRight As Decimal
    Public Property GSTRight() As Decimal
        Get
            Return mdecGSTRight
        End Get
        Set(ByVal value As Decimal)
            mdecGSTRight = value
        End Set
    End Property
    Private mdecPSTRight As Decimal
    Public Property PSTRight() As Decimal
        Get
            Return mdecPSTRight
        End Get
        Set(ByVal value As Decimal)
            mdecPSTRight = value
        End Set
    End Property
    Private mdecTotalRight As Decimal
    Public Property TotalRight() As Decimal
        Get
            Return mdecTotalRight
        End Get
        Set(ByVal value As Decimal)
            mdecTotalRight = value
        End Set
    End Property
    ''' <summary>
    ''' Writes the eight right-side fields directly from obj's left-side properties. This row's left
    ''' side and obj itself are left unchanged, and calling it again overwrites the previous
    ''' right-side values. Passing Nothing throws on the first property read.
    ''' </summary>
    Public Sub CopyToRight(obj As clsLinqChequeLine)

        mstrTransactionDetailTypeRight = obj.TransactionDetailTypeLeft
        mstrColumnRight = obj.ColumnLeft
        mstrDescriptionRight = obj.DescriptionLeft
        mstrInvoiceRight = obj.InvoiceLeft
        mdecAmountRight = obj.AmountLeft
        mdecGSTRight = obj.GSTLeft
        mdecPSTRight = obj.PSTLeft
        mdecTotalRight = obj.TotalLeft
    End Sub

End Class
