' Holds the fair market value of one account for one month of one year, as a quantity and a unit
' value, and validates it for insert, update and delete. The setters trim AccountID and round
' Quantity to 3 and UnitValue to 4 decimal places. IsValidForInsertUpdateGen then checks the year
' and month ranges and the two decimal ranges. It also requires AccountID to name an existing,
' user-postable account whose type code occurs in "A". Year, month and account together identify a
' record, both for the delete check and for GetListKey.
Namespace AEDB
Friend Class clsGXAccountFairMarketValues

    '  Private variables to hold the property values

    Protected mstrRowID As String = String.Empty
    Protected mintYear As Integer
    Protected mintMonth As Integer
    Protected mstrAccountID As String = String.Empty
    Protected mdecQuantity As Decimal
    Protected mdecUnitValue As Decimal

    '  Constant variable to define the column lengths
    Friend Const mcintYearMinValue As Integer = 1900
    Friend Const mcintYearMaxValue As Integer = 2999
    Friend Const mcintMonthMinValue As Integer = 1
    Friend Const mcintMonthMaxValue As Integer = 12
    Friend Const mcdecQuantityMinValue As Decimal = -99999999.999D
    Friend Const mcdecQuantityMaxValue As Decimal = 99999999.999D
    Friend Const mcdecUnitValueMinValue As Decimal = 0D
    Friend Const mcdecUnitValueMaxValue As Decimal = 99999999.99D

    '  Constant variable to define the column positions
    Friend Enum menmFields
        RowID = 14
        Year
        Month
        AccountID
        Quantity
        UnitValue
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

    Public Property Year() As Integer
        Get
            Return mintYear
        End Get
        Set(ByVal Value As Integer)
            mintYear = Value
        End Set
    End Property

    Public Property Month() As Integer
        Get
            Return mintMonth
        End Get
        Set(ByVal Value As Integer)
            mintMonth = Value
        End Set
    End Property

    Public Property AccountID() As String
        Get
            Return mstrAccountID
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
            Return mdecQuantity
        End Get
        Set(ByVal Value As Decimal)
            ' Math.Round on a Decimal rounds halves to the even digit, so 1.0005 becomes 1.000 and
            ' 1.0015 becomes 1.002.
            mdecQuantity = Math.Round(Value, 3)
        End Set
    End Property

    Public Property UnitValue() As Decimal
        Get
            Return mdecUnitValue
        End Get
        Set(ByVal Value As Decimal)
            ' Four places for the unit value, so 2.123456 becomes 2.1235.
            mdecUnitValue = Math.Round(Value, 4)
        End Set
    End Property

    ''' <summary>
    ''' Checks run in this order, and the first failure is recorded through glbError and returns
    ''' False. The setter rounds first, so a quantity of 99999999.9996 is stored as 100000000.000
    ''' and then fails the range check below.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        Dim objTestAcct As AEDB.clsGXAccounts

        If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        If mintYear < mcintYearMinValue Or mintYear > mcintYearMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Year, "Year", mcintYearMinValue.ToString(), mcintYearMaxValue.ToString())
            Return False
        End If

        If mintMonth < mcintMonthMinValue Or mintMonth > mcintMonthMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Month, "Month", mcintMonthMinValue.ToString(), mcintMonthMaxValue.ToString())
            Return False
        End If

        If (Len(mstrAccountID) <> 0) And (Len(mstrAccountID) <> 36) Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If

        ' AccountID is required. The account is loaded once and reused for the type-code and
        ' postable checks.
        If mstrAccountID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.AccountID, "AccountID", "", "")
            Return False
        Else
            objTestAcct = GetAccount()

            If objTestAcct Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.AccountID, "AccountID", "", "")
                Return False
            End If

            ' InStr gives the position of TypeCode within "A": "A" gives 1 and passes, and any
            ' other single letter gives 0 and fails.
            If InStr("A", objTestAcct.TypeCode) = 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.AccountID, "AccountID", "", "")
                Return False
            End If

            ' A non-postable account is reported with the class-code message.
            If Not objTestAcct.IsUserPostable Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.AccountID, "AccountID", "", "")
                Return False
            End If

        End If

        If mdecQuantity < mcdecQuantityMinValue Or mdecQuantity > mcdecQuantityMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Quantity, "Quantity", mcdecQuantityMinValue.ToString(), mcdecQuantityMaxValue.ToString())
            Return False
        End If

        ' Zero is allowed for UnitValue; negatives are not.
        If mdecUnitValue < mcdecUnitValueMinValue Or mdecUnitValue > mcdecUnitValueMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.UnitValue, "UnitValue", mcdecUnitValueMinValue.ToString(), mcdecUnitValueMaxValue.ToString())
            Return False
        End If

        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' Looks up the record by year, month and account, the same three values GetListKey joins.
        If Not prvGXAccountFairMarketValues.Exists(mintYear, mintMonth, mstrAccountID) Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        Return True

    End Function


    Public Function GetAccount() As AEDB.clsGXAccounts

        If mstrAccountID = String.Empty Then Return Nothing

        Return prvGXAccounts.GetByKey(mstrAccountID)

    End Function

    Public Function GetListKey() As String

        ' Numbers are joined without padding, so month 3 appears as "3", not "03", between the
        ' year and the account ID.
        Return mintYear & "," & mintMonth & "," & mstrAccountID

    End Function

    Public Function Clone() As clsGXAccountFairMarketValues

        Return CType(MemberwiseClone(), clsGXAccountFairMarketValues)

    End Function

    ''' <summary>
    ''' Assigns the fields directly, so Quantity and UnitValue are not rounded and AccountID is not
    ''' trimmed as the setters would do.
    ''' </summary>
    Public Sub New(ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strAccountID As String, ByVal decQuantity As Decimal, ByVal decUnitValue As Decimal)
        mintYear = intYear
        mintMonth = intMonth
        mstrAccountID = strAccountID
        mdecQuantity = decQuantity
        mdecUnitValue = decUnitValue
    End Sub

    Public Sub New()
        '  Nothing to do.
    End Sub

    ''' <summary>
    ''' Insert and update share the same checks.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean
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
End Namespace
