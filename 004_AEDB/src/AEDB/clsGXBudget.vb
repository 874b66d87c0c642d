' Holds one budget row, which is a fiscal year and account pair with twelve monthly amounts, and
' supports validating, totalling, combining and sorting such rows. IsValidForInsert,
' IsValidForUpdate and IsValidForDelete pass through to the Gen checks. Those checks look up the
' fiscal year, account and budget through prvGXFiscalYears, prvGXAccounts and prvGXBudget, and
' report the first failure through glbError. The Month indexer maps 1 to 12 onto the monthly
' properties, so reset, add, subtract, copy and the date-range total all go through the rounding
' setters. Account description, class, type and number are loaded once from mgrGXAccounts and then
' cached, and CompareTo sorts on that cached data.
Namespace AEDB
Friend Class clsGXBudget
    Implements IComparable(Of clsGXBudget)

#Region "   Declarations"
    ''' <summary>
    ''' The four key fields start as String.Empty rather than Nothing, and their setters keep them
    ''' that way. Validation can therefore test emptiness with Len and "=" without a null check.
    ''' </summary>
    Protected mstrRowID As String = String.Empty
    Protected mstrBudgetID As String = String.Empty
    Protected mstrFiscalYearID As String = String.Empty
    Protected mstrAccountID As String = String.Empty
    ''' <summary>
    ''' Monthly amounts, index 1 to 12 through Month. Values set through the properties are rounded
    ''' to 4 decimal places, but the 14-argument constructor stores them unrounded.
    ''' </summary>
    Protected mdecJan As Decimal
    Protected mdecFeb As Decimal
    Protected mdecMar As Decimal
    Protected mdecApr As Decimal
    Protected mdecMay As Decimal
    Protected mdecJun As Decimal
    Protected mdecJul As Decimal
    Protected mdecAug As Decimal
    Protected mdecSep As Decimal
    Protected mdecOct As Decimal
    Protected mdecNov As Decimal
    Protected mdecDec As Decimal
    ''' <summary>
    ''' Cached account details. Nothing, or no value for mintAcctNum, means "not yet loaded". The
    ''' first read of any one of them fills all four, and nothing clears them later, including a
    ''' change to AccountID.
    ''' </summary>
    Private mstrDescription As String = Nothing
    Private mstrClassCode As String = Nothing
    Private mstrType As String = Nothing
    Private mintAcctNum As Integer? = Nothing

    ''' <summary>
    ''' Field identifiers passed to glbError.SetError so a failure can be tied to one field. Each
    ''' month's value follows the one before it, from Jan at 123 to Dec at 134.
    ''' </summary>
    Friend Enum menmFields
        RowID = 119
        BudgetID = 120
        FiscalYearID = 121
        AccountID = 122
        Jan = 123
        Feb = 124
        Mar = 125
        Apr = 126
        May = 127
        Jun = 128
        Jul = 129
        Aug = 130
        Sep = 131
        Oct = 132
        Nov = 133
        Dec = 134
    End Enum

    ''' <summary>
    ''' Each month has its own bound pair, and every pair is ±99,999,999.99.
    ''' IsValidForInsertUpdateGen checks against them and passes them as text into the range error.
    ''' </summary>
    Friend Const mcdecJanMinValue As Decimal = -99999999.99D
    Friend Const mcdecJanMaxValue As Decimal = 99999999.99D
    Friend Const mcdecFebMinValue As Decimal = -99999999.99D
    Friend Const mcdecFebMaxValue As Decimal = 99999999.99D
    Friend Const mcdecMarMinValue As Decimal = -99999999.99D
    Friend Const mcdecMarMaxValue As Decimal = 99999999.99D
    Friend Const mcdecAprMinValue As Decimal = -99999999.99D
    Friend Const mcdecAprMaxValue As Decimal = 99999999.99D
    Friend Const mcdecMayMinValue As Decimal = -99999999.99D
    Friend Const mcdecMayMaxValue As Decimal = 99999999.99D
    Friend Const mcdecJunMinValue As Decimal = -99999999.99D
    Friend Const mcdecJunMaxValue As Decimal = 99999999.99D
    Friend Const mcdecJulMinValue As Decimal = -99999999.99D
    Friend Const mcdecJulMaxValue As Decimal = 99999999.99D
    Friend Const mcdecAugMinValue As Decimal = -99999999.99D
    Friend Const mcdecAugMaxValue As Decimal = 99999999.99D
    Friend Const mcdecSepMinValue As Decimal = -99999999.99D
    Friend Const mcdecSepMaxValue As Decimal = 99999999.99D
    Friend Const mcdecOctMinValue As Decimal = -99999999.99D
    Friend Const mcdecOctMaxValue As Decimal = 99999999.99D
    Friend Const mcdecNovMinValue As Decimal = -99999999.99D
    Friend Const mcdecNovMaxValue As Decimal = 99999999.99D
    Friend Const mcdecDecMinValue As Decimal = -99999999.99D
    Friend Const mcdecDecMaxValue As Decimal = 99999999.99D
#End Region

    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal strValue As String)
            ' Nothing becomes String.Empty and other input is trimmed, so " abc " is stored as
            ' "abc". BudgetID, FiscalYearID and AccountID follow the same rule.
            If strValue Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = strValue.Trim
            End If
        End Set
    End Property

    Public Property BudgetID() As String
        Get
            Return mstrBudgetID
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then
                mstrBudgetID = String.Empty
            Else
                mstrBudgetID = strValue.Trim
            End If
        End Set
    End Property

    Public Property FiscalYearID() As String
        Get
            Return mstrFiscalYearID
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then
                mstrFiscalYearID = String.Empty
            Else
                mstrFiscalYearID = strValue.Trim
            End If
        End Set
    End Property

    Public Property AccountID() As String
        Get
            Return mstrAccountID
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then
                mstrAccountID = String.Empty
            Else
                mstrAccountID = strValue.Trim
            End If
        End Set
    End Property

    Public Property Jan() As Decimal
        Get
            Return mdecJan
        End Get
        Set(ByVal decValue As Decimal)
            ' Math.Round with no mode uses round-half-to-even. For example, 2.00005 becomes 2.0000
            ' and 2.00015 becomes 2.0002. Every other month setter rounds the same way.
            mdecJan = Math.Round(decValue, 4)
        End Set
    End Property

    Public Property Feb() As Decimal
        Get
            Return mdecFeb
        End Get
        Set(ByVal decValue As Decimal)
            mdecFeb = Math.Round(decValue, 4)
        End Set
    End Property

    Public Property Mar() As Decimal
        Get
            Return mdecMar
        End Get
        Set(ByVal decValue As Decimal)
            mdecMar = Math.Round(decValue, 4)
        End Set
    End Property

    Public Property Apr() As Decimal
        Get
            Return mdecApr
        End Get
        Set(ByVal decValue As Decimal)
            mdecApr = Math.Round(decValue, 4)
        End Set
    End Property

    Public Property May() As Decimal
        Get
            Return mdecMay
        End Get
        Set(ByVal decValue As Decimal)
            mdecMay = Math.Round(decValue, 4)
        End Set
    End Property

    Public Property Jun() As Decimal
        Get
            Return mdecJun
        End Get
        Set(ByVal decValue As Decimal)
            mdecJun = Math.Round(decValue, 4)
        End Set
    End Property

    Public Property Jul() As Decimal
        Get
            Return mdecJul
        End Get
        Set(ByVal decValue As Decimal)
            mdecJul = Math.Round(decValue, 4)
        End Set
    End Property

    Public Property Aug() As Decimal
        Get
            Return mdecAug
        End Get
        Set(ByVal decValue As Decimal)
            mdecAug = Math.Round(decValue, 4)
        End Set
    End Property

    Public Property Sep() As Decimal
        Get
            Return mdecSep
        End Get
        Set(ByVal decValue As Decimal)
            mdecSep = Math.Round(decValue, 4)
        End Set
    End Property

    Public Property Oct() As Decimal
        Get
            Return mdecOct
        End Get
        Set(ByVal decValue As Decimal)
            mdecOct = Math.Round(decValue, 4)
        End Set
    End Property

    Public Property Nov() As Decimal
        Get
            Return mdecNov
        End Get
        Set(ByVal decValue As Decimal)
            mdecNov = Math.Round(decValue, 4)
        End Set
    End Property

    Public Property Dec() As Decimal
        Get
            Return mdecDec
        End Get
        Set(ByVal decValue As Decimal)
            mdecDec = Math.Round(decValue, 4)
        End Set
    End Property

    ''' <summary>
    ''' Shared rule set for insert and update. It stops at the first failure, sets one error, and
    ''' returns False. The order is ID formats, then fiscal year presence and existence, then
    ''' account presence, existence and class, then each month's range Jan to Dec, and finally pair
    ''' uniqueness.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        Dim objAccount As clsGXAccounts
        Dim objBudget As clsGXBudget = Nothing

        ' An ID may be empty or exactly 36 characters. A 35- or 37-character value fails here
        ' before any lookup is attempted.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(4754, menmFields.RowID, "RowID", , )
            Return False
        End If

        If Len(mstrBudgetID) <> 0 And Len(mstrBudgetID) <> 36 Then
            glbError.SetError(4754, menmFields.BudgetID, "BudgetID", , )
            Return False
        End If

        If Len(mstrFiscalYearID) <> 0 And Len(mstrFiscalYearID) <> 36 Then
            glbError.SetError(4754, menmFields.FiscalYearID, "FiscalYearID", , )
            Return False
        End If

        ' Unlike RowID and BudgetID, the fiscal year must be present and must resolve through
        ' GetFiscalYear.
        If mstrFiscalYearID = String.Empty Then
            glbError.SetError(3033, menmFields.FiscalYearID, "FiscalYearID", , )
            Return False
        Else
            If GetFiscalYear() Is Nothing Then
                glbError.SetError(3018, menmFields.FiscalYearID, "FiscalYearID", , )
                Return False
            End If
        End If

        If Len(mstrAccountID) <> 0 And Len(mstrAccountID) <> 36 Then
            glbError.SetError(4754, menmFields.AccountID, "AccountID", , )
            Return False
        End If

        If mstrAccountID = String.Empty Then
            glbError.SetError(3033, menmFields.AccountID, "AccountID", , )
            Return False
        Else
            objAccount = GetAccount()
            If objAccount Is Nothing Then
                glbError.SetError(3018, menmFields.AccountID, "AccountID", , )
                Return False
            End If
            ' InStr returns 0 when the class code does not occur inside "PDSHT". For example, "S"
            ' passes and "X" fails with error 4764.
            If InStr("PDSHT", objAccount.ClassCode) = 0 Then
                glbError.SetError(4764, menmFields.AccountID, "AccountID", , )
                Return False
            End If
        End If

        ' Month values normally arrive rounded, but Add, Subtract or direct setting can push them
        ' past the bounds. The range is only enforced here.
        If mdecJan < mcdecJanMinValue Or mdecJan > mcdecJanMaxValue Then
            glbError.SetError(4752, menmFields.Jan, "Jan", mcdecJanMinValue.ToString, mcdecJanMaxValue.ToString)
            Return False
        End If

        If mdecFeb < mcdecFebMinValue Or mdecFeb > mcdecFebMaxValue Then
            glbError.SetError(4752, menmFields.Feb, "Feb", mcdecFebMinValue.ToString, mcdecFebMaxValue.ToString)
            Return False
        End If

        If mdecMar < mcdecMarMinValue Or mdecMar > mcdecMarMaxValue Then
            glbError.SetError(4752, menmFields.Mar, "Mar", mcdecMarMinValue.ToString, mcdecMarMaxValue.ToString)
            Return False
        End If

        If mdecApr < mcdecAprMinValue Or mdecApr > mcdecAprMaxValue Then
            glbError.SetError(4752, menmFields.Apr, "Apr", mcdecAprMinValue.ToString, mcdecAprMaxValue.ToString)
            Return False
        End If

        If mdecMay < mcdecMayMinValue Or mdecMay > mcdecMayMaxValue Then
            glbError.SetError(4752, menmFields.May, "May", mcdecMayMinValue.ToString, mcdecMayMaxValue.ToString)
            Return False
        End If

        If mdecJun < mcdecJunMinValue Or mdecJun > mcdecJunMaxValue Then
            glbError.SetError(4752, menmFields.Jun, "Jun", mcdecJunMinValue.ToString, mcdecJunMaxValue.ToString)
            Return False
        End If

        If mdecJul < mcdecJulMinValue Or mdecJul > mcdecJulMaxValue Then
            glbError.SetError(4752, menmFields.Jul, "Jul", mcdecJulMinValue.ToString, mcdecJulMaxValue.ToString)
            Return False
        End If

        If mdecAug < mcdecAugMinValue Or mdecAug > mcdecAugMaxValue Then
            glbError.SetError(4752, menmFields.Aug, "Aug", mcdecAugMinValue.ToString, mcdecAugMaxValue.ToString)
            Return False
        End If

        If mdecSep < mcdecSepMinValue Or mdecSep > mcdecSepMaxValue Then
            glbError.SetError(4752, menmFields.Sep, "Sep", mcdecSepMinValue.ToString, mcdecSepMaxValue.ToString)
            Return False
        End If

        If mdecOct < mcdecOctMinValue Or mdecOct > mcdecOctMaxValue Then
            glbError.SetError(4752, menmFields.Oct, "Oct", mcdecOctMinValue.ToString, mcdecOctMaxValue.ToString)
            Return False
        End If

        If mdecNov < mcdecNovMinValue Or mdecNov > mcdecNovMaxValue Then
            glbError.SetError(4752, menmFields.Nov, "Nov", mcdecNovMinValue.ToString, mcdecNovMaxValue.ToString)
            Return False
        End If

        If mdecDec < mcdecDecMinValue Or mdecDec > mcdecDecMaxValue Then
            glbError.SetError(4752, menmFields.Dec, "Dec", mcdecDecMinValue.ToString, mcdecDecMaxValue.ToString)
            Return False
        End If

        ' Uniqueness of the fiscal year and account pair. An existing row with the same pair is
        ' accepted only if its RowID equals this object's. So re-saving the same row passes, but a
        ' new row with an empty RowID fails against any stored row for that pair.
        objBudget = prvGXBudget.GetByFiscalYearIDAccountID(mstrFiscalYearID, mstrAccountID)
        If Not objBudget Is Nothing Then
            If objBudget.RowID <> mstrRowID Then
                glbError.SetError(4877, menmFields.FiscalYearID, "FiscalYearID, AccountID", , )
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Deletion only requires that a budget with this BudgetID exists in prvGXBudget. The error is
    ''' reported without a field identifier.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean
        If Not prvGXBudget.Exists(mstrBudgetID) Then
            glbError.SetError(3017, , , )
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' An empty ID returns Nothing without a lookup. Validation treats that result the same as an
    ''' unknown key.
    ''' </summary>
    Public Function GetFiscalYear() As clsGXFiscalYears
        If mstrFiscalYearID = String.Empty Then Return Nothing
        Return prvGXFiscalYears.GetByKey(mstrFiscalYearID)
    End Function

    Public Function GetAccount() As clsGXAccounts
        If mstrAccountID = String.Empty Then Return Nothing
        Return prvGXAccounts.GetByKey(mstrAccountID)
    End Function

#Region "   Constructor, GetListKey"
    ''' <summary>
    ''' Primary list key is BudgetID. GetAlternateListKey gives AccountID for lookups by account.
    ''' </summary>
    Public Function GetListKey() As String
        Return mstrBudgetID
    End Function

    ''' <summary>
    ''' MemberwiseClone copies every field. That includes the cached account details, so a clone
    ''' needs no further account lookup.
    ''' </summary>
    Public Function Clone() As clsGXBudget
        Return DirectCast(MemberwiseClone(), clsGXBudget)
    End Function

    ''' <summary>
    ''' Sets the keys and amounts directly, bypassing the trimming and rounding setters. Row and
    ''' budget IDs stay empty, and the account cache is left to load on first read.
    ''' </summary>
    Public Sub New(ByVal strFiscalYearID As String, ByVal strAccountID As String, _
                   ByVal decJan As Decimal, ByVal decFeb As Decimal, ByVal decMar As Decimal, _
                   ByVal decApr As Decimal, ByVal decMay As Decimal, ByVal decJun As Decimal, _
                   ByVal decJul As Decimal, ByVal decAug As Decimal, ByVal decSep As Decimal, _
                   ByVal decOct As Decimal, ByVal decNov As Decimal, ByVal decDec As Decimal)
        mstrFiscalYearID = strFiscalYearID
        mstrAccountID = strAccountID
        mdecJan = decJan
        mdecFeb = decFeb
        mdecMar = decMar
        mdecApr = decApr
        mdecMay = decMay
        mdecJun = decJun
        mdecJul = decJul
        mdecAug = decAug
        mdecSep = decSep
        mdecOct = decOct
        mdecNov = decNov
        mdecDec = decDec
    End Sub

    Public Sub New()
    End Sub

