''' <summary>
''' Stores one row of a loan payment schedule: payment number and date, beginning balance, interest,
''' principal, extra payment, ending balance and running interest total. Each value sits in a
''' private field behind a plain Get/Set property, with no validation and nothing derived inside the
''' class.
''' </summary>
Friend Class clsLoanPayment

    Private miPmtNo As Integer
    Private mdPaymentDate As Date
    ''' <summary>
    ''' Money is held as Double, so repeated arithmetic can carry binary rounding error; any
    ''' rounding to cents is left to the code that sets these values.
    ''' </summary>
    Private mdblBegBalance As Double
    Private mdblInterest As Double
    Private mdblPrincipal As Double
    Private mdblExtraPayment As Double
    Private mdblEndingBalance As Double
    Private mdblCumulativeInterest As Double

    Public Property PmtNo() As Integer
        Get
            Return miPmtNo
        End Get
        Set(ByVal Value As Integer)
            miPmtNo = Value
        End Set
    End Property

    Public Property PaymentDate() As Date
        Get
            Return mdPaymentDate
        End Get
        Set(ByVal Value As Date)
            mdPaymentDate = Value
        End Set
    End Property

    Public Property BegBalance() As Double
        Get
            Return mdblBegBalance
        End Get
        Set(ByVal Value As Double)
            mdblBegBalance = Value
        End Set
    End Property

    Public Property Interest() As Double
        Get
            Return mdblInterest
        End Get
        Set(ByVal Value As Double)
            mdblInterest = Value
        End Set
    End Property

    Public Property Principal() As Double
        Get
            Return mdblPrincipal
        End Get
        Set(ByVal Value As Double)
            mdblPrincipal = Value
        End Set
    End Property

    Public Property ExtraPayment() As Double
        Get
            Return mdblExtraPayment
        End Get
        Set(ByVal Value As Double)
            mdblExtraPayment = Value
        End Set
    End Property

    ''' <summary>
    ''' EndingBalance is stored as given; the class does not check it against BegBalance less
    ''' Principal and ExtraPayment.
    ''' </summary>
    Public Property EndingBalance() As Double
        Get
            Return mdblEndingBalance
        End Get
        Set(ByVal Value As Double)
            mdblEndingBalance = Value
        End Set
    End Property

    Public Property CumulativeInterest() As Double
        Get
            Return mdblCumulativeInterest
        End Get
        Set(ByVal Value As Double)
            mdblCumulativeInterest = Value
        End Set
    End Property

End Class
