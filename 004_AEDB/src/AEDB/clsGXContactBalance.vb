' Carries one contact's receivable and payable charges and payments, and derives each outstanding
' balance as charges minus payments. Last-payment dates and amounts are loaded lazily. The first
' read of any of the four last-payment getters calls LastInit, which runs
' mgrGXBalances.UpdateContactLastPayments on this instance once. Later reads return the stored
' fields.
Namespace AEDB
Friend Class clsGXContactBalance
#Region "Declarations"
    Protected mstrContactID As String
    Protected mstrGeneralDisplayName As String
    Protected mdecReceivableCharges As Decimal
    Protected mdecReceivablePayments As Decimal
    Protected mdecPayableCharges As Decimal
    Protected mdecPayablePayments As Decimal

    Protected mdtmLastReceivablePaymentDate As Date
    Protected mdecLastReceivablePaymentAmount As Decimal
    Protected mdtmLastPayablePaymentDate As Date
    Protected mdecLastPayablePaymentAmount As Decimal

    ''' <summary>
    ''' Set once the last-payment load has started. The setters leave it alone, so a value set
    ''' before the first read is still followed by the load.
    ''' </summary>
    Protected mblnLastInit As Boolean = False

#End Region


#Region "Properties"
    Public Property ContactID() As String
        Get
            Return mstrContactID
        End Get
        Set(ByVal Value As String)
            mstrContactID = Value
        End Set
    End Property
    Public Property GeneralDisplayName() As String
        Get
            Return mstrGeneralDisplayName
        End Get
        Set(ByVal Value As String)
            mstrGeneralDisplayName = Value
        End Set
    End Property
    Public Property ReceivableCharges() As Decimal
        Get
            Return mdecReceivableCharges
        End Get
        Set(ByVal Value As Decimal)
            mdecReceivableCharges = Value
        End Set
    End Property
    Public Property ReceivablePayments() As Decimal
        Get
            Return mdecReceivablePayments
        End Get
        Set(ByVal Value As Decimal)
            mdecReceivablePayments = Value
        End Set
    End Property
    Public ReadOnly Property ReceivableBalance() As Decimal
        Get
            ' E.g. charges of 500 and payments of 200 give 300, and payments of 600 would give
            ' -100.
            Return ReceivableCharges - ReceivablePayments
        End Get
    End Property
    Public Property PayableCharges() As Decimal
        Get
            Return mdecPayableCharges
        End Get
        Set(ByVal Value As Decimal)
            mdecPayableCharges = Value
        End Set
    End Property
    Public Property PayablePayments() As Decimal
        Get
            Return mdecPayablePayments
        End Get
        Set(ByVal Value As Decimal)
            mdecPayablePayments = Value
        End Set
    End Property
    Public ReadOnly Property PayableBalance() As Decimal
        Get
            ' Same rule as ReceivableBalance, applied to the payable side.
            Return PayableCharges - PayablePayments
        End Get
    End Property
    Public Property LastReceivablePaymentDate() As Date
        Get
            ' Triggers the one-time load before returning the field; the other three last-payment
            ' getters do the same.
            LastInit()
            Return mdtmLastReceivablePaymentDate
        End Get
        Set(ByVal Value As Date)
            mdtmLastReceivablePaymentDate = Value
        End Set
    End Property
    Public Property LastReceivablePaymentAmount() As Decimal
        Get
            LastInit()
            Return mdecLastReceivablePaymentAmount
        End Get
        Set(ByVal Value As Decimal)
            mdecLastReceivablePaymentAmount = Value
        End Set
    End Property
    Public Property LastPayablePaymentDate() As Date
        Get
            LastInit()
            Return mdtmLastPayablePaymentDate
        End Get
        Set(ByVal Value As Date)
            mdtmLastPayablePaymentDate = Value
        End Set
    End Property
    Public Property LastPayablePaymentAmount() As Decimal
        Get
            LastInit()
            Return mdecLastPayablePaymentAmount
        End Get
        Set(ByVal Value As Decimal)
            mdecLastPayablePaymentAmount = Value
        End Set
    End Property
#End Region

#Region "Instance Methods"
    Private Sub LastInit()
        If mblnLastInit Then
            'do nothing
            'this method has already been run
        Else
            ' The flag is set before the call, so the load runs at most once per instance, even if
            ' the call throws or reads one of these getters again.
            mblnLastInit = True
            mgrGXBalances.UpdateContactLastPayments(Me)
        End If
    End Sub
#End Region


End Class
End Namespace
