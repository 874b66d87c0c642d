''' <summary>
''' Holds one payroll balance row: cheque, employee and period keys, a one-character Type code,
''' quantity and amount values, and tax-slip and HSF reporting fields. GetROEHours and
''' GetROEEarnings read Type together with the matching IncludeOnROE flag to decide whether this
''' row's Quantity or Amount counts, so a row's Type and flags must be set before either is called.
''' </summary>
Friend Class clsLinqPayrollBalance

    Protected mstrType As String
    Public Property PayChequeID() As String
    Public Property TransactionID() As String
    Public Property EmployeeID() As String
    Public Property ChequeDate() As Date = cndtEmptyDate
    Public Property PayPeriodEndDate() As Date = cndtEmptyDate
    Public Property Type() As String
        Get
            Return mstrType
        End Get
        Set(ByVal value As String)
            ' Only values longer than one character are rejected. Len of Nothing is 0, so Nothing
            ' and an empty string are both accepted.
            If Len(value) > 1 Then
                Throw New expBusinessModelStringTooLong()
            End If
            mstrType = value
        End Set
    End Property
    Public Property Quantity() As Decimal
    Public Property Amount() As Decimal
    Public Property EmployerAmount() As Decimal
    Public Property PayrollRemittanceID() As String
    Public Property DeductionType() As String
    Public Property IsTaxable() As Boolean
    Public Property IncludeOnROEPayTypesEarnings() As Boolean
    Public Property IncludeOnROEPayTypesHours() As Boolean
    Public Property IncludeOnROEBenefits() As Boolean
    Public Property PayTypeID() As String
    Public Property PayTypeT4Box() As String
    Public Property BenefitT4Box() As String
    Public Property DeductionT4Box() As String
    Public Property PayTypeRL1Box() As String
    Public Property PayTypeRL1BoxOCode() As String
    Public Property BenefitRL1Box() As String
    Public Property DeductionRL1Box() As String
    Public Property HSFPayTypes() As Boolean
    Public Property HSFBenefits() As Boolean
    Public Property HSFRate() As Decimal
    Public Property HSFRemitted() As Boolean
    Public Property HSFTaxTable() As String
    Public Property HSFEligibleWages() As Decimal
    Public Property HSFAmount() As Decimal
    Public Property IsReverse() As Boolean

    ''' <summary>
    ''' "P" rows count Quantity only when IncludeOnROEPayTypesHours is set, "V" rows always count,
    ''' and any other type gives 0. A "P" row with the flag off never assigns the return value, so
    ''' it returns the Decimal default 0. For example, Type "P", Quantity 8 and the flag False gives
    ''' 0.
    ''' </summary>
    Public Function GetROEHours() As Decimal
        Select Case Type
            Case "P"
                If IncludeOnROEPayTypesHours Then
                    GetROEHours = Quantity
                End If
            Case "V"
                GetROEHours = Quantity
            Case Else
                GetROEHours = 0
        End Select
    End Function
    ''' <summary>
    ''' Unlike the hours, "B" rows also count here, through IncludeOnROEBenefits. For example, Type
    ''' "B", Amount 120 and the flag True gives 120. With the flag False, the return value stays
    ''' unassigned and is 0.
    ''' </summary>
    Public Function GetROEEarnings() As Decimal
        Select Case Type
            Case "P"
                If IncludeOnROEPayTypesEarnings Then
                    GetROEEarnings = Amount
                End If
            Case "V"
                GetROEEarnings = Amount
            Case "B"
                If IncludeOnROEBenefits Then
                    GetROEEarnings = Amount
                End If
            Case Else
                GetROEEarnings = 0
        End Select
    End Function
End Class
