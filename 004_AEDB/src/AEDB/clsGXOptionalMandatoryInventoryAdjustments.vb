' Holds one optional and mandatory inventory adjustment record for a fiscal year and checks it
' before insert, update or delete. String setters trim input and turn Nothing into an empty
' string, and decimal setters round to four places, so validation sees normalized values when data
' arrives through the properties. IsValidForInsert and IsValidForUpdate both run
' IsValidForInsertUpdateGen. That method checks key lengths, requires a fiscal year that resolves
' through GetFiscalYear, range-checks both amounts and rejects a second record for the same fiscal
' year. It stops at the first failure after reporting it to glbError.SetError, while
' IsValidForDelete only confirms the record exists by its OptionalMandatoryInventoryAdjustmentID.
Option Explicit On

Namespace AEDB
    Friend Class clsGXOptionalMandatoryInventoryAdjustments

#Region "Property Storage Declarations"

        ''' <summary>
        ''' Keys are kept as strings, and IsValidForInsertUpdateGen accepts each one only when it is
        ''' empty or exactly 36 characters long.
        ''' </summary>
        Protected mstrRowID As String = String.Empty
        Protected mstrOptionalMandatoryInventoryAdjustmentID As String = String.Empty
        Protected mstrFiscalYearID As String = String.Empty
        ''' <summary>
        ''' Both amounts start at zero, which lies inside the 0 to 99999999.99 range checked during
        ''' validation.
        ''' </summary>
        Protected mdecOptionalInventoryAdjustmentAmount As Decimal
        Protected mdecMandatoryInventoryAdjustmentAmount As Decimal

#End Region

