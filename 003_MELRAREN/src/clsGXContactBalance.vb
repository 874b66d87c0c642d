''' <summary>
''' Holds one contact's receivable and payable totals and derives balances from them.
''' ReceivableBalance is charges minus payments, PayableBalance is charges minus payments, and
''' PayableBalanceIncludingCredits also subtracts credit notes; for example 500 − 200 − 50 gives
''' 250. The default Balance indexer returns ReceivableBalance for AR and PayableBalance for any
''' other type, so credit notes never enter it. The first read of any last-payment property sets
''' mblnLastInit and then passes this object to mgrGXBalances.UpdateContactLastPayments, so later
''' reads return the stored fields directly. Because the flag is set before that call, a call that
''' throws is not retried.
''' </summary>
Friend Class clsGXContactBalance
    Protected mstrContactID As String
    Protected mstrListName As String
    Protected mstrReportName As String

    Protected mdecReceivableCharges As System.Decimal
    Protected mdecReceivablePayments As System.Decimal

    Protected mdecPayableCharges As System.Decimal
    Protected mdecPayablePayments As System.Decimal
    Protected mdecPayableCreditNotes As System.Decimal

    Protected mdtmLastReceivablePaymentDate As System.DateTime
    Protected mdecLastReceivablePaymentAmount As System.Decimal

    Protected mdtmLastPayablePaymentDate As System.DateTime
    Protected mdecLastPayablePaymentAmount As System.Decimal

    Protected mblnLastInit As Boolean = False

    Property ContactID() As String
        Get
            Return mstrContactID
        End Get
        Set(ByVal value As String)
            mstrContactID = value
        End Set
    End Property

    Property ListName() As String
        Get
            Return mstrListName
        End Get
        Set(ByVal value As String)
            mstrListName = value
        End Set
    End Property

    Property ReportName() As String
        Get
            Return mstrReportName
        End Get
        Set(ByVal value As String)
            mstrReportName = value
        End Set
    End Property

    Property ReceivableCharges() As Decimal
        Get
            Return mdecReceivableCharges
        End Get
        Set(ByVal value As Decimal)
            mdecReceivableCharges = value
        End Set
    End Property

    Property ReceivablePayments() As Decimal
        Get
            Return mdecReceivablePayments
        End Get
        Set(ByVal value As Decimal)
            mdecReceivablePayments = value
        End Set
    End Property

    ReadOnly Property ReceivableBalance() As Decimal
        Get
            ReceivableBalance = ReceivableCharges - ReceivablePayments
        End Get
    End Property

    Property PayableCharges() As Decimal
        Get
            Return mdecPayableCharges
        End Get
        Set(ByVal value As Decimal)
            mdecPayableCharges = value
        End Set
    End Property

    Property PayablePayments() As Decimal
        Get
            Return mdecPayablePayments
        End Get
        Set(ByVal value As Decimal)
            mdecPayablePayments = value
        End Set
    End Property

    Property PayableCreditNotes() As Decimal
        Get
            Return mdecPayableCreditNotes
        End Get
        Set(ByVal value As Decimal)
            mdecPayableCreditNotes = value
        End Set
    End Property

    ReadOnly Property PayableBalance() As Decimal
        Get
            PayableBalance = PayableCharges - PayablePayments
        End Get
    End Property

    ReadOnly Property PayableBalanceIncludingCredits() As Decimal
        Get
            PayableBalanceIncludingCredits = PayableCharges - PayablePayments - PayableCreditNotes
        End Get
    End Property

    Private Sub LastInit()
        If mblnLastInit = False Then
            mblnLastInit = True
            mgrGXBalances.UpdateContactLastPayments(Me)
        End If
    End Sub

    Public Property LastReceivablePaymentDate() As System.DateTime
        Get
            LastInit()
            Return mdtmLastReceivablePaymentDate
        End Get
        Set(ByVal value As System.DateTime)
            mdtmLastReceivablePaymentDate = value
        End Set
    End Property

    Public Property LastReceivablePaymentAmount() As Decimal
        Get
            LastInit()
            Return mdecLastReceivablePaymentAmount
        End Get
        Set(ByVal value As Decimal)
            mdecLastReceivablePaymentAmount = value
        End Set
    End Property

    Public Property LastPayablePaymentDate() As System.DateTime
        Get
            LastInit()
            Return mdtmLastPayablePaymentDate
        End Get
        Set(ByVal value As System.DateTime)
            mdtmLastPayablePaymentDate = value
        End Set
    End Property

    Public Property LastPayablePaymentAmount() As Decimal
        Get
            LastInit()
            Return mdecLastPayablePaymentAmount
        End Get
        Set(ByVal value As Decimal)
            mdecLastPayablePaymentAmount = value
        End Set
    End Property

    Default ReadOnly Property Balance(ByVal mintARAPType As mgrGXStatic.genmARAPType) As Decimal
        Get
            If mintARAPType = mgrGXStatic.genmARAPType.AR Then
                Return ReceivableBalance
            Else
                Return PayableBalance
            End If
        End Get
    End Property
End Class
