''' <summary>
''' Holds one flat row that combines an employee's identity, a cheque header and a single detail
''' line (pay type, benefit or deduction, with quantity and amount). Each value sits in a Protected
''' field behind a plain read/write property with no validation, so any value, including Nothing for
''' strings, is stored and returned as given. The menmCols enum numbers the data columns in field
''' order and then continues with extra printing and grouping columns that have no backing field
''' here. Clone duplicates a row so the copy can be altered without touching the original.
''' </summary>
Friend Class clsLinqEarningsAndDeductions

    ''' <summary>
    ''' Fields are Protected rather than Private, so a derived class can read or assign them
    ''' directly and bypass the properties.
    ''' </summary>
    Protected mstrEmployeeID As String
    Protected mstrEmployeeNumber As String
    Protected mstrFirstName As String
    Protected mstrLastName As String
    Protected mstrStatus As String
    Protected mstrStatusDescription As String
    Protected mstrPayChequeID As String
    Protected mstrChequeType As String
    ''' <summary>
    ''' Both dates are non-nullable, so a row that never had them set reads back Date.MinValue, not
    ''' Nothing; code that tests for a missing date must compare against that value.
    ''' </summary>
    Protected mdtPayPeriodEndDate As Date
    Protected mdtChequeDate As Date
    Protected mstrChequeNumber As String
    Protected mstrDetailType As String
    ''' <summary>
    ''' Defaults to False, so a row whose detail line is not flagged counts as a cash item.
    ''' </summary>
    Protected mblnNonCashBenefit As Boolean
    Protected mstrPayTypeID As String
    Protected mstrPayTypeDescription As String
    Protected mstrBenefitID As String
    Protected mstrBenefitDescription As String
    Protected mstrDeductionID As String
    Protected mstrDeductionTag As String
    Protected mstrDeductionDescription As String
    ''' <summary>
    ''' Quantity and Amount default to 0; a row with no detail line therefore adds nothing when
    ''' these are summed.
    ''' </summary>
    Protected mdecQuantity As Decimal
    Protected mdecAmount As Decimal
    ''' <summary>
    ''' DeductionType, Tag and Rate come after Amount and have no data-column entry in menmCols;
    ''' only Tag reappears there, in the custom block.
    ''' </summary>
    Protected mstrDeductionType As String
    Protected mstrTag As String
    Protected mdecRate As Decimal

    ''' <summary>
    ''' Members are positional: EmployeeID is 0 and Amount is 21, following the field order.
    ''' Inserting or reordering an entry shifts every later value, including the custom columns,
    ''' which begin at 22, so any code indexing columns by these numbers would point at the wrong
    ''' column.
    ''' </summary>
    Enum menmCols
        EmployeeID = 0
        EmployeeNumber
        FirstName
        LastName
        Status
        StatusDescription
        PayChequeID
        ChequeType
        PayPeriodEndDate
        ChequeDate
        ChequeNumber
        DetailType
        NonCashBenefit
        PayTypeID
        PayTypeDescription
        BenefitID
        BenefitDescription
        DeductionID
        DeductionTag
        DeductionDescription
        Quantity
        Amount

#Region "Cust columns for printing"
        'Custom columns for printing and grouping will go here...22
        SourceDeduction
        ''' <summary>
        ''' Tag (23) is the only custom column whose name matches a property of this class; the
        ''' other custom entries name values that have no field here.
        ''' </summary>
        Tag
        Pay
        Hours
        Benefits
        NonCashBenefits
        Deductions
        EI
        PPIP
        CPP
        ITX
        VacationPay
        HoursRate
        NetPay
        PayTypeQuantity
        PayTypeAmount
        BenefitAmount
        NonBenefitDescription
        NonBenefitAmount
        DeductionAmount
        ReverseDescription
        ''' <summary>
        ''' Last member, so the enum holds 44 values, 0 through 43; a new custom column added after
        ''' it takes 44 without moving the others.
        ''' </summary>
        ReverseAmount
#End Region
    End Enum

    Public Property EmployeeID() As String
        Get
            Return (mstrEmployeeID)
        End Get
        Set(ByVal Value As String)
            mstrEmployeeID = Value
        End Set
    End Property

    Public Property EmployeeNumber() As String
        Get
            Return (mstrEmployeeNumber)
        End Get
        Set(ByVal Value As String)
            mstrEmployeeNumber = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return (mstrFirstName)
        End Get
        Set(ByVal Value As String)
            mstrFirstName = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return (mstrLastName)
        End Get
        Set(ByVal Value As String)
            mstrLastName = Value
        End Set
    End Property

    Public Property Status() As String
        Get
            Return (mstrStatus)
        End Get
        Set(ByVal Value As String)
            mstrStatus = Value
        End Set
    End Property

    Public Property StatusDescription() As String
        Get
            Return (mstrStatusDescription)
        End Get
        Set(ByVal Value As String)
            mstrStatusDescription = Value
        End Set
    End Property

    Public Property PayChequeID() As String
        Get
            Return (mstrPayChequeID)
        End Get
        Set(ByVal Value As String)
            mstrPayChequeID = Value
        End Set
    End Property

    Public Property ChequeType() As String
        Get
            Return (mstrChequeType)
        End Get
        Set(ByVal Value As String)
            mstrChequeType = Value
        End Set
    End Property

    Public Property PayPeriodEndDate() As Date
        Get
            Return (mdtPayPeriodEndDate)
        End Get
        Set(ByVal Value As Date)
            mdtPayPeriodEndDate = Value
        End Set
    End Property

    Public Property ChequeDate() As Date
        Get
            Return (mdtChequeDate)
        End Get
        Set(ByVal Value As Date)
            mdtChequeDate = Value
        End Set
    End Property

    Public Property ChequeNumber() As String
        Get
            Return (mstrChequeNumber)
        End Get
        Set(ByVal Value As String)
            mstrChequeNumber = Value
        End Set
    End Property

    Public Property DetailType() As String
        Get
            Return (mstrDetailType)
        End Get
        Set(ByVal Value As String)
            mstrDetailType = Value
        End Set
    End Property

    Public Property NonCashBenefit() As Boolean
        Get
            Return (mblnNonCashBenefit)
        End Get
        Set(ByVal Value As Boolean)
            mblnNonCashBenefit = Value
        End Set
    End Property

    Public Property PayTypeID() As String
        Get
            Return (mstrPayTypeID)
        End Get
        Set(ByVal Value As String)
            mstrPayTypeID = Value
        End Set
    End Property

    Public Property PayTypeDescription() As String
        Get
            Return (mstrPayTypeDescription)
        End Get
        Set(ByVal Value As String)
            mstrPayTypeDescription = Value
        End Set
    End Property

    Public Property BenefitID() As String
        Get
            Return (mstrBenefitID)
        End Get
        Set(ByVal Value As String)
            mstrBenefitID = Value
        End Set
    End Property

    Public Property BenefitDescription() As String
        Get
            Return (mstrBenefitDescription)
        End Get
        Set(ByVal Value As String)
            mstrBenefitDescription = Value
        End Set
    End Property

    Public Property DeductionID() As String
        Get
            Return (mstrDeductionID)
        End Get
        Set(ByVal Value As String)
            mstrDeductionID = Value
        End Set
    End Property

    Public Property DeductionTag() As String
        Get
            Return (mstrDeductionTag)
        End Get
        Set(ByVal Value As String)
            mstrDeductionTag = Value
        End Set
    End Property

    Public Property DeductionDescription() As String
        Get
            Return (mstrDeductionDescription)
        End Get
        Set(ByVal Value As String)
            mstrDeductionDescription = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given; nothing in this class derives Amount from Quantity and Rate, so changing
    ''' one does not update the other.
    ''' </summary>
    Public Property Quantity() As Decimal
        Get
            Return (mdecQuantity)
        End Get
        Set(ByVal Value As Decimal)
            mdecQuantity = Value
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return (mdecAmount)
        End Get
        Set(ByVal Value As Decimal)
            mdecAmount = Value
        End Set
    End Property

    Public Property DeductionType() As String
        Get
            Return (mstrDeductionType)
        End Get
        Set(ByVal Value As String)
            mstrDeductionType = Value
        End Set
    End Property

    Public Property Tag() As String
        Get
            Return (mstrTag)
        End Get
        Set(ByVal Value As String)
            mstrTag = Value
        End Set
    End Property

    Public Property Rate() As Decimal
        Get
            Return (mdecRate)
        End Get
        Set(ByVal Value As Decimal)
            mdecRate = Value
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone returns Object, hence the DirectCast. The copy is shallow, but every field
    ''' is a value type or a string, and setting a property on the clone replaces its own field, so
    ''' changes to the clone never reach the original row.
    ''' </summary>
    Public Function Clone() As clsLinqEarningsAndDeductions
        Return DirectCast(MyBase.MemberwiseClone(), clsLinqEarningsAndDeductions)
    End Function

End Class
