' Holds one line of a pay cheque and validates it before insert, update or delete. Each line
' belongs to a required pay cheque, has a detail type that must pass mgrGXStatic.StExists for the
' PayChequeDetailType list, may refer to a pay type, benefit, deduction and payroll remittance,
' and carries quantity, rate and amount values. Setters trim strings, map Nothing to an empty
' string and round decimals, while the full constructor stores its arguments as given.
' IsValidForInsert and IsValidForUpdate both run IsValidForInsertUpdateGen, which reports the
' first failed rule through glbError.SetError and returns False. The Get methods it calls resolve
' each reference through the matching prvGX lookup.
Option Explicit On

Namespace AEDB
    Friend Class clsGXPayChequeDetails

#Region "Property Storage Declarations"

        ''' <summary>
        ''' Every key field is a string that must be empty or exactly 36 characters long when
        ''' validated.
        ''' </summary>
        Protected mstrRowID As String = String.Empty
        Protected mstrPayChequeDetailID As String = String.Empty
        Protected mstrPayChequeID As String = String.Empty
        ''' <summary>
        ''' DetailType has no initializer, unlike the other strings, so it is Nothing until set; Len
        ''' and VB string comparison treat Nothing like an empty string.
        ''' </summary>
        Protected mstrDetailType As String
        Protected mstrPayTypeID As String = String.Empty
        Protected mstrBenefitID As String = String.Empty
        Protected mstrDeductionID As String = String.Empty
        ''' <summary>
        ''' Decimals start at zero and the Boolean at False, all within the limits below, so a
        ''' default-constructed line fails on its missing pay cheque before any range check is
        ''' reached.
        ''' </summary>
        Protected mdecQuantity As Decimal
        Protected mdecRate As Decimal
        Protected mdecAmount As Decimal
        Protected mdecEmployerDeductionAmount As Decimal
        ''' <summary>
        ''' NonCashBenefit is stored and copied but is not examined by any validation in this class.
        ''' </summary>
        Protected mblnNonCashBenefit As Boolean
        Protected mstrPayrollRemittanceID As String = String.Empty

#End Region

