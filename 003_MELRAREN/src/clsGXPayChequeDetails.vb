''' <summary>
''' Holds one line of a pay cheque in memory and checks it before it is saved or removed. The line
''' has a DetailType plus optional links to a pay type, benefit, deduction and payroll remittance,
''' with quantity, rate, amount and employer deduction values. Setters trim strings, map Nothing to
''' empty and round decimals to three or four places. IsValidForInsert and IsValidForUpdate both run
''' IsValidForInsertUpdateGen, which walks the fields in declaration order and stops at the first
''' failure after recording one error through glbError.SetError. The Get methods resolve each ID
''' through its provider and are used by that validation to confirm that links exist.
''' IsValidForDelete only asks prvGXPayChequeDetails whether PayChequeDetailID exists.
''' </summary>
Friend Class clsGXPayChequeDetails
    Protected mstrRowID As String = String.Empty
    Protected mstrPayChequeDetailID As String = String.Empty
    Protected mstrPayChequeID As String = String.Empty
    ''' <summary>
    ''' Unlike the other string fields this has no initializer, so it is Nothing until the setter or
    ''' the full constructor assigns it; the setter turns Nothing into an empty string.
    ''' </summary>
    Protected mstrDetailType As String
    Protected mstrPayTypeID As String = String.Empty
    Protected mstrBenefitID As String = String.Empty
    Protected mstrDeductionID As String = String.Empty
    Protected mdecQuantity As Decimal
    Protected mdecRate As Decimal
    Protected mdecAmount As Decimal
    Protected mdecEmployerDeductionAmount As Decimal
    Protected mblnNonCashBenefit As Boolean
    Protected mstrPayrollRemittanceID As String = String.Empty

    ''' <summary>
    ''' Quantity allows three decimal places and negative values, matching the three-place rounding
    ''' in its setter.
    ''' </summary>
    Friend Const mcdecQuantityMinValue As Decimal = -99999999.999D
    Friend Const mcdecQuantityMaxValue As Decimal = 99999999.999D
    ''' <summary>
    ''' Rate is bounded to four decimal places either side of zero, and its setter rounds to four
    ''' places, so no separate decimal-place check is made for it.
    ''' </summary>
    Friend Const mcdecRateMinValue As Decimal = -99999999.9999D
    Friend Const mcdecRateMaxValue As Decimal = 99999999.9999D
    ''' <summary>
    ''' Amount and EmployerDeductionAmount share the same signed range with two decimal places in
    ''' the limit, and each also goes through a CheckDecimals test with 2.
    ''' </summary>
    Friend Const mcdecAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D
    Friend Const mcdecEmployerDeductionAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecEmployerDeductionAmountMaxValue As Decimal = 99999999.99D

    ''' <summary>
    ''' Each member goes to glbError.SetError with the field name, so a failure identifies the exact
    ''' field.
    ''' </summary>
    Friend Enum menmFields
        RowID = 480
        PayChequeDetailID = 481
        PayChequeID = 482
        DetailType = 483
        PayTypeID = 484
        BenefitID = 485
        DeductionID = 486
        Quantity = 487
        Rate = 488
        Amount = 489
        EmployerDeductionAmount = 490
        NonCashBenefit = 491
        PayrollRemittanceID = 492
    End Enum


    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
    End Property

    Public Property PayChequeDetailID() As String
        Get
            Return mstrPayChequeDetailID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPayChequeDetailID = String.Empty
            Else
                mstrPayChequeDetailID = Value.Trim
            End If
        End Set
    End Property

    Public Property PayChequeID() As String
        Get
            Return mstrPayChequeID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPayChequeID = String.Empty
            Else
                mstrPayChequeID = Value.Trim
            End If
        End Set
    End Property

    Public Property DetailType() As String
        Get
            Return mstrDetailType
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrDetailType = String.Empty
            Else
                mstrDetailType = Value.Trim
            End If
        End Set
    End Property

    Public Property PayTypeID() As String
        Get
            Return mstrPayTypeID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPayTypeID = String.Empty
            Else
                mstrPayTypeID = Value.Trim
            End If
        End Set
    End Property

    Public Property BenefitID() As String
        Get
            Return mstrBenefitID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrBenefitID = String.Empty
            Else
                mstrBenefitID = Value.Trim
            End If
        End Set
    End Property

    Public Property DeductionID() As String
        Get
            Return mstrDeductionID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrDeductionID = String.Empty
            Else
                mstrDeductionID = Value.Trim
            End If
        End Set
    End Property

    Public Property Quantity() As Decimal
        Get
            Return mdecQuantity
        End Get
        Set(ByVal Value As Decimal)
            ' Rounding uses round-half-to-even, so 2.0005 becomes 2.000 and 2.0015 becomes 2.002
            ' before the range check sees it.
            mdecQuantity = Decimal.Round(Value, 3)
        End Set
    End Property

    Public Property Rate() As Decimal
        Get
            Return mdecRate
        End Get
        Set(ByVal Value As Decimal)
            ' For example 0.12345 is stored as 0.1234 because the midpoint goes to the even digit
            ' 4.
            mdecRate = Decimal.Round(Value, 4)
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return mdecAmount
        End Get
        Set(ByVal Value As Decimal)
            ' Rounding keeps four places, so 10.123 is stored unchanged and is left for the
            ' CheckDecimals test with 2 during validation.
            mdecAmount = Decimal.Round(Value, 4)
        End Set
    End Property

    Public Property EmployerDeductionAmount() As Decimal
        Get
            Return mdecEmployerDeductionAmount
        End Get
        Set(ByVal Value As Decimal)
            mdecEmployerDeductionAmount = Decimal.Round(Value, 4)
        End Set
    End Property

    Public Property NonCashBenefit() As Boolean
        Get
            Return mblnNonCashBenefit
        End Get
        Set(ByVal Value As Boolean)
            mblnNonCashBenefit = Value
        End Set
    End Property

    Public Property PayrollRemittanceID() As String
        Get
            Return mstrPayrollRemittanceID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrPayrollRemittanceID = String.Empty
            Else
                mstrPayrollRemittanceID = Value.Trim
            End If
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean

        'RowID - Can be String.Empty
        'PayChequeDetailID - Can be String.Empty
        'PayChequeID - Must be within PayCheques And cannot be String.Empty
        'DetailType - Must be within StDomain list
        'PayTypeID - Must be within PayTypes or Null
        'BenefitID - Must be within Benefits or Null
        'DeductionID - Must be within Deductions or Null
        'Quantity
        'Rate
        'Amount
        'EmployerDeductionAmount
        'NonCashBenefit
        'PayrollRemittanceID - Must be within PayrollRemittances Or String.Empty
        If Len(Me.mstrRowID) <> 0 And Len(Me.mstrRowID) <> 36 Then
            ' Each ID must be empty or exactly 36 characters; this length test comes first for
            ' every ID so that a malformed value is reported as a format error rather than as
            ' missing.
            glbError.SetError(-1175107497, menmFields.RowID, "RowID", "", "")
            Return False
        ElseIf Len(Me.mstrPayChequeDetailID) <> 0 And Len(Me.mstrPayChequeDetailID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.PayChequeDetailID, "PayChequeDetailID", "", "")
            Return False
        ElseIf Len(Me.mstrPayChequeID) <> 0 And Len(Me.mstrPayChequeID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.PayChequeID, "PayChequeID", "", "")
            Return False
        ElseIf (mstrPayChequeID = String.Empty) Then
            glbError.SetError(1067296858, menmFields.PayChequeID, "PayChequeID", "", "")
            Return False
        ElseIf GetPayCheque() Is Nothing Then
            glbError.SetError(888933933, menmFields.PayChequeID, "PayChequeID", "", "")
            Return False
        ElseIf Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.PayChequeDetailType, Me.mstrDetailType) Then
            glbError.SetError(-1443298289, menmFields.DetailType, "DetailType", "", "")
            Return False
        ElseIf Len(Me.mstrPayTypeID) <> 0 And Len(Me.mstrPayTypeID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.PayTypeID, "PayTypeID", "", "")
            Return False
        ElseIf Not (mstrPayTypeID = String.Empty) AndAlso GetPayType() Is Nothing Then
            glbError.SetError(888933933, menmFields.PayTypeID, "PayTypeID", "", "")
            Return False
        ElseIf Len(Me.mstrBenefitID) <> 0 And Len(Me.mstrBenefitID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.BenefitID, "BenefitID", "", "")
            Return False
        ElseIf Not (mstrBenefitID = String.Empty) AndAlso GetBenefit() Is Nothing Then
            glbError.SetError(888933933, menmFields.BenefitID, "BenefitID", "", "")
            Return False
        ElseIf Len(Me.mstrDeductionID) <> 0 And Len(Me.mstrDeductionID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.DeductionID, "DeductionID", "", "")
            Return False
        ElseIf Not (mstrDeductionID = String.Empty) AndAlso GetDeduction() Is Nothing Then
            glbError.SetError(888933933, menmFields.DeductionID, "DeductionID", "", "")
            Return False
        ElseIf mdecQuantity < mcdecQuantityMinValue Or _
               mdecQuantity > mcdecQuantityMaxValue Then
            ' The limits are passed as text for the message; for example a quantity of 100000000
            ' exceeds 99999999.999 and stops validation here.
            glbError.SetError(-272612277, menmFields.Quantity, "Quantity", mcdecQuantityMinValue.ToString, mcdecQuantityMaxValue.ToString)
            Return False
        ElseIf mdecRate < mcdecRateMinValue Or _
               mdecRate > mcdecRateMaxValue Then
            glbError.SetError(-272612277, menmFields.Rate, "Rate", mcdecRateMinValue.ToString, mcdecRateMaxValue.ToString)
            Return False
        ElseIf mdecAmount < mcdecAmountMinValue Or _
               mdecAmount > mcdecAmountMaxValue Then
            glbError.SetError(-272612277, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
            Return False
        ElseIf utlCmn.CheckDecimals(mdecAmount, 2) = False Then
            glbError.SetError(112174595, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
            Return False
        ElseIf mdecEmployerDeductionAmount < mcdecEmployerDeductionAmountMinValue Or _
               mdecEmployerDeductionAmount > mcdecEmployerDeductionAmountMaxValue Then
            glbError.SetError(-272612277, menmFields.EmployerDeductionAmount, "EmployerDeductionAmount", mcdecEmployerDeductionAmountMinValue.ToString, mcdecEmployerDeductionAmountMaxValue.ToString)
            Return False
        ElseIf utlCmn.CheckDecimals(mdecEmployerDeductionAmount, 2) = False Then
            glbError.SetError(112174595, menmFields.EmployerDeductionAmount, "EmployerDeductionAmount", mcdecEmployerDeductionAmountMinValue.ToString, mcdecEmployerDeductionAmountMaxValue.ToString)
            Return False
        ElseIf Len(Me.mstrPayrollRemittanceID) <> 0 And Len(Me.mstrPayrollRemittanceID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.PayrollRemittanceID, "PayrollRemittanceID", "", "")
            Return False
        ElseIf Not (mstrPayrollRemittanceID = String.Empty) AndAlso GetPayrollRemittance() Is Nothing Then
            glbError.SetError(888933933, menmFields.PayrollRemittanceID, "PayrollRemittanceID", "", "")
            Return False
        End If

        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' Delete validity depends only on a stored line existing for PayChequeDetailID; links and
        ' amounts are not rechecked on delete.
        If prvGXPayChequeDetails.Exists(Me.mstrPayChequeDetailID) = False Then
            glbError.SetError(-1498521962, "", "", "")
            Return False

        End If

        Return True

    End Function

    Public Function GetPayCheque() As clsGXPayCheques
        ' An empty key returns Nothing without calling prvGXPayCheques, and the other Get methods
        ' below follow the same pattern for their own IDs.
        If mstrPayChequeID = String.Empty Then
            Return Nothing
        Else
            Return prvGXPayCheques.GetByKey(Me.mstrPayChequeID)
        End If
    End Function

    Public Function GetPayType() As clsGXPayTypes
        If mstrPayTypeID = String.Empty Then
            Return Nothing
        Else
            Return prvGXPayTypes.GetByKey(Me.mstrPayTypeID)
        End If
    End Function

    Public Function GetBenefit() As clsGXBenefits
        If mstrBenefitID = String.Empty Then
            Return Nothing
        Else
            Return prvGXBenefits.GetByKey(Me.mstrBenefitID)
        End If
    End Function

    Public Function GetDeduction() As clsGXDeductions
        If mstrDeductionID = String.Empty Then
            Return Nothing
        Else
            Return prvGXDeductions.GetByKey(Me.mstrDeductionID)
        End If
    End Function

    Public Function GetPayrollRemittance() As clsGXPayrollRemittances
        If mstrPayrollRemittanceID = String.Empty Then
            Return Nothing
        Else
            Return prvGXPayrollRemittances.GetByKey(Me.mstrPayrollRemittanceID)
        End If
    End Function

    Public Function GetListKey() As String
        ' PayChequeDetailID, not RowID, serves as the list key and as the key for the delete
        ' existence check.
        Return mstrPayChequeDetailID
    End Function

    Public Function Clone() As clsGXPayChequeDetails
        ' All fields are strings, decimals or a boolean, so property changes on the copy do not
        ' reach the original.
        Return DirectCast(Me.MemberwiseClone, clsGXPayChequeDetails)
    End Function

    '</CSCodeGenerator>

    Public Sub New(strPayChequeID As String, strDetailType As String, strPayTypeID As String, strBenefitID As String, strDeductionID As String, decQuantity As Decimal, decRate As Decimal, decAmount As Decimal, decEmployerDeductionAmount As Decimal, blnNonCashBenefit As Boolean, strPayrollRemittanceID As String)
        MyBase.new()


        ' These assignments skip the setters, so IDs and DetailType are not trimmed, a Nothing
        ' argument stays Nothing and decimals keep any extra places until validation checks them.
        mstrPayChequeID = strPayChequeID
        mstrDetailType = strDetailType
        mstrPayTypeID = strPayTypeID
        mstrBenefitID = strBenefitID
        mstrDeductionID = strDeductionID
        mdecQuantity = decQuantity
        mdecRate = decRate
        mdecAmount = decAmount
        mdecEmployerDeductionAmount = decEmployerDeductionAmount
        mblnNonCashBenefit = blnNonCashBenefit
        mstrPayrollRemittanceID = strPayrollRemittanceID
    End Sub

    Public Sub New()
        MyBase.new()
    End Sub

    Public Function IsValidForInsert() As Boolean

        ' This returns the shared insert and update result unchanged.
        If IsValidForInsertUpdateGen() = False Then Return False

        'No additional conditions required for Insert

        Return True

    End Function

    Public Function IsValidForUpdate() As Boolean

        If IsValidForInsertUpdateGen() = False Then Return False

        'No additional conditions required for Update

        Return True

    End Function

    Public Function IsValidForDelete() As Boolean

        If IsValidForDeleteGen() = False Then Return False

        'No additional conditions required for delete

        Return True

    End Function

End Class
