''' <summary>
''' Year-to-date totals row for one employee and one pay type, benefit or deduction. The name is
''' held in a single field here rather than as first and last names.
''' </summary>
Friend Class clsLinqEmployeeYTD

    ''' <summary>
    ''' Protected, unlike the Private fields of clsLinqTransaction, so a derived class can read or
    ''' set these directly without going through the properties; each String field starts as Nothing
    ''' until it is set.
    ''' </summary>
    Protected mstrEmployeeID As String
    Protected mstrEmployeeNumber As String
    Protected mstrName As String
    Protected mstrStatus As String
    Protected mstrStatusDescription As String
    Protected mstrDetailType As String
    ''' <summary>
    ''' Starts as False, so a row whose flag is never set reads the same as one explicitly set to
    ''' False.
    ''' </summary>
    Protected mblnNonCashBenefit As Boolean
    Protected mstrPayTypeID As String
    Protected mstrPayTypeDescription As String
    Protected mstrBenefitID As String
    ''' <summary>
    ''' Held as a String, so it keeps whatever text is set, and an unset value is Nothing rather
    ''' than False.
    ''' </summary>
    Protected mstrBenefitIsTaxable As String
    Protected mstrBenefitDescription As String
    Protected mstrDeductionID As String
    Protected mstrDeductionDescription As String
    ''' <summary>
    ''' Both Decimals start at 0, so an unset quantity or amount reads as 0 rather than as missing;
    ''' the same holds for the two accrued fields below.
    ''' </summary>
    Protected mdecQuantity As Decimal
    Protected mdecAmount As Decimal
    Protected mstrDeductionType As String
    Protected mstrTag As String
    Protected mdecAccruedVacationPay As Decimal
    Protected mdecAccruedAdvances As Decimal

    ''' <summary>
    ''' Numbered from 0: Amount is 15, SourceDeduction 16, AccruedAdvances 19, PayDesc 20 and RevYTD
    ''' 30. Inserting a member shifts all later numbers.
    ''' </summary>
    Enum menmCols
        ''' <summary>
        ''' Only the first member is given a value, and each later one is one more than the one
        ''' before, so EmployeeID is 0, Name 2, PayTypeID 7 and Quantity 14.
        ''' </summary>
        EmployeeID = 0
        EmployeeNumber
        Name
        Status
        StatusDescription
        DetailType
        NonCashBenefit
        PayTypeID
        PayTypeDescription
        BenefitID
        BenefitIsTaxable
        BenefitDescription
        DeductionID
        DeductionDescription
        Quantity
        ''' <summary>
        ''' Blank lines play no part in the numbering, so the member after Amount continues directly
        ''' from it.
        ''' </summary>
        Amount

        SourceDeduction
        ''' <summary>
        ''' Tag is 17 and AccruedVacationPay 18. The enum declares no access modifier, and a nested
        ''' Enum in a class defaults to Public, so code in the same assembly reaches it as
        ''' clsLinqEmployeeYTD.menmCols.
        ''' </summary>
        Tag
        AccruedVacationPay
        AccruedAdvances

        ''' <summary>
        ''' Like SourceDeduction, PayDesc through RevYTD have no property here. DeductionType, in
        ''' turn, has a property but no member.
        ''' </summary>
        PayDesc
        ''' <summary>
        ''' PayQty is 21 and PayYTD 22, and the run continues from BenDesc at 23 through RevDesc at
        ''' 29, one number per member in declared order.
        ''' </summary>
        PayQty
        PayYTD
        BenDesc
        BenTaxCode
        BenYTD
        BenYTDCash
        DedDesc
        DedYTD
        RevDesc
        RevYTD
    End Enum

    ''' <summary>
    ''' Each property below stores and returns its field with no check or conversion, so Nothing,
    ''' empty text or any other value is kept exactly as set.
    ''' </summary>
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

    Public Property Name() As String
        Get
            Return (mstrName)
        End Get
        Set(ByVal Value As String)
            mstrName = Value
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

    ''' <summary>
    ''' Returns the stored text unchanged, so a caller comparing it must handle Nothing as well as
    ''' whatever strings were set.
    ''' </summary>
    Public Property BenefitIsTaxable() As String
        Get
            Return (mstrBenefitIsTaxable)
        End Get
        Set(ByVal Value As String)
            mstrBenefitIsTaxable = Value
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

    Public Property DeductionDescription() As String
        Get
            Return (mstrDeductionDescription)
        End Get
        Set(ByVal Value As String)
            mstrDeductionDescription = Value
        End Set
    End Property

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

    ''' <summary>
    ''' The accrued vacation pay and advances are stored as set; nothing here adds them into Amount
    ''' or derives one from the other.
    ''' </summary>
    Public Property AccruedVacationPay() As Decimal
        Get
            Return (mdecAccruedVacationPay)
        End Get
        Set(ByVal Value As Decimal)
            mdecAccruedVacationPay = Value
        End Set
    End Property

    Public Property AccruedAdvances() As Decimal
        Get
            Return (mdecAccruedAdvances)
        End Get
        Set(ByVal Value As Decimal)
            mdecAccruedAdvances = Value
        End Set
    End Property

    ''' <summary>
    ''' Shallow copy. All fields are Strings, Decimals or a Boolean, so the copy can be changed
    ''' without touching the original.
    ''' </summary>
    Public Function Clone() As clsLinqEmployeeYTD
        ' MemberwiseClone returns Object, so DirectCast is needed for the typed result. The cast
        ' cannot fail because the copy has the runtime type of Me, and on a derived instance the
        ' copy keeps that derived type and its extra fields.
        Return DirectCast(MyBase.MemberwiseClone(), clsLinqEmployeeYTD)
    End Function

End Class