#Region " Property Limits Constant Declarations "

        ''' <summary>
        ''' Inclusive bounds, each passed as text to glbError.SetError on failure. All four allow
        ''' negative values, and their decimal places differ: three for Quantity, four for Rate and
        ''' two for the two amounts.
        ''' </summary>
        Friend Const mcdecQuantityMinValue As Decimal = -99999999.999D
        Friend Const mcdecQuantityMaxValue As Decimal = 99999999.999D
        Friend Const mcdecRateMinValue As Decimal = -99999999.9999D
        Friend Const mcdecRateMaxValue As Decimal = 99999999.9999D
        Friend Const mcdecAmountMinValue As Decimal = -99999999.99D
        Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D
        Friend Const mcdecEmployerDeductionAmountMinValue As Decimal = -99999999.99D
        Friend Const mcdecEmployerDeductionAmountMaxValue As Decimal = 99999999.99D

#End Region

#Region " Property Procedures "

        ''' <summary>
        ''' Field identifiers passed to glbError.SetError to tie a failure to a property; they
        ''' follow on from the 479 to 483 used by clsGXOptionalMandatoryInventoryAdjustments.
        ''' </summary>
        Friend Enum menmFields
            RowID = 484
            PayChequeDetailID = 485
            PayChequeID = 486
            DetailType = 487
            PayTypeID = 488
            BenefitID = 489
            DeductionID = 490
            Quantity = 491
            Rate = 492
            Amount = 493
            EmployerDeductionAmount = 494
            NonCashBenefit = 495
            PayrollRemittanceID = 496
        End Enum

        Public Property RowID() As String
            Get
                Return mstrRowID
            End Get

            Set(ByVal Value As String)
                ' Nothing becomes empty and other input is trimmed, so a key padded with spaces
                ' still meets the 36-character rule and an all-space value becomes empty.
                If (Value Is Nothing) Then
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
                If (Value Is Nothing) Then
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
                If (Value Is Nothing) Then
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
                ' Setting DetailType through the property never leaves it Nothing; only the
                ' initial state and the constructor can.
                If (Value Is Nothing) Then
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
                If (Value Is Nothing) Then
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
                If (Value Is Nothing) Then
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
                If (Value Is Nothing) Then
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
                ' Rounded to three places to match its limits, using half-to-even rounding: 2.0005
                ' becomes 2.000 and 2.0015 becomes 2.002.
                mdecQuantity = Math.Round(Value, 3)
            End Set
        End Property

        Public Property Rate() As Decimal
            Get
                Return mdecRate
            End Get

            Set(ByVal Value As Decimal)
                ' Rate keeps four places, matching its limits, so 1.23465 rounds to 1.2346.
                mdecRate = Math.Round(Value, 4)
            End Set
        End Property

        Public Property Amount() As Decimal
            Get
                Return mdecAmount
            End Get

            Set(ByVal Value As Decimal)
                ' Amount keeps four places although its limits use two, so 12.3456 is stored
                ' unchanged and passes, while 99999999.995 stays above the maximum and fails
                ' validation.
                mdecAmount = Math.Round(Value, 4)
            End Set
        End Property

        Public Property EmployerDeductionAmount() As Decimal
            Get
                Return mdecEmployerDeductionAmount
            End Get

            Set(ByVal Value As Decimal)
                ' Rounded like Amount: four places are stored, while the limits checked use two.
                mdecEmployerDeductionAmount = Math.Round(Value, 4)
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
                If (Value Is Nothing) Then
                    mstrPayrollRemittanceID = String.Empty
                Else
                    mstrPayrollRemittanceID = Value.Trim
                End If
            End Set
        End Property

#End Region

        ' -------------------------------------------------------------------------
        ' IsValidForInsertUpdateGen
        ' -------------------------------------------------------------------------
        Public Function IsValidForInsertUpdateGen() As Boolean
            With Me
                If (Len(.mstrRowID) <> 0) _
                        And (Len(.mstrRowID) <> 36) Then
                    glbError.SetError(4754,
                            menmFields.RowID,
                            "RowID", "", "")
                    Return False
                End If

                If (Len(.mstrPayChequeDetailID) <> 0) _
                        And (Len(.mstrPayChequeDetailID) <> 36) Then
                    glbError.SetError(4754,
                            menmFields.PayChequeDetailID,
                            "PayChequeDetailID", "", "")
                    Return False
                End If

                If (Len(.mstrPayChequeID) <> 0) _
                        And (Len(.mstrPayChequeID) <> 36) Then
                    glbError.SetError(4754,
                            menmFields.PayChequeID,
                            "PayChequeID", "", "")
                    Return False
                End If

                ' An empty PayChequeID passes the length check above, so the requirement is
                ' enforced here with 3033 before the lookup, which would otherwise report 3018.
                If (.mstrPayChequeID = String.Empty) Then
                    glbError.SetError(3033, menmFields.PayChequeID, "PayChequeID", "", "")
                    Return False
                End If

                ' GetPayCheque resolves the key through prvGXPayCheques.GetByKey, and a Nothing
                ' result means the referenced pay cheque was not found.
                If (.GetPayCheque() Is Nothing) Then
                    glbError.SetError(3018, menmFields.PayChequeID, "PayChequeID", "", "")
                    Return False
                End If

                ' No length or empty check runs first, so an empty or Nothing DetailType is
                ' accepted only if mgrGXStatic.StExists accepts it for the PayChequeDetailType
                ' list.
                If Not mgrGXStatic.StExists( _
                        mgrGXStatic.genmSStatic.PayChequeDetailType, mstrDetailType) Then
                    glbError.SetError(3029, menmFields.DetailType, "DetailType", "", "")
                    Return False
                End If

                ' The pay type, benefit, deduction and payroll remittance references are optional.
                ' Each is length-checked and then looked up only when non-empty, so leaving all
                ' four empty passes.
                If (Len(.mstrPayTypeID) <> 0) _
                        And (Len(.mstrPayTypeID) <> 36) Then
                    glbError.SetError(4754,
                            menmFields.PayTypeID,
                            "PayTypeID", "", "")
                    Return False
                End If

                ' The outer test skips the lookup for an empty key; without it, GetPayType would
                ' return Nothing and fail an optional field.
                If (.mstrPayTypeID <> String.Empty) Then
                    If (.GetPayType() Is Nothing) Then
                        glbError.SetError(3018, menmFields.PayTypeID, "PayTypeID", "", "")
                        Return False
                    End If
                End If

                If (Len(.mstrBenefitID) <> 0) _
                        And (Len(.mstrBenefitID) <> 36) Then
                    glbError.SetError(4754,
                            menmFields.BenefitID,
                            "BenefitID", "", "")
                    Return False
                End If

                ' Same optional pattern: a non-empty BenefitID must resolve through GetBenefit.
                If (.mstrBenefitID <> String.Empty) Then
                    If (.GetBenefit() Is Nothing) Then
                        glbError.SetError(3018, menmFields.BenefitID, "BenefitID", "", "")
                        Return False
                    End If
                End If

                If (Len(.mstrDeductionID) <> 0) _
                        And (Len(.mstrDeductionID) <> 36) Then
                    glbError.SetError(4754,
                            menmFields.DeductionID,
                            "DeductionID", "", "")
                    Return False
                End If

                ' Same optional pattern: a non-empty DeductionID must resolve through
                ' GetDeduction.
                If (.mstrDeductionID <> String.Empty) Then
                    If (.GetDeduction() Is Nothing) Then
                        glbError.SetError(3018, menmFields.DeductionID, "DeductionID", "", "")
                        Return False
                    End If
                End If

                ' Range checks run after the pay cheque, detail type, pay type, benefit and
                ' deduction checks, so a bad reference there is reported first. Bounds are
                ' inclusive: -99999999.999 and 99999999.999 pass, while 100000000 fails.
                If (.mdecQuantity < mcdecQuantityMinValue) _
                        Or (.mdecQuantity > mcdecQuantityMaxValue) Then
                    glbError.SetError(4752,
                            menmFields.Quantity,
                            "Quantity",
                            mcdecQuantityMinValue.ToString,
                            mcdecQuantityMaxValue.ToString)
                    Return False
                End If

                ' Rate allows four decimals, so -99999999.9999 passes and -100000000 fails.
                If (.mdecRate < mcdecRateMinValue) _
                        Or (.mdecRate > mcdecRateMaxValue) Then
                    glbError.SetError(4752,
                            menmFields.Rate,
                            "Rate",
                            mcdecRateMinValue.ToString,
                            mcdecRateMaxValue.ToString)
                    Return False
                End If

                ' Amount and EmployerDeductionAmount share the -99999999.99 to 99999999.99 range.
                If (.mdecAmount < mcdecAmountMinValue) _
                        Or (.mdecAmount > mcdecAmountMaxValue) Then
                    glbError.SetError(4752,
                            menmFields.Amount,
                            "Amount",
                            mcdecAmountMinValue.ToString,
                            mcdecAmountMaxValue.ToString)
                    Return False
                End If

                If (.mdecEmployerDeductionAmount < mcdecEmployerDeductionAmountMinValue) _
                        Or (.mdecEmployerDeductionAmount > mcdecEmployerDeductionAmountMaxValue) Then
                    glbError.SetError(4752,
                            menmFields.EmployerDeductionAmount,
                            "EmployerDeductionAmount",
                            mcdecEmployerDeductionAmountMinValue.ToString,
                            mcdecEmployerDeductionAmountMaxValue.ToString)
                    Return False
                End If

                ' PayrollRemittanceID is validated after the amounts, so an out-of-range amount is
                ' reported before a bad remittance key.
                If (Len(.mstrPayrollRemittanceID) <> 0) _
                        And (Len(.mstrPayrollRemittanceID) <> 36) Then
                    glbError.SetError(4754,
                            menmFields.PayrollRemittanceID,
                            "PayrollRemittanceID", "", "")
                    Return False
                End If

                If (.mstrPayrollRemittanceID <> String.Empty) Then
                    If (.GetPayrollRemittance() Is Nothing) Then
                        glbError.SetError(3018, menmFields.PayrollRemittanceID, "PayrollRemittanceID", "", "")
                        Return False
                    End If
                End If

            End With

            Return True
        End Function

        ' -------------------------------------------------------------------------
        ' IsValidForDeleteGen
        ' -------------------------------------------------------------------------
        Protected Function IsValidForDeleteGen() As Boolean
            ' Existence is checked by PayChequeDetailID, the key GetListKey returns, not by RowID,
            ' and no other field is examined.
            If Not (prvGXPayChequeDetails.Exists(mstrPayChequeDetailID)) Then
                glbError.SetError(3017, "", "", "")
                Return False
            End If

            Return True
        End Function

        ' -------------------------------------------------------------------------
        ' GetPayCheque
        ' -------------------------------------------------------------------------
        Public Function GetPayCheque() As clsGXPayCheques
            ' Each Get method returns Nothing for an empty key without a lookup and otherwise
            ' passes the key to the matching prvGX GetByKey, so Nothing covers both a reference
            ' that is not set and one that is not found.
            If (mstrPayChequeID = String.Empty) Then
                Return Nothing
            Else
                Return prvGXPayCheques.GetByKey(mstrPayChequeID)
            End If
        End Function

        ' -------------------------------------------------------------------------
        ' GetPayType
        ' -------------------------------------------------------------------------
        Public Function GetPayType() As clsGXPayTypes
            If (mstrPayTypeID = String.Empty) Then
                Return Nothing
            Else
                Return prvGXPayTypes.GetByKey(mstrPayTypeID)
            End If
        End Function

        ' -------------------------------------------------------------------------
        ' GetBenefit
        ' -------------------------------------------------------------------------
        Public Function GetBenefit() As clsGXBenefits
            If (mstrBenefitID = String.Empty) Then
                Return Nothing
            Else
                Return prvGXBenefits.GetByKey(mstrBenefitID)
            End If
        End Function

        ' -------------------------------------------------------------------------
        ' GetDeduction
        ' -------------------------------------------------------------------------
        Public Function GetDeduction() As clsGXDeductions
            If (mstrDeductionID = String.Empty) Then
                Return Nothing
            Else
                Return prvGXDeductions.GetByKey(mstrDeductionID)
            End If
        End Function

        ' -------------------------------------------------------------------------
        ' GetPayrollRemittance
        ' -------------------------------------------------------------------------
        Public Function GetPayrollRemittance() As clsGXPayrollRemittances
            If (mstrPayrollRemittanceID = String.Empty) Then
                Return Nothing
            Else
                Return prvGXPayrollRemittances.GetByKey(mstrPayrollRemittanceID)
            End If
        End Function

        ' -------------------------------------------------------------------------
        ' GetListKey()
        ' -------------------------------------------------------------------------
        Public Function GetListKey() As String
            ' The list key is PayChequeDetailID, the same key IsValidForDeleteGen checks.
            Return mstrPayChequeDetailID
        End Function

        ' -------------------------------------------------------------------------
        ' Clone()
        ' -------------------------------------------------------------------------
        Public Function Clone() As clsGXPayChequeDetails
            ' Shallow copy of all fields; they are strings, decimals and a Boolean, so the clone
            ' can be changed without affecting the original.
            Return CType(MemberwiseClone(), clsGXPayChequeDetails)
        End Function

        ''' <summary>
        ''' Stores every argument directly, bypassing the setters: strings are neither trimmed nor
        ''' converted from Nothing, and decimals are not rounded. RowID and PayChequeDetailID keep
        ''' their empty defaults. A 36-character key passed with a trailing space is 37 long and
        ''' fails the length check.
        ''' </summary>
        Public Sub New(ByVal strPayChequeID As String, _
                ByVal strDetailType As String, _
                ByVal strPayTypeID As String, _
                ByVal strBenefitID As String, _
                ByVal strDeductionID As String, _
                ByVal decQuantity As Decimal, _
                ByVal decRate As Decimal, _
                ByVal decAmount As Decimal, _
                ByVal decEmployerDeductionAmount As Decimal, _
                ByVal blnNonCashBenefit As Boolean, _
                ByVal strPayrollRemittanceID As String)

            MyBase.New()

            Me.mstrPayChequeID = strPayChequeID
            Me.mstrDetailType = strDetailType
            Me.mstrPayTypeID = strPayTypeID
            Me.mstrBenefitID = strBenefitID
            Me.mstrDeductionID = strDeductionID
            Me.mdecQuantity = decQuantity
            Me.mdecRate = decRate
            Me.mdecAmount = decAmount
            Me.mdecEmployerDeductionAmount = decEmployerDeductionAmount
            Me.mblnNonCashBenefit = blnNonCashBenefit
            Me.mstrPayrollRemittanceID = strPayrollRemittanceID
        End Sub

        Public Sub New()

            MyBase.New()

        End Sub

        ' -------------------------------------------------------------------------
        ' IsValidForInsert
        ' -------------------------------------------------------------------------
        Public Function IsValidForInsert() As Boolean
            ' Insert and update apply identical rules.
            If (Not IsValidForInsertUpdateGen()) Then Return False

            Return True
        End Function

        ' -------------------------------------------------------------------------
        ' IsValidForUpdate
        ' -------------------------------------------------------------------------
        Public Function IsValidForUpdate() As Boolean
            If (Not IsValidForInsertUpdateGen()) Then Return False

            Return True
        End Function

        ' -------------------------------------------------------------------------
        ' IsValidForDelete
        ' -------------------------------------------------------------------------
        Public Function IsValidForDelete() As Boolean
            ' Delete validity depends only on the detail existing.
            If (Not IsValidForDeleteGen()) Then Return False

            Return True
        End Function

        ' ---------------------------------
        ' end of generated
        ' ---------------------------------


    End Class
End Namespace
