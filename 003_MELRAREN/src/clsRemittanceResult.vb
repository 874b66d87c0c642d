''' <summary>
''' Groups the outcome of a remittance run: a success flag, the cheques with their remittance
''' figures, and the cheque detail lines. clsGXPayChequeWithRemittance extends clsGXPayCheques with
''' summed, employer-share and total amounts per deduction category plus employee, employer, payment
''' and gross figures, and is built from an existing clsGXPayCheques whose values are copied into
''' the base. The result exposes those rows both in their extended form and, through PayCheques, as
''' a base-type list, while TotalPayment adds their Payment values. The result class holds plain
''' fields and derived getters, so callers fill it directly.
''' </summary>
Friend Class clsRemittanceResult
    Public Success As Boolean
    ''' <summary>
    ''' The single store for the cheque rows; PayCheques and TotalPayment both read from it rather
    ''' than keeping their own copies.
    ''' </summary>
    Public PayChequesWithRemittance As List(Of clsGXPayChequeWithRemittance)
    Public ReadOnly Property PayCheques As List(Of clsGXPayCheques)
        Get
            ' Returns Nothing when the list is Nothing. Otherwise ConvertAll builds a new list
            ' where each element is the same object widened to clsGXPayCheques, so adding or
            ' removing items in the returned list leaves the stored list unchanged, while property
            ' changes on an item are seen through both.
            Return PayChequesWithRemittance?.ConvertAll(Of clsGXPayCheques)(Function(X) X)
        End Get
    End Property
    ''' <summary>
    ''' Recomputed on every read, so it always reflects the current list; for two cheques with
    ''' Payment 100.50 and 49.50 it returns 150.00, and an empty list gives 0.
    ''' </summary>
    Public ReadOnly Property TotalPayment() As Decimal
        Get
            Dim decReturn As Decimal = 0
            ' Unlike PayCheques, this loop has no Nothing check, so the list must be assigned
            ' before TotalPayment is read.
            For Each objItem In PayChequesWithRemittance
                decReturn = decReturn + objItem.Payment
            Next
            Return decReturn
        End Get
    End Property
    Public PayChequeDetails As List(Of clsGXPayChequeDetails)
End Class
''' <summary>
''' Adds remittance figures to a cheque; because it inherits clsGXPayCheques, its instances can
''' stand in wherever the base type is expected, which PayCheques relies on.
''' </summary>
Friend Class clsGXPayChequeWithRemittance
    Inherits clsGXPayCheques
    ''' <summary>
    ''' Numbered from 0 in declaration order, covering only the properties added by this class, not
    ''' the inherited ones.
    ''' </summary>
    Enum menmCols
        EmployeeName = 0
        SumEI
        SumPPIP
        SumCPP
        SumQPP
        SumITX
        EmpShareEI
        EmpSharePPIP
        EmpShareCPP
        EmpShareQPP
        TotalEI
        TotalPPIP
        TotalCPP
        TotalQPP
        EmployeeAmount
        EmployerAmount
        NonTaxBenefits
        Payment
        GrossPay
        AdvanceRepay
    End Enum
    ''' <summary>
    ''' All added figures default to 0 and EmployeeName to Nothing; the constructor leaves them
    ''' unset.
    ''' </summary>
    Protected mstrEmployeeName As String
    Protected mdecSumEI As Decimal
    Protected mdecSumPPIP As Decimal
    Protected mdecSumCPP As Decimal
    Protected mdecSumQPP As Decimal
    Protected mdecSumITX As Decimal
    Protected mdecEmpShareEI As Decimal
    Protected mdecEmpSharePPIP As Decimal
    Protected mdecEmpShareCPP As Decimal
    Protected mdecEmpShareQPP As Decimal
    Protected mdecTotalEI As Decimal
    Protected mdecTotalPPIP As Decimal
    Protected mdecTotalCPP As Decimal
    Protected mdecTotalQPP As Decimal
    Protected mdecEmployeeAmount As Decimal
    Protected mdecEmployerAmount As Decimal
    Protected mdecNonTaxBenefits As Decimal
    Protected mdecPayment As Decimal
    Protected mdecGrossPay As Decimal
    Protected mdecAdvanceRepay As Decimal

    Public Property EmployeeName() As String
        Get
            Return (mstrEmployeeName)
        End Get
        Set(ByVal Value As String)
            mstrEmployeeName = Value
        End Set
    End Property

    Public Property SumEI() As Decimal
        Get
            Return (mdecSumEI)
        End Get
        Set(ByVal Value As Decimal)
            mdecSumEI = Value
        End Set
    End Property

    Public Property SumPPIP() As Decimal
        Get
            Return (mdecSumPPIP)
        End Get
        Set(ByVal Value As Decimal)
            mdecSumPPIP = Value
        End Set
    End Property

    Public Property SumCPP() As Decimal
        Get
            Return (mdecSumCPP)
        End Get
        Set(ByVal Value As Decimal)
            mdecSumCPP = Value
        End Set
    End Property

    Public Property SumQPP() As Decimal
        Get
            Return (mdecSumQPP)
        End Get
        Set(ByVal Value As Decimal)
            mdecSumQPP = Value
        End Set
    End Property

    Public Property SumITX() As Decimal
        Get
            Return (mdecSumITX)
        End Get
        Set(ByVal Value As Decimal)
            mdecSumITX = Value
        End Set
    End Property

    Public Property EmpShareEI() As Decimal
        Get
            Return (mdecEmpShareEI)
        End Get
        Set(ByVal Value As Decimal)
            mdecEmpShareEI = Value
        End Set
    End Property

    Public Property EmpSharePPIP() As Decimal
        Get
            Return (mdecEmpSharePPIP)
        End Get
        Set(ByVal Value As Decimal)
            mdecEmpSharePPIP = Value
        End Set
    End Property

    Public Property EmpShareCPP() As Decimal
        Get
            Return (mdecEmpShareCPP)
        End Get
        Set(ByVal Value As Decimal)
            mdecEmpShareCPP = Value
        End Set
    End Property

    Public Property EmpShareQPP() As Decimal
        Get
            Return (mdecEmpShareQPP)
        End Get
        Set(ByVal Value As Decimal)
            mdecEmpShareQPP = Value
        End Set
    End Property

    Public Property TotalEI() As Decimal
        Get
            Return (mdecTotalEI)
        End Get
        Set(ByVal Value As Decimal)
            mdecTotalEI = Value
        End Set
    End Property

    Public Property TotalPPIP() As Decimal
        Get
            Return (mdecTotalPPIP)
        End Get
        Set(ByVal Value As Decimal)
            mdecTotalPPIP = Value
        End Set
    End Property

    Public Property TotalCPP() As Decimal
        Get
            Return (mdecTotalCPP)
        End Get
        Set(ByVal Value As Decimal)
            mdecTotalCPP = Value
        End Set
    End Property

    Public Property TotalQPP() As Decimal
        Get
            Return (mdecTotalQPP)
        End Get
        Set(ByVal Value As Decimal)
            mdecTotalQPP = Value
        End Set
    End Property

    Public Property EmployeeAmount() As Decimal
        Get
            Return (mdecEmployeeAmount)
        End Get
        Set(ByVal Value As Decimal)
            mdecEmployeeAmount = Value
        End Set
    End Property

    Public Property EmployerAmount() As Decimal
        Get
            Return (mdecEmployerAmount)
        End Get
        Set(ByVal Value As Decimal)
            mdecEmployerAmount = Value
        End Set
    End Property

    Public Property NonTaxBenefits() As Decimal
        Get
            Return (mdecNonTaxBenefits)
        End Get
        Set(ByVal Value As Decimal)
            mdecNonTaxBenefits = Value
        End Set
    End Property

    Public Property Payment() As Decimal
        Get
            Return (mdecPayment)
        End Get
        Set(ByVal Value As Decimal)
            mdecPayment = Value
        End Set
    End Property

    Public Property GrossPay() As Decimal
        Get
            Return (mdecGrossPay)
        End Get
        Set(ByVal Value As Decimal)
            mdecGrossPay = Value
        End Set
    End Property

    Public Property AdvanceRepay() As Decimal
        Get
            Return (mdecAdvanceRepay)
        End Get
        Set(ByVal Value As Decimal)
            mdecAdvanceRepay = Value
        End Set
    End Property
    ''' <summary>
    ''' Passes the source's values to the base constructor in that constructor's parameter order, so
    ''' the argument list must change in step with the base signature or values land in the wrong
    ''' fields.
    ''' </summary>
    Public Sub New(obj As clsGXPayCheques)
        '  Set values
        MyBase.New(obj.DateCreated, obj.PayPeriodEndDate, obj.ChequeDate, obj.ChequeType, obj.EmployeeID, obj.ChequeNumber, obj.NetAmount, obj.GrossAmount, obj.Posted, obj.TransactionID, obj.PayChequeIDBeingReversed, obj.WCBPayrollRemittanceID, obj.WCBTaxTable, obj.WCBEligibleWages, obj.WCBRate, obj.WCBAmount, obj.HSFRemitted, obj.HSFTaxTable, obj.HSFEligibleWages, obj.HSFRate, obj.HSFAmount, obj.Memo)
        ' PayChequeID and RowID are not constructor arguments, so they are copied straight into
        ' the inherited fields afterwards; without these two lines the new object would not carry
        ' the source cheque's identifiers.
        mstrPayChequeID = obj.PayChequeID
        mstrRowID = obj.RowID
    End Sub
End Class
