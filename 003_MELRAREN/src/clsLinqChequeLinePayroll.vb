''' <summary>Contains properties of each line in a cheque payroll transaction.</summary>
''' <remarks>
''' BenAmount is the amount for which the benefit affects T4 and NOT the amount which is deposited. BenCashAmount is the amount deposited.
''' 
''' Do not set PayAmount if the line is a benefit or a deduction. Do not set DedAmount is the line is a pay type or a benefit. 
''' If the line is a benefit, you must set Benefit, BenAmount and BenCashAmount.
''' </remarks>
Public Class clsLinqChequeLinePayroll



	''' <summary>
	''' A line is meant to carry one kind of entry, so only one of the pay, benefit and deduction
	''' groups below is filled. Nothing here enforces that; unused amounts stay 0 and unused names
	''' stay Nothing.
	''' </summary>
	Private mstrPay As String
	Private mdecHours As Decimal
	Private mdecRate As Decimal
	Private mdecPayAmount As Decimal
	Private mdecPayYTD As Decimal

	Private mstrBenefit As String
	' BenAmount is the amount for which the benefit affects T4 and NOT the amount which is deposited.
	Private mdecBenAmount As Decimal
	' BenCashAmount is the amount deposited.
	Private mdecBenCashAmount As Decimal
	''' <summary>
	''' The year-to-date values are stored as assigned. Setting an amount never adds it to its YTD
	''' total.
	''' </summary>
	Private mdecBenYTD As Decimal
	Private mdecBenCashYTD As Decimal

	Private mstrDeduction As String
	Private mdecDedAmount As Decimal
	Private mdecDedYTD As Decimal

	''' <summary>
	''' Defaults to False, so the line reads as not accrued unless a caller sets it.
	''' </summary>
	Private mblnIsAccruedValue As Boolean = False


    Public Property PayType() As String
        Get
            Return mstrPay
        End Get
        Set(ByVal value As String)
            mstrPay = value
        End Set
    End Property

    Public Property Hours() As Decimal
        Get
            Return mdecHours
        End Get
        Set(ByVal value As Decimal)
            mdecHours = value
        End Set
    End Property

    Public Property Rate() As Decimal
        Get
            Return mdecRate
        End Get
        Set(ByVal value As Decimal)
            mdecRate = value
        End Set
    End Property

    ''' <summary>
    ''' The setter takes any value. The rule in the class remarks about which amount to set is left
    ''' to the caller.
    ''' </summary>
    Public Property PayAmount() As Decimal
        Get
            Return mdecPayAmount
        End Get
        Set(ByVal value As Decimal)
            mdecPayAmount = value
        End Set
    End Property

    Public Property PayAmountYTD() As Decimal
        Get
            Return mdecPayYTD
        End Get
        Set(ByVal value As Decimal)
            mdecPayYTD = value
        End Set
    End Property

    Public Property Benefit() As String
        Get
            Return mstrBenefit
        End Get
        Set(ByVal value As String)
            mstrBenefit = value
        End Set
    End Property

    Public Property BenAmount() As Decimal
        Get
            Return mdecBenAmount
        End Get
        Set(ByVal value As Decimal)
            mdecBenAmount = value
        End Set
    End Property

    Public Property BenCashAmount() As Decimal
        Get
            Return mdecBenCashAmount
        End Get
        Set(ByVal value As Decimal)
            mdecBenCashAmount = value
        End Set
    End Property

    Public Property BenAmountYTD() As Decimal
        Get
            Return mdecBenYTD
        End Get
        Set(ByVal value As Decimal)
            mdecBenYTD = value
        End Set
    End Property

    Public Property BenCashAmountYTD() As Decimal
        Get
            Return mdecBenCashYTD
        End Get
        Set(ByVal value As Decimal)
            mdecBenCashYTD = value
        End Set
    End Property

    Public Property Deduction() As String
        Get
            Return mstrDeduction
        End Get
        Set(ByVal value As String)
            mstrDeduction = value
        End Set
    End Property

    Public Property DedAmount() As Decimal
        Get
            Return mdecDedAmount
        End Get
        Set(ByVal value As Decimal)
            mdecDedAmount = value
        End Set
    End Property

    Public Property DedAmountYTD() As Decimal
        Get
            Return mdecDedYTD
        End Get
        Set(ByVal value As Decimal)
            mdecDedYTD = value
        End Set
    End Property

    Public Property IsAccruedValue() As Boolean
        Get
            Return mblnIsAccruedValue
        End Get
        Set(ByVal value As Boolean)
            mblnIsAccruedValue = value
        End Set
    End Property

    ''' <summary>
    ''' Column indexes in property order, 0 through 13. Inserting or reordering a member shifts
    ''' every later index, so any code that addresses columns by these values has to change with it.
    ''' </summary>
    Public Enum menmCols As Integer
        PayType = 0
        Hours = 1
        Rate = 2
        PayAmount = 3
        PayAmountYTD = 4
        Benefit = 5
        BenAmount = 6
        BenCashAmount = 7
        BenAmountYTD = 8
        BenCashAmountYTD = 9
        Deduction = 10
        DedAmount = 11
        DedAmountYTD = 12
        IsAccruedValue = 13
    End Enum

End Class
