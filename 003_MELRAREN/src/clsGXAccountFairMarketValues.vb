''' <summary>
''' Holds one row of per-account quantity and unit value for a given year and month, keyed by year,
''' month and account ID. Setters normalise input by trimming strings and rounding decimals, while
''' the parameterised constructor stores raw values. IsValidForInsertUpdateGen checks the fields in
''' a fixed order, looks up the referenced account through prvGXAccounts, and records the first
''' failure in glbError. Delete validation checks only that a row with the same year, month and
''' account exists, and the public IsValidFor wrappers delegate to these two routines.
''' </summary>
Friend Class clsGXAccountFairMarketValues

    ''' <summary>
    ''' Both ID fields start empty rather than Nothing, and the setters keep them that way, so Len
    ''' and equality checks never see a null.
    ''' </summary>
    Protected mstrRowID As String = String.Empty
    Protected mintYear As Integer
    Protected mintMonth As Integer
    Protected mstrAccountID As String = String.Empty
    Protected mdecQuantity As Decimal
    Protected mdecUnitValue As Decimal

    ''' <summary>
    ''' These bounds are used by the range checks in IsValidForInsertUpdateGen and are passed as
    ''' text to SetError for the message.
    ''' </summary>
    Friend Const mcintYearMinValue As Integer = 1900
    Friend Const mcintYearMaxValue As Integer = 2999
    Friend Const mcintMonthMinValue As Integer = 1
    Friend Const mcintMonthMaxValue As Integer = 12
    Friend Const mcdecQuantityMinValue As Decimal = -99999999.999D
    Friend Const mcdecQuantityMaxValue As Decimal = 99999999.999D
    Friend Const mcdecUnitValueMinValue As Decimal = 0D
    Friend Const mcdecUnitValueMaxValue As Decimal = 99999999.99D

    ''' <summary>
    ''' Values passed to glbError.SetError to identify which field failed.
    ''' </summary>
    Friend Enum menmFields As Integer
        RowID = 1
        Year = 2
        Month = 3
        AccountID = 4
        Quantity = 5
        UnitValue = 6
    End Enum

    Public Property RowID() As String
        Get
            RowID = mstrRowID
        End Get
        Set(ByVal Value As String)
            ' Nothing becomes empty and other values are trimmed, so "  x " is stored as "x" and
            ' the 36-character check applies to the trimmed text.
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
    End Property

    Public Property Year() As Integer
        Get
            Year = mintYear
        End Get
        Set(ByVal Value As Integer)
            mintYear = Value
        End Set
    End Property

    Public Property Month() As Integer
        Get
            Month = mintMonth
        End Get
        Set(ByVal Value As Integer)
            mintMonth = Value
        End Set
    End Property

    Public Property AccountID() As String
        Get
            AccountID = mstrAccountID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrAccountID = String.Empty
            Else
                mstrAccountID = Value.Trim
            End If
        End Set
    End Property

    Public Property Quantity() As Decimal
        Get
            Quantity = mdecQuantity
        End Get
        Set(ByVal Value As Decimal)
            ' Decimal Math.Round defaults to round-half-to-even, so 1.2345 is stored as 1.234 and
            ' 1.2355 as 1.236.
            mdecQuantity = Math.Round(Value, 3)
        End Set
    End Property

    Public Property UnitValue() As Decimal
        Get
            UnitValue = mdecUnitValue
        End Get
        Set(ByVal Value As Decimal)
            ' This keeps four places, but validation still passes the value to CheckDecimals with
            ' 2, so a stored 1.2345 reaches that check unchanged.
            mdecUnitValue = Math.Round(Value, 4)
        End Set
    End Property

    ''' <summary>
    ''' Checks run in order and return at the first failure, so only one error is recorded. The ID
    ''' format is checked before the account lookup, so a malformed ID never reaches the lookup.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        Dim objGXAccounts As clsGXAccounts

        ' An empty RowID has length 0 and passes; any other length except 36 fails, for example 35
        ' characters.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, _
                              menmFields.RowID, _
                              "RowID", "", "")
            Return False
        End If
        If mintYear < mcintYearMinValue Or mintYear > mcintYearMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, _
                              menmFields.Year, _
                              "Year", mcintYearMinValue.ToString, mcintYearMaxValue.ToString)
            Return False
        End If
        If mintMonth < mcintMonthMinValue Or mintMonth > mcintMonthMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, _
                              menmFields.Month, _
                              "Month", mcintMonthMinValue.ToString, mcintMonthMaxValue.ToString)
            Return False
        End If
        If Len(mstrAccountID) <> 0 And Len(mstrAccountID) <> 36 Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, _
                              menmFields.AccountID, _
                              "AccountID", "", "")
            Return False
        End If
        ' An empty AccountID passes the format check above but is rejected here as a required
        ' foreign key.
        If Me.AccountID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, _
                              menmFields.AccountID, _
                              "AccountID", "", "")
            Return False
        End If
        objGXAccounts = Me.GetAccount
        If objGXAccounts Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, _
                              menmFields.AccountID, _
                              "AccountID", "", "")
            Return False
        End If
        ' InStr returns 0 only when TypeCode does not occur in "A", so "A" passes. An empty
        ' TypeCode also passes, because InStr returns 1 for an empty search string.
        If InStr("A", objGXAccounts.TypeCode) = 0 Then
            glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, _
                              menmFields.AccountID, _
                              "AccountID", "", "")
            Return False
        End If
        If objGXAccounts.IsUserPostable = False Then
            glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, _
                              menmFields.AccountID, _
                              "AccountID", "", "")
            Return False
        End If
        If mdecQuantity < mcdecQuantityMinValue Or _
                mdecQuantity > mcdecQuantityMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, _
                              menmFields.Quantity, _
                              "Quantity", mcdecQuantityMinValue.ToString, mcdecQuantityMaxValue.ToString)
            Return False
        End If
        If mdecUnitValue < mcdecUnitValueMinValue Or _
                mdecUnitValue > mcdecUnitValueMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, _
                              menmFields.UnitValue, _
                              "UnitValue", mcdecUnitValueMinValue.ToString, mcdecUnitValueMaxValue.ToString)
            Return False
        ElseIf Not utlCmn.CheckDecimals(mdecUnitValue, 2) Then
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, _
                              menmFields.UnitValue, _
                              "UnitValue", mcdecUnitValueMinValue.ToString, mcdecUnitValueMaxValue.ToString)
            Return False
        End If

        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' Only the key fields matter here; RowID, Quantity and UnitValue are not consulted.
        If prvGXAccountFairMarketValues.Exists(mintYear, mintMonth, mstrAccountID) = False Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        Return True

    End Function

    Public Function GetAccount() As clsGXAccounts
        ' An empty ID returns Nothing without any lookup, which validation reports as a missing
        ' foreign record.
        If mstrAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrAccountID)
        End If
    End Function

    Public Function GetListKey() As String
        ' Numbers are joined without padding, so month 4 appears as "4", not "04", in the key.
        Return mintYear & "," & _
            mintMonth & "," & _
            mstrAccountID
    End Function

    Public Function Clone() As clsGXAccountFairMarketValues
        ' Shallow copy: all fields are strings or value types, so the copy can be changed without
        ' affecting the source.
        Return CType(Me.MemberwiseClone, clsGXAccountFairMarketValues)
    End Function

    Public Sub New(ByVal intYear As Integer, _
            ByVal intMonth As Integer, _
            ByVal strAccountID As String, _
            ByVal decQuantity As Decimal, _
            ByVal decUnitValue As Decimal)
        ' Assigns fields directly, bypassing the setters, so values are neither trimmed nor
        ' rounded and a Nothing account ID is stored as Nothing.
        mintYear = intYear
        mintMonth = intMonth
        mstrAccountID = strAccountID
        mdecQuantity = decQuantity
        mdecUnitValue = decUnitValue
    End Sub

    ''' <summary>
    ''' Leaves the defaults, so Year is 0 and fails the 1900 minimum until it is set.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Function IsValidForInsert() As Boolean

        ' Insert and update share the same checks; neither adds rules of its own.
        If Not IsValidForInsertUpdateGen() Then Return False

        Return True

    End Function

    Public Function IsValidForUpdate() As Boolean

        If Not IsValidForInsertUpdateGen() Then Return False

        Return True

    End Function

    Public Function IsValidForDelete() As Boolean

        If Not IsValidForDeleteGen() Then Return False

        Return True

    End Function
End Class
