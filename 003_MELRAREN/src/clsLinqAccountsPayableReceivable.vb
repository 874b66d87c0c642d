''' <summary>
''' Carries one row of a payables or receivables report: the contact, the transaction and its
''' amounts, plus opening and closing balances. Each property simply stores and returns its field,
''' with no checks or rounding, except CreditNote, which is computed from the created and applied
''' credit-note amounts. SpecialLine marks rows that are not transactions, such as spacer or title
''' lines, and enmCols gives each property a fixed ordinal.
''' </summary>
Friend Class clsLinqAccountsPayableReceivable

    ''' <summary>
    ''' Plain backing fields; none is trimmed or rounded, and the string fields stay Nothing until
    ''' set.
    ''' </summary>
    Private mstrReportName As String
    Private mdteTransactionDate As Date
    Private mstrReference As String
    Private mintAuditNumber As Integer
    Private mstrDescription As String
    Private mstrTransactionDetailType As String
    Private mstrColumn As String
    Private mintAuditNumberBeingPaidOff As Integer
    Private mdecCharge As Decimal
    Private mdecPayment As Decimal
    Private mdecCreditNoteCreate As Decimal
    Private mdecCreditNoteApply As Decimal
    Private mdecOpeningBalance As Decimal
    Private mdecClosingBalance As Decimal
    Private mdecAmount As Decimal
    Private mstrContactID As String
    Private mintDetailRowOrder As Integer
    ''' <summary>
    ''' Defaults to None, so a row is an ordinary transaction line unless a caller marks it
    ''' otherwise.
    ''' </summary>
    Private mintSpecialLine As enmSpecialLines = enmSpecialLines.None

    ''' <summary>
    ''' Zero-based ordinals in declaration order, from ReportName at 0 through SpecialLine at 18;
    ''' CreditNote has its own slot even though it has no backing field.
    ''' </summary>
    Public Enum enmCols As Integer
        ReportName = 0
        TransactionDate
        Reference
        AuditNumber
        Description
        TransactionDetailType
        ''' <summary>
        ''' Brackets make these escaped identifiers; the members are still named Column and Payment.
        ''' </summary>
        [Column]
        AuditNumberBeingPaidOff
        Charge
        [Payment]
        CreditNoteCreate
        CreditNoteApply
        CreditNote
        OpeningBalance
        ClosingBalance
        Amount
        ContactID
        DetailRowOrder
        SpecialLine
    End Enum

    ''' <summary>
    ''' Explicit values from 0 to 4 pin each kind of special line to a fixed number, regardless of
    ''' declaration order.
    ''' </summary>
    Public Enum enmSpecialLines
        None = 0
        Space = 1
        Title = 2
        AdjustmentsPast = 3
        AdjustmentsCurrent = 4
    End Enum

    Public Property ReportName As String
        Get
            Return Me.mstrReportName
        End Get
        Set(value As String)
            Me.mstrReportName = value
        End Set
    End Property

    Public Property TransactionDate As Date
        Get
            ' When unset, this returns the default Date value rather than Nothing, since Date is a
            ' value type.
            Return Me.mdteTransactionDate
        End Get
        Set(value As Date)
            Me.mdteTransactionDate = value
        End Set
    End Property

    Public Property Reference As String
        Get
            Return Me.mstrReference
        End Get
        Set(value As String)
            Me.mstrReference = value
        End Set
    End Property

    Public Property AuditNumber As Integer
        Get
            ' Zero when unset; the integer has no empty state to tell a missing audit number
            ' apart.
            Return Me.mintAuditNumber
        End Get
        Set(value As Integer)
            Me.mintAuditNumber = value
        End Set
    End Property

    Public Property Description As String
        Get
            Return Me.mstrDescription
        End Get
        Set(value As String)
            Me.mstrDescription = value
        End Set
    End Property

    Public Property TransactionDetailType As String
        Get
            Return Me.mstrTransactionDetailType
        End Get
        Set(value As String)
            Me.mstrTransactionDetailType = value
        End Set
    End Property

    ''' <summary>
    ''' Escaped with brackets like the enum member; it holds any string and is not checked against
    ''' the D and C codes that clsGXAccountBalance.DefaultColumn produces.
    ''' </summary>
    Public Property [Column] As String
        Get
            Return Me.mstrColumn
        End Get
        Set(value As String)
            Me.mstrColumn = value
        End Set
    End Property

    Public Property AuditNumberBeingPaidOff As Integer
        Get
            ' Held separately from AuditNumber; nothing in this class links or checks the two.
            Return Me.mintAuditNumberBeingPaidOff
        End Get
        Set(value As Integer)
            Me.mintAuditNumberBeingPaidOff = value
        End Set
    End Property

    Public Property Charge As Decimal
        Get
            Return Me.mdecCharge
        End Get
        Set(value As Decimal)
            Me.mdecCharge = value
        End Set
    End Property

    Public Property [Payment] As Decimal
        Get
            Return Me.mdecPayment
        End Get
        Set(value As Decimal)
            Me.mdecPayment = value
        End Set
    End Property

    Public Property CreditNoteCreate As Decimal
        Get
            Return Me.mdecCreditNoteCreate
        End Get
        Set(value As Decimal)
            Me.mdecCreditNoteCreate = value
        End Set
    End Property

    Public Property CreditNoteApply As Decimal
        Get
            Return Me.mdecCreditNoteApply
        End Get
        Set(value As Decimal)
            Me.mdecCreditNoteApply = value
        End Set
    End Property

    Public ReadOnly Property CreditNote As Decimal
        Get
            ' Created minus applied, recomputed on each read: 250 created and 100 applied give
            ' 150, and applying more than was created gives a negative value.
            Return Me.CreditNoteCreate - Me.CreditNoteApply
        End Get
    End Property

    Public Property OpeningBalance As Decimal
        Get
            Return Me.mdecOpeningBalance
        End Get
        Set(value As Decimal)
            Me.mdecOpeningBalance = value
        End Set
    End Property

    Public Property ClosingBalance As Decimal
        Get
            ' Stored as given; nothing here derives it from OpeningBalance and the row's amounts.
            Return Me.mdecClosingBalance
        End Get
        Set(value As Decimal)
            Me.mdecClosingBalance = value
        End Set
    End Property

    Public Property Amount As Decimal
        Get
            ' Independent of Charge and Payment; no property in this class sums them.
            Return Me.mdecAmount
        End Get
        Set(value As Decimal)
            Me.mdecAmount = value
        End Set
    End Property

    Public Property ContactID As String
        Get
            Return Me.mstrContactID
        End Get
        Set(value As String)
            Me.mstrContactID = value
        End Set
    End Property

    Public Property DetailRowOrder As Integer
        Get
            ' A plain integer; this class does not sort rows by it.
            Return Me.mintDetailRowOrder
        End Get
        Set(value As Integer)
            Me.mintDetailRowOrder = value
        End Set
    End Property

    Public Property SpecialLine As enmSpecialLines
        Get
            Return Me.mintSpecialLine
        End Get
        Set(value As enmSpecialLines)
            Me.mintSpecialLine = value
        End Set
    End Property


End Class