#Region " Property Limits Constant Declarations "

        ''' <summary>
        ''' Inclusive bounds used by IsValidForInsertUpdateGen and passed as text to
        ''' glbError.SetError with the failing field; both minimums are zero, so any negative
        ''' adjustment is rejected.
        ''' </summary>
        Friend Const mcdecOptionalInventoryAdjustmentAmountMinValue As Decimal = 0D
        Friend Const mcdecOptionalInventoryAdjustmentAmountMaxValue As Decimal = 99999999.99D
        Friend Const mcdecMandatoryInventoryAdjustmentAmountMinValue As Decimal = 0D
        Friend Const mcdecMandatoryInventoryAdjustmentAmountMaxValue As Decimal = 99999999.99D

#End Region

#Region " Property Procedures "

        ''' <summary>
        ''' Field identifiers passed to glbError.SetError so that each reported failure is tied to
        ''' the property that caused it.
        ''' </summary>
        Friend Enum menmFields
            RowID = 479
            OptionalMandatoryInventoryAdjustmentID = 480
            FiscalYearID = 481
            OptionalInventoryAdjustmentAmount = 482
            MandatoryInventoryAdjustmentAmount = 483
        End Enum

        Public Property RowID() As String
            Get
                Return mstrRowID
            End Get

            Set(ByVal Value As String)
                ' Nothing becomes an empty string and other values are trimmed, so " abc " is
                ' stored as "abc" and a key padded with spaces does not fail the 36-character
                ' check.
                If (Value Is Nothing) Then
                    mstrRowID = String.Empty
                Else
                    mstrRowID = Value.Trim
                End If
            End Set
        End Property

        Public Property OptionalMandatoryInventoryAdjustmentID() As String
            Get
                Return mstrOptionalMandatoryInventoryAdjustmentID
            End Get

            Set(ByVal Value As String)
                If (Value Is Nothing) Then
                    mstrOptionalMandatoryInventoryAdjustmentID = String.Empty
                Else
                    mstrOptionalMandatoryInventoryAdjustmentID = Value.Trim
                End If
            End Set
        End Property

        Public Property FiscalYearID() As String
            Get
                Return mstrFiscalYearID
            End Get

            Set(ByVal Value As String)
                If (Value Is Nothing) Then
                    mstrFiscalYearID = String.Empty
                Else
                    mstrFiscalYearID = Value.Trim
                End If
            End Set
        End Property

        Public Property OptionalInventoryAdjustmentAmount() As Decimal
            Get
                Return mdecOptionalInventoryAdjustmentAmount
            End Get

            Set(ByVal Value As Decimal)
                ' Math.Round rounds half to even by default, so 1.23465 becomes 1.2346 and 1.23475
                ' becomes 1.2348; four places are kept even though the limits use two, so 10.1234
                ' is stored as set.
                mdecOptionalInventoryAdjustmentAmount = Math.Round(Value, 4)
            End Set
        End Property

        Public Property MandatoryInventoryAdjustmentAmount() As Decimal
            Get
                Return mdecMandatoryInventoryAdjustmentAmount
            End Get

            Set(ByVal Value As Decimal)
                mdecMandatoryInventoryAdjustmentAmount = Math.Round(Value, 4)
            End Set
        End Property

#End Region

        ' -------------------------------------------------------------------------
        ' IsValidForInsertUpdateGen
        ' -------------------------------------------------------------------------
        Public Function IsValidForInsertUpdateGen() As Boolean
            With Me
                ' Len of an empty string is 0, so an unset key passes, while a 35- or 37-character
                ' value fails; And evaluates both sides, which does no harm because Len cannot
                ' fail on a string.
                If (Len(.mstrRowID) <> 0) _
                        And (Len(.mstrRowID) <> 36) Then
                    glbError.SetError(4754,
                            menmFields.RowID,
                            "RowID", "", "")
                    Return False
                End If

                If (Len(.mstrOptionalMandatoryInventoryAdjustmentID) <> 0) _
                        And (Len(.mstrOptionalMandatoryInventoryAdjustmentID) <> 36) Then
                    glbError.SetError(4754,
                            menmFields.OptionalMandatoryInventoryAdjustmentID,
                            "OptionalMandatoryInventoryAdjustmentID", "", "")
                    Return False
                End If

                If (Len(.mstrFiscalYearID) <> 0) _
                        And (Len(.mstrFiscalYearID) <> 36) Then
                    glbError.SetError(4754,
                            menmFields.FiscalYearID,
                            "FiscalYearID", "", "")
                    Return False
                End If

                ' An empty fiscal year passes the length test above, so it is caught here and
                ' reported as 3033 before GetFiscalYear runs, which would return Nothing and lead
                ' to 3018 instead.
                If (.mstrFiscalYearID = String.Empty) Then
                    glbError.SetError(3033, menmFields.FiscalYearID, "FiscalYearID", "", "")
                    Return False
                End If

                ' The lookup only runs for a 36-character key, and a Nothing result from
                ' prvGXFiscalYears.GetByKey counts as an unknown fiscal year.
                If (.GetFiscalYear() Is Nothing) Then
                    glbError.SetError(3018, menmFields.FiscalYearID, "FiscalYearID", "", "")
                    Return False
                End If

                ' Bounds are inclusive: 0 and 99999999.99 pass and -0.01 fails, while 99999999.995
                ' set through the property stays 99999999.995 after four-place rounding and fails.
                If (.mdecOptionalInventoryAdjustmentAmount < mcdecOptionalInventoryAdjustmentAmountMinValue) _
                        Or (.mdecOptionalInventoryAdjustmentAmount > mcdecOptionalInventoryAdjustmentAmountMaxValue) Then
                    glbError.SetError(4752,
                            menmFields.OptionalInventoryAdjustmentAmount,
                            "OptionalInventoryAdjustmentAmount",
                            mcdecOptionalInventoryAdjustmentAmountMinValue.ToString,
                            mcdecOptionalInventoryAdjustmentAmountMaxValue.ToString)
                    Return False
                End If

                If (.mdecMandatoryInventoryAdjustmentAmount < mcdecMandatoryInventoryAdjustmentAmountMinValue) _
                        Or (.mdecMandatoryInventoryAdjustmentAmount > mcdecMandatoryInventoryAdjustmentAmountMaxValue) Then
                    glbError.SetError(4752,
                            menmFields.MandatoryInventoryAdjustmentAmount,
                            "MandatoryInventoryAdjustmentAmount",
                            mcdecMandatoryInventoryAdjustmentAmountMinValue.ToString,
                            mcdecMandatoryInventoryAdjustmentAmountMaxValue.ToString)
                    Return False
                End If

                Dim objOptionalMandatoryInventoryAdjustments As clsGXOptionalMandatoryInventoryAdjustments

                ' Enforces one record per fiscal year. An update of the same record finds itself
                ' and passes because the RowIDs match, while an insert with an empty RowID fails
                ' whenever a record for that fiscal year already exists with a non-empty RowID.
                ' The comparison uses RowID, not OptionalMandatoryInventoryAdjustmentID.
                objOptionalMandatoryInventoryAdjustments = prvGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(.mstrFiscalYearID)
                If (objOptionalMandatoryInventoryAdjustments IsNot Nothing) AndAlso (objOptionalMandatoryInventoryAdjustments.RowID <> .mstrRowID) Then
                    glbError.SetError(4876, menmFields.FiscalYearID, "FiscalYearID", "", "")
                    Return False
                End If

            End With

            Return True
        End Function

        ' -------------------------------------------------------------------------
        ' IsValidForDeleteGen
        ' -------------------------------------------------------------------------
        Protected Function IsValidForDeleteGen() As Boolean
            ' Existence is checked by OptionalMandatoryInventoryAdjustmentID, the same value
            ' GetListKey returns, not by RowID.
            If Not (prvGXOptionalMandatoryInventoryAdjustments.Exists(mstrOptionalMandatoryInventoryAdjustmentID)) Then
                glbError.SetError(3017, "", "", "")
                Return False
            End If

            Return True
        End Function

        ' -------------------------------------------------------------------------
        ' GetFiscalYear
        ' -------------------------------------------------------------------------
        Public Function GetFiscalYear() As clsGXFiscalYears
            ' An empty key returns Nothing without a lookup, so a Nothing result covers both a
            ' fiscal year that is not set and one that is not found.
            If (mstrFiscalYearID = String.Empty) Then
                Return Nothing
            Else
                Return prvGXFiscalYears.GetByKey(mstrFiscalYearID)
            End If
        End Function

        ' -------------------------------------------------------------------------
        ' GetListKey()
        ' -------------------------------------------------------------------------
        Public Function GetListKey() As String
            Return mstrOptionalMandatoryInventoryAdjustmentID
        End Function

        ' -------------------------------------------------------------------------
        ' Clone()
        ' -------------------------------------------------------------------------
        Public Function Clone() As clsGXOptionalMandatoryInventoryAdjustments
            ' MemberwiseClone copies each field, and since they are all strings and decimals, the
            ' clone can be changed without affecting the original.
            Return CType(MemberwiseClone(), clsGXOptionalMandatoryInventoryAdjustments)
        End Function

        ''' <summary>
        ''' Assigns fields directly, so the setters' trimming, Nothing-to-empty conversion and
        ''' four-place rounding are skipped; a Nothing fiscal year ID stays Nothing, which VB string
        ''' comparison treats as empty, so validation reports it with 3033.
        ''' </summary>
        Public Sub New(ByVal strFiscalYearID As String, _
                ByVal decOptionalInventoryAdjustmentAmount As Decimal, _
                ByVal decMandatoryInventoryAdjustmentAmount As Decimal)

            MyBase.New()

            Me.mstrFiscalYearID = strFiscalYearID
            Me.mdecOptionalInventoryAdjustmentAmount = decOptionalInventoryAdjustmentAmount
            Me.mdecMandatoryInventoryAdjustmentAmount = decMandatoryInventoryAdjustmentAmount
        End Sub

        Public Sub New()

            MyBase.New()

        End Sub

        ' -------------------------------------------------------------------------
        ' IsValidForInsert
        ' -------------------------------------------------------------------------
        Public Function IsValidForInsert() As Boolean
            ' Insert and update share identical rules, so a record valid for one is valid for the
            ' other.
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
            ' Delete validity depends only on the key existing, and no other field value is
            ' checked.
            If (Not IsValidForDeleteGen()) Then Return False

            Return True
        End Function

        ' ---------------------------------
        ' end of generated
        ' ---------------------------------


    End Class
End Namespace