#End Region

#Region "   Code from Template for user routines"
    ''' <summary>
    ''' Sums the twelve months as stored. With every month inside the ±99,999,999.99 bounds, the
    ''' total fits easily in Decimal.
    ''' </summary>
    Public ReadOnly Property Total() As Decimal
        Get
            Return Jan + Feb + Mar + Apr + May + Jun + _
                   Jul + Aug + Sep + Oct + Nov + Dec
        End Get
    End Property

    ''' <summary>
    ''' Default property, so a budget object can be indexed as obj(start, end). It adds the amount
    ''' for the month of dteStart, then steps forward one month until the date is no longer before
    ''' dteEnd. The end is exclusive and only the month number is used, never the year. For example,
    ''' 15 Jan to 15 Mar adds Jan and Feb, and a 14-month range adds two months twice. A start on or
    ''' after the end gives 0.
    ''' </summary>
    Default Public ReadOnly Property TotalByDateRange(ByVal dteStart As Date, ByVal dteEnd As Date) As Decimal
        Get
            Dim decTotal As Decimal

            decTotal = 0
            While (dteStart < dteEnd)
                decTotal += Month(dteStart.Month)
                ' AddMonths clamps to the last valid day. For example, 31 Jan steps to the end of
                ' February, and later steps keep that shorter day.
                dteStart = dteStart.AddMonths(1)
            End While
            Return decTotal
        End Get
    End Property

    ''' <summary>
    ''' Maps 1 to 11 onto Jan to Nov. Any other value, including 0, 12, 13 and negatives, reads and
    ''' writes Dec. The setter goes through the month properties, so written values are rounded to 4
    ''' places.
    ''' </summary>
    Public Property Month(ByVal intMonth As Integer) As Decimal
        Get
            Select Case intMonth
                Case 1
                    Return Jan
                Case 2
                    Return Feb
                Case 3
                    Return Mar
                Case 4
                    Return Apr
                Case 5
                    Return May
                Case 6
                    Return Jun
                Case 7
                    Return Jul
                Case 8
                    Return Aug
                Case 9
                    Return Sep
                Case 10
                    Return Oct
                Case 11
                    Return Nov
            End Select
            Return Dec
        End Get
        Set(ByVal value As Decimal)
            Select Case intMonth
                Case 1
                    Jan = value
                Case 2
                    Feb = value
                Case 3
                    Mar = value
                Case 4
                    Apr = value
                Case 5
                    May = value
                Case 6
                    Jun = value
                Case 7
                    Jul = value
                Case 8
                    Aug = value
                Case 9
                    Sep = value
                Case 10
                    Oct = value
                Case 11
                    Nov = value
                Case Else
                    Dec = value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Loads the account on first read and fills all four cached details in one pass. Class "S"
    ''' accounts get three leading spaces, so " " plus the account string indents them in lists. A
    ''' missing account yields an empty description and class and an account number of 0.
    ''' </summary>
    Public ReadOnly Property Description() As String
        Get
            Dim objAcct As clsGXAccounts

            If (mstrDescription Is Nothing) Then
                objAcct = mgrGXAccounts.GetAccount(Me.AccountID)
                If (objAcct Is Nothing) Then
                    mstrDescription = String.Empty
                    mstrClassCode = String.Empty
                    mstrType = Nothing
                    mintAcctNum = 0
                Else
                    mstrClassCode = objAcct.ClassCode
                    If (objAcct.ClassCode = "S") Then
                        mstrDescription = "   " + objAcct.AccountString
                    Else
                        mstrDescription = objAcct.AccountString
                    End If
                    mstrType = objAcct.TypeCode
                    mintAcctNum = objAcct.AccountNumber
                End If
            End If
            Return mstrDescription
        End Get
    End Property

    ''' <summary>
    ''' Same lazy load as Description. Whichever of the four properties is read first decides when
    ''' the account lookup happens.
    ''' </summary>
    Public ReadOnly Property ClassCode() As String
        Get
            Dim objAcct As clsGXAccounts

            If (mstrClassCode Is Nothing) Then
                objAcct = mgrGXAccounts.GetAccount(Me.AccountID)
                If (objAcct Is Nothing) Then
                    mstrDescription = String.Empty
                    mstrClassCode = String.Empty
                    mstrType = Nothing
                    mintAcctNum = 0
                Else
                    mstrClassCode = objAcct.ClassCode
                    If (objAcct.ClassCode = "S") Then
                        mstrDescription = "   " + objAcct.AccountString
                    Else
                        mstrDescription = objAcct.AccountString
                    End If
                    mstrType = objAcct.TypeCode
                    mintAcctNum = objAcct.AccountNumber
                End If
            End If
            Return mstrClassCode
        End Get
    End Property

    ''' <summary>
    ''' When the account is missing, the type is stored as Nothing, so each later read of Type
    ''' repeats the lookup. AccountNumber instead stores String.Empty in that case.
    ''' </summary>
    Public ReadOnly Property Type() As String
        Get
            Dim objAcct As clsGXAccounts

            If (mstrType Is Nothing) Then
                objAcct = mgrGXAccounts.GetAccount(Me.AccountID)
                If (objAcct Is Nothing) Then
                    mstrDescription = String.Empty
                    mstrClassCode = String.Empty
                    mstrType = Nothing
                    mintAcctNum = 0
                Else
                    mstrClassCode = objAcct.ClassCode
                    If (objAcct.ClassCode = "S") Then
                        mstrDescription = "   " + objAcct.AccountString
                    Else
                        mstrDescription = objAcct.AccountString
                    End If
                    mstrType = objAcct.TypeCode
                    mintAcctNum = objAcct.AccountNumber
                End If
            End If
            Return mstrType
        End Get
    End Property

    ''' <summary>
    ''' Reading .Value is possible because both branches give mintAcctNum a value. A missing account
    ''' gives 0.
    ''' </summary>
    Public ReadOnly Property AccountNumber() As Integer
        Get
            Dim objAcct As clsGXAccounts

            If Not mintAcctNum.HasValue Then
                objAcct = mgrGXAccounts.GetAccount(Me.AccountID)
                If (objAcct Is Nothing) Then
                    mstrDescription = String.Empty
                    mstrClassCode = String.Empty
                    mstrType = String.Empty
                    mintAcctNum = 0
                Else
                    mstrClassCode = objAcct.ClassCode
                    If (objAcct.ClassCode = "S") Then
                        mstrDescription = "   " + objAcct.AccountString
                    Else
                        mstrDescription = objAcct.AccountString
                    End If
                    mstrType = objAcct.TypeCode
                    mintAcctNum = objAcct.AccountNumber
                End If
            End If
            Return mintAcctNum.Value
        End Get
    End Property

    ''' <summary>
    ''' True only when all twelve stored months equal 0. It uses And, not AndAlso, so every
    ''' comparison runs.
    ''' </summary>
    Public ReadOnly Property IsBudgetZero() As Boolean
        Get
            Return ((Jan = 0) And _
                    (Feb = 0) And _
                    (Mar = 0) And _
                    (Apr = 0) And _
                    (May = 0) And _
                    (Jun = 0) And _
                    (Jul = 0) And _
                    (Aug = 0) And _
                    (Sep = 0) And _
                    (Oct = 0) And _
                    (Nov = 0) And _
                    (Dec = 0))
        End Get
    End Property

    ''' <summary>
    ''' Builds a row with the account details already known, so the four cached properties never
    ''' look up the account. The monthly amounts start at 0 and both IDs stay empty.
    ''' </summary>
    Public Sub New(ByVal strFiscalYearID As String, ByVal strAccountID As String, _
                   ByVal strAccountType As String, ByVal intAccountNumber As Integer, _
                   ByVal strAccountDescription As String, ByVal strAccountClass As String)
        mstrFiscalYearID = strFiscalYearID
        mstrAccountID = strAccountID
        mstrType = strAccountType
        mintAcctNum = intAccountNumber
        mstrDescription = strAccountDescription
        mstrClassCode = strAccountClass
    End Sub

    ''' <summary>
    ''' Writes 0 to months 1 to 12 through the indexer, leaving keys and account cache untouched.
    ''' </summary>
    Public Sub ResetAmounts()
        Dim intMonth As Integer

        For intMonth = 1 To 12
            Month(intMonth) = 0
        Next
    End Sub

    ''' <summary>
    ''' Adds the other row's months to this row's, month by month. Each sum goes back through the
    ''' rounding setter. No range check happens until validation.
    ''' </summary>
    Public Sub Add(ByVal obj As clsGXBudget)
        Dim intMonth As Integer

        For intMonth = 1 To 12
            Month(intMonth) += obj.Month(intMonth)
        Next
    End Sub

    ''' <summary>
    ''' Same as Add but subtracts. For example, Jan 100 minus Jan 30 leaves 70.
    ''' </summary>
    Public Sub Subtract(ByVal obj As clsGXBudget)
        Dim intMonth As Integer

        For intMonth = 1 To 12
            Month(intMonth) -= obj.Month(intMonth)
        Next
    End Sub

    Public Sub CopyAmounts(ByVal obj As clsGXBudget)
        Dim intMonth As Integer

        For intMonth = 1 To 12
            Month(intMonth) = obj.Month(intMonth)
        Next
    End Sub

    ''' <summary>
    ''' Takes twelve amounts from a cash-flow object through its own Month(1..12). Each value is
    ''' rounded by this class's setters.
    ''' </summary>
    Public Sub CopyAmounts(ByVal obj As clsGXCashFlow)
        Dim intMonth As Integer

        For intMonth = 1 To 12
            Month(intMonth) = obj.Month(intMonth)
        Next
    End Sub

    Public Function GetAlternateListKey() As String
        Return mstrAccountID
    End Function

    ''' <summary>
    ''' Insert and update currently share the same rules. Checks for only one of them would go here
    ''' after the shared call.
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

    Public Function CompareTo(ByVal objBudget As clsGXBudget) As Integer Implements System.IComparable(Of clsGXBudget).CompareTo
        Dim intCompare As Integer

        'First sort by type (I/P/E/D)
        'Second sort by account number
        Select Case Me.Type
            Case "I"
                If objBudget.Type = "I" Then
                    intCompare = 0
                Else
                    intCompare = -1
                End If
            Case "P"
                If objBudget.Type = "P" Then
                    intCompare = 0
                ElseIf objBudget.Type = "I" Then
                    intCompare = 1
                Else
                    intCompare = -1
                End If
            Case "E"
                If objBudget.Type = "E" Then
                    intCompare = 0
                ElseIf objBudget.Type = "D" Then
                    intCompare = -1
                Else
                    intCompare = 1
                End If
            Case "D"
                If objBudget.Type = "D" Then
                    intCompare = 0
                Else
                    intCompare = 1
                End If
        End Select
        ' Ties on type fall through to the cached account number. For example, two E rows numbered
        ' 5000 and 5100 give -1.
        If intCompare = 0 Then intCompare = Me.AccountNumber.CompareTo(objBudget.AccountNumber)
        Return intCompare
    End Function

#End Region

End Class
End Namespace
