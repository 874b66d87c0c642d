''' <summary>
''' Holds the optional and mandatory inventory adjustment amounts for one fiscal year and checks
''' them before save or delete. String setters trim values and map Nothing to empty, and the amount
''' setters round to four places. IsValidForInsert and IsValidForUpdate both run
''' IsValidForInsertUpdateGen. That method checks ID formats, requires FiscalYearID to resolve
''' through GetFiscalYear and bounds both amounts. It then asks
''' prvGXOptionalMandatoryInventoryAdjustments whether another record already uses the same fiscal
''' year. Each failing check records one error via glbError.SetError and returns False at once, so
''' only the first problem is reported, and deletion is judged only by whether
''' OptionalMandatoryInventoryAdjustmentID exists.
''' </summary>
Friend Class clsGXOptionalMandatoryInventoryAdjustments
    Protected mstrRowID As String = String.Empty
    Protected mstrOptionalMandatoryInventoryAdjustmentID As String = String.Empty
    Protected mstrFiscalYearID As String = String.Empty
    ''' <summary>
    ''' Both amount fields start at zero, which lies inside the allowed range of 0 to 99999999.99,
    ''' so a new object passes the amount checks until a value is set.
    ''' </summary>
    Protected mdecOptionalInventoryAdjustmentAmount As Decimal
    Protected mdecMandatoryInventoryAdjustmentAmount As Decimal

    ''' <summary>
    ''' Negative amounts fail the range check; for example -0.01 falls below this minimum of 0.
    ''' </summary>
    Friend Const mcdecOptionalInventoryAdjustmentAmountMinValue As Decimal = 0D
    Friend Const mcdecOptionalInventoryAdjustmentAmountMaxValue As Decimal = 99999999.99D
    Friend Const mcdecMandatoryInventoryAdjustmentAmountMinValue As Decimal = 0D
    Friend Const mcdecMandatoryInventoryAdjustmentAmountMaxValue As Decimal = 99999999.99D

    Friend Enum menmFields
        RowID = 475
        OptionalMandatoryInventoryAdjustmentID = 476
        FiscalYearID = 477
        OptionalInventoryAdjustmentAmount = 478
        MandatoryInventoryAdjustmentAmount = 479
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

    Public Property OptionalMandatoryInventoryAdjustmentID() As String
        Get
            Return mstrOptionalMandatoryInventoryAdjustmentID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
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
            If Value Is Nothing Then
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
            ' Decimal.Round without a mode rounds a midpoint to the even digit, so 1.23445 becomes
            ' 1.2344 and 1.23455 becomes 1.2346.
            mdecOptionalInventoryAdjustmentAmount = Decimal.Round(Value, 4)
        End Set
    End Property

    Public Property MandatoryInventoryAdjustmentAmount() As Decimal
        Get
            Return mdecMandatoryInventoryAdjustmentAmount
        End Get
        Set(ByVal Value As Decimal)
            mdecMandatoryInventoryAdjustmentAmount = Decimal.Round(Value, 4)
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean

        ' Holds the record already stored for this fiscal year, if any, and is used only by the
        ' duplicate check after the field checks.
        Dim conOptionalMandatoryInventoryAdjustmentsKey As clsGXOptionalMandatoryInventoryAdjustments = Nothing

        'RowID - Can be String.Empty
        'OptionalMandatoryInventoryAdjustmentID - Can be String.Empty
        'FiscalYearID - Must be within FiscalYears And cannot be String.Empty
        'OptionalInventoryAdjustmentAmount
        'MandatoryInventoryAdjustmentAmount
        If Len(Me.mstrRowID) <> 0 And Len(Me.mstrRowID) <> 36 Then
            ' An ID passes only when it is empty or exactly 36 characters long; this test runs
            ' before the emptiness and lookup checks so that a malformed ID gets this error rather
            ' than a not-found error.
            glbError.SetError(-1175107497, menmFields.RowID, "RowID", "", "")
            Return False
        ElseIf Len(Me.mstrOptionalMandatoryInventoryAdjustmentID) <> 0 And Len(Me.mstrOptionalMandatoryInventoryAdjustmentID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.OptionalMandatoryInventoryAdjustmentID, "OptionalMandatoryInventoryAdjustmentID", "", "")
            Return False
        ElseIf Len(Me.mstrFiscalYearID) <> 0 And Len(Me.mstrFiscalYearID) <> 36 Then
            ' An empty FiscalYearID passes this length test and is caught by the next branch,
            ' which gives it a separate error.
            glbError.SetError(-1175107497, menmFields.FiscalYearID, "FiscalYearID", "", "")
            Return False
        ElseIf (mstrFiscalYearID = String.Empty) Then
            glbError.SetError(1067296858, menmFields.FiscalYearID, "FiscalYearID", "", "")
            Return False
        ElseIf GetFiscalYear() Is Nothing Then
            glbError.SetError(888933933, menmFields.FiscalYearID, "FiscalYearID", "", "")
            Return False
        ElseIf mdecOptionalInventoryAdjustmentAmount < mcdecOptionalInventoryAdjustmentAmountMinValue Or _
               mdecOptionalInventoryAdjustmentAmount > mcdecOptionalInventoryAdjustmentAmountMaxValue Then
            ' The minimum and maximum are passed as text so the error can show the allowed range;
            ' for example 100000000.00 is above 99999999.99 and stops here.
            glbError.SetError(-272612277, menmFields.OptionalInventoryAdjustmentAmount, "OptionalInventoryAdjustmentAmount", mcdecOptionalInventoryAdjustmentAmountMinValue.ToString, mcdecOptionalInventoryAdjustmentAmountMaxValue.ToString)
            Return False
        ElseIf utlCmn.CheckDecimals(mdecOptionalInventoryAdjustmentAmount, 2) = False Then
            glbError.SetError(112174595, menmFields.OptionalInventoryAdjustmentAmount, "OptionalInventoryAdjustmentAmount", mcdecOptionalInventoryAdjustmentAmountMinValue.ToString, mcdecOptionalInventoryAdjustmentAmountMaxValue.ToString)
            Return False

        ElseIf mdecMandatoryInventoryAdjustmentAmount < mcdecMandatoryInventoryAdjustmentAmountMinValue Or _
               mdecMandatoryInventoryAdjustmentAmount > mcdecMandatoryInventoryAdjustmentAmountMaxValue Then
            glbError.SetError(-272612277, menmFields.MandatoryInventoryAdjustmentAmount, "MandatoryInventoryAdjustmentAmount", mcdecMandatoryInventoryAdjustmentAmountMinValue.ToString, mcdecMandatoryInventoryAdjustmentAmountMaxValue.ToString)
            Return False
        ElseIf utlCmn.CheckDecimals(mdecMandatoryInventoryAdjustmentAmount, 2) = False Then
            glbError.SetError(112174595, menmFields.MandatoryInventoryAdjustmentAmount, "MandatoryInventoryAdjustmentAmount", mcdecMandatoryInventoryAdjustmentAmountMinValue.ToString, mcdecMandatoryInventoryAdjustmentAmountMaxValue.ToString)
            Return False
        End If

        ' At most one record per fiscal year is allowed: another record for the same FiscalYearID
        ' fails validation unless its RowID equals this one's, which lets an update of that same
        ' record pass.
        conOptionalMandatoryInventoryAdjustmentsKey = prvGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(mstrFiscalYearID)
        ' AndAlso keeps RowID from being read when no record is found; with an empty RowID on
        ' insert, any stored record for the year with a non-empty RowID counts as a duplicate.
        If Not (conOptionalMandatoryInventoryAdjustmentsKey Is Nothing) AndAlso conOptionalMandatoryInventoryAdjustmentsKey.RowID <> mstrRowID Then
            glbError.SetError(591887139, menmFields.FiscalYearID, "FiscalYearID", "", "")
            Return False
        End If
        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' Existence is looked up by OptionalMandatoryInventoryAdjustmentID, the same value
        ' GetListKey returns.
        If prvGXOptionalMandatoryInventoryAdjustments.Exists(Me.mstrOptionalMandatoryInventoryAdjustmentID) = False Then
            glbError.SetError(-1498521962, "", "", "")
            Return False

        End If

        Return True

    End Function

    Public Function GetFiscalYear() As clsGXFiscalYears
        ' An empty ID gives Nothing without a lookup, so callers cannot tell an empty ID from an
        ' unknown one by the result alone.
        If mstrFiscalYearID = String.Empty Then
            Return Nothing
        Else
            Return prvGXFiscalYears.GetByKey(Me.mstrFiscalYearID)
        End If
    End Function

    Public Function GetListKey() As String
        Return mstrOptionalMandatoryInventoryAdjustmentID
    End Function

    Public Function Clone() As clsGXOptionalMandatoryInventoryAdjustments
        ' All fields are strings or decimals, so changing a property on the copy leaves the
        ' original untouched.
        Return DirectCast(Me.MemberwiseClone, clsGXOptionalMandatoryInventoryAdjustments)
    End Function

    '</CSCodeGenerator>

    Public Sub New(strFiscalYearID As String, decOptionalInventoryAdjustmentAmount As Decimal, decMandatoryInventoryAdjustmentAmount As Decimal)
        MyBase.new()


        ' These assignments skip the setters, so strFiscalYearID is not trimmed and the amounts
        ' are not rounded; validation still checks them afterwards.
        mstrFiscalYearID = strFiscalYearID
        mdecOptionalInventoryAdjustmentAmount = decOptionalInventoryAdjustmentAmount
        mdecMandatoryInventoryAdjustmentAmount = decMandatoryInventoryAdjustmentAmount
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
