' Holds one cash flow row: a fiscal year, an optional account, a section code and twelve monthly
' amounts. Callers can validate the row before insert, update or delete, resolve its fiscal year
' and account, total it by quarter or year, and sort it. Each validation check stops at the first
' failure and records an error code through glbError, so only one problem is reported per call.
' Description, ClassCode and AccountNumber share one lazy account lookup that fills all three
' cached fields at once, and Quarter reads its amounts through the Month property.
Namespace AEDB
''' <summary>
''' Rows sort by section and then by account number through IComparable, so a sorted list groups
''' each section's accounts together.
''' </summary>
Friend Class clsGXCashFlow
    Implements IComparable

#Region " Variables "
    Protected mstrRowID As String = String.Empty
    Protected mstrCashFlowID As String = String.Empty
    Protected mstrFiscalYearID As String = String.Empty
    Protected mstrAccountID As String = String.Empty
    ''' <summary>
    ''' Unlike the ID fields this starts as Nothing, not empty, until the Section setter or the full
    ''' constructor assigns it.
    ''' </summary>
    Protected mstrSection As String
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
    ''' Public cache shared with mstrClassCode and mintAcctNum: Nothing means the account has not
    ''' been looked up yet, and any one of the three lazy properties fills all three.
    ''' </summary>
    Public mstrDescription As String = Nothing
    Public mstrClassCode As String = Nothing
    ''' <summary>
    ''' Cached result of LastYearTotal; it stays filled for the life of the object, and Clone copies
    ''' it.
    ''' </summary>
    Public mdecLastYearTotal As Decimal? = Nothing
    Private mblnActual As Boolean
    ''' <summary>
    ''' Nothing means the account number has not been looked up; after a lookup with no matching
    ''' account it holds 0.
    ''' </summary>
    Public mintAcctNum As Integer? = Nothing
#End Region

#Region " Public Types "
    ''' <summary>
    ''' Values passed to glbError.SetError to tell it which field failed validation.
    ''' </summary>
    Friend Enum menmFields
        RowID = 184
        CashFlowID = 185
        FiscalYearID = 186
        AccountID = 187
        Section = 188
        Jan = 189
        Feb = 190
        Mar = 191
        Apr = 192
        May = 193
        Jun = 194
        Jul = 195
        Aug = 196
        Sep = 197
        Oct = 198
        Nov = 199
        Dec = 200
    End Enum
#End Region

#Region " Constants "
    ''' <summary>
    ''' Every month shares the same inclusive range, checked in IsValidForInsertUpdateGen. The
    ''' setters round to four decimals, so a stored value such as 99999999.9949 is still inside the
    ''' range.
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

#Region " Properties "
    ''' <summary>
    ''' Each ID and section setter turns Nothing into an empty string and trims surrounding spaces.
    ''' For example, " B " is stored as "B", so lookups and comparisons see the trimmed value.
    ''' </summary>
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

    Public Property CashFlowID() As String
        Get
            Return mstrCashFlowID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrCashFlowID = String.Empty
            Else
                mstrCashFlowID = Value.Trim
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

    Public Property Section() As String
        Get
            Return mstrSection
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrSection = String.Empty
            Else
                mstrSection = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each month setter rounds to four decimals with Math.Round's default to-even rule. For
    ''' example, 1.23455 becomes 1.2346 and 1.23465 also becomes 1.2346.
    ''' </summary>
    Public Property Jan() As Decimal
        Get
            Return mdecJan
        End Get
        Set(ByVal Value As Decimal)
            mdecJan = Math.Round(Value, 4)
        End Set
    End Property

    Public Property Feb() As Decimal
        Get
            Return mdecFeb
        End Get
        Set(ByVal Value As Decimal)
            mdecFeb = Math.Round(Value, 4)
        End Set
    End Property

    Public Property Mar() As Decimal
        Get
            Return mdecMar
        End Get
        Set(ByVal Value As Decimal)
            mdecMar = Math.Round(Value, 4)
        End Set
    End Property

    Public Property Apr() As Decimal
        Get
            Return mdecApr
        End Get
        Set(ByVal Value As Decimal)
            mdecApr = Math.Round(Value, 4)
        End Set
    End Property

    Public Property May() As Decimal
        Get
            Return mdecMay
        End Get
        Set(ByVal Value As Decimal)
            mdecMay = Math.Round(Value, 4)
        End Set
    End Property

    Public Property Jun() As Decimal
        Get
            Return mdecJun
        End Get
        Set(ByVal Value As Decimal)
            mdecJun = Math.Round(Value, 4)
        End Set
    End Property

    Public Property Jul() As Decimal
        Get
            Return mdecJul
        End Get
        Set(ByVal Value As Decimal)
            mdecJul = Math.Round(Value, 4)
        End Set
    End Property

    Public Property Aug() As Decimal
        Get
            Return mdecAug
        End Get
        Set(ByVal Value As Decimal)
            mdecAug = Math.Round(Value, 4)
        End Set
    End Property

    Public Property Sep() As Decimal
        Get
            Return mdecSep
        End Get
        Set(ByVal Value As Decimal)
            mdecSep = Math.Round(Value, 4)
        End Set
    End Property

    Public Property Oct() As Decimal
        Get
            Return mdecOct
        End Get
        Set(ByVal Value As Decimal)
            mdecOct = Math.Round(Value, 4)
        End Set
    End Property

    Public Property Nov() As Decimal
        Get
            Return mdecNov
        End Get
        Set(ByVal Value As Decimal)
            mdecNov = Math.Round(Value, 4)
        End Set
    End Property

    Public Property Dec() As Decimal
        Get
            Return mdecDec
        End Get
        Set(ByVal Value As Decimal)
            mdecDec = Math.Round(Value, 4)
        End Set
    End Property
#End Region

#Region " Public Functions "
    ''' <summary>
    ''' Runs the checks in a fixed order: ID lengths, fiscal year present and found, account found
    ''' with an allowed class, section known, each month in range, and finally uniqueness. Insert
    ''' and update both use it, so a change here affects both paths.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        Dim datOtherCashFlow As clsGXCashFlow = Nothing
        Dim datOtherAccounts As clsGXAccounts

        ' An ID must be either empty or exactly 36 characters long; any other length is rejected
        ' before any lookup is made.
        If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
            glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
            Return False
        End If
        If (Len(mstrCashFlowID) <> 0) And (Len(mstrCashFlowID) <> 36) Then
            glbError.SetError(4754, menmFields.CashFlowID, "CashFlowID", "", "")
            Return False
        End If
        If (Len(mstrFiscalYearID) <> 0) And (Len(mstrFiscalYearID) <> 36) Then
            glbError.SetError(4754, menmFields.FiscalYearID, "FiscalYearID", "", "")
            Return False
        End If

        ' The fiscal year is required, whereas the account below is optional.
        If mstrFiscalYearID = String.Empty Then
            glbError.SetError(3033, menmFields.FiscalYearID, "FiscalYearID", "", "")
            Return False
        End If
        ' GetFiscalYear looks up the key, so a well-formed ID that matches no stored fiscal year
        ' still fails here.
        If GetFiscalYear() Is Nothing Then
            glbError.SetError(3018, menmFields.FiscalYearID, "FiscalYearID", "", "")
            Return False
        End If

        If (Len(mstrAccountID) <> 0) And (Len(mstrAccountID) <> 36) Then
            glbError.SetError(4754, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If
        ' A blank account skips both the existence check and the class check.
        If mstrAccountID <> String.Empty Then
            datOtherAccounts = GetAccount()
            If datOtherAccounts Is Nothing Then
                glbError.SetError(3018, menmFields.AccountID, "AccountID", "", "")
                Return False
            End If
            ' InStr returns 0 when the class code is not found in the allowed letters. For
            ' example, class "H" passes and class "A" fails.
            If InStr("PDSHT", datOtherAccounts.ClassCode) = 0 Then
                glbError.SetError(4764, menmFields.AccountID, "AccountID", "", "")
                Return False
            End If
        End If

        ' The section must appear in the CashflowSection static list. Because the Section setter
        ' turns Nothing into an empty string, an unset section is checked as an empty string.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.CashflowSection, mstrSection) Then
            glbError.SetError(3029, menmFields.Section, "Section", "", "")
            Return False
        End If

        If (mdecJan < mcdecJanMinValue) Or (mdecJan > mcdecJanMaxValue) Then
            glbError.SetError(4752, menmFields.Jan, "Jan", mcdecJanMinValue.ToString, mcdecJanMaxValue.ToString)
            Return False
        End If

        If (mdecFeb < mcdecFebMinValue) Or (mdecFeb > mcdecFebMaxValue) Then
            glbError.SetError(4752, menmFields.Feb, "Feb", mcdecFebMinValue.ToString, mcdecFebMaxValue.ToString)
            Return False
        End If

        If (mdecMar < mcdecMarMinValue) Or (mdecMar > mcdecMarMaxValue) Then
            glbError.SetError(4752, menmFields.Mar, "Mar", mcdecMarMinValue.ToString, mcdecMarMaxValue.ToString)
            Return False
        End If

        If (mdecApr < mcdecAprMinValue) Or (mdecApr > mcdecAprMaxValue) Then
            glbError.SetError(4752, menmFields.Apr, "Apr", mcdecAprMinValue.ToString, mcdecAprMaxValue.ToString)
            Return False
        End If

        If (mdecMay < mcdecMayMinValue) Or (mdecMay > mcdecMayMaxValue) Then
            glbError.SetError(4752, menmFields.May, "May", mcdecMayMinValue.ToString, mcdecMayMaxValue.ToString)
            Return False
        End If

        If (mdecJun < mcdecJunMinValue) Or (mdecJun > mcdecJunMaxValue) Then
            glbError.SetError(4752, menmFields.Jun, "Jun", mcdecJunMinValue.ToString, mcdecJunMaxValue.ToString)
            Return False
        End If

        If (mdecJul < mcdecJulMinValue) Or (mdecJul > mcdecJulMaxValue) Then
            glbError.SetError(4752, menmFields.Jul, "Jul", mcdecJulMinValue.ToString, mcdecJulMaxValue.ToString)
            Return False
        End If

        If (mdecAug < mcdecAugMinValue) Or (mdecAug > mcdecAugMaxValue) Then
            glbError.SetError(4752, menmFields.Aug, "Aug", mcdecAugMinValue.ToString, mcdecAugMaxValue.ToString)
            Return False
        End If

        If (mdecSep < mcdecSepMinValue) Or (mdecSep > mcdecSepMaxValue) Then
            glbError.SetError(4752, menmFields.Sep, "Sep", mcdecSepMinValue.ToString, mcdecSepMaxValue.ToString)
            Return False
        End If

        If (mdecOct < mcdecOctMinValue) Or (mdecOct > mcdecOctMaxValue) Then
            glbError.SetError(4752, menmFields.Oct, "Oct", mcdecOctMinValue.ToString, mcdecOctMaxValue.ToString)
            Return False
        End If

        If (mdecNov < mcdecNovMinValue) Or (mdecNov > mcdecNovMaxValue) Then
            glbError.SetError(4752, menmFields.Nov, "Nov", mcdecNovMinValue.ToString, mcdecNovMaxValue.ToString)
            Return False
        End If

        If (mdecDec < mcdecDecMinValue) Or (mdecDec > mcdecDecMaxValue) Then
            glbError.SetError(4752, menmFields.Dec, "Dec", mcdecDecMinValue.ToString, mcdecDecMaxValue.ToString)
            Return False
        End If

        ' Only one row may exist for each fiscal year, account and section. A match whose RowID
        ' equals this row's RowID counts as the row itself, which lets an update re-save its own
        ' row.
        datOtherCashFlow = prvGXCashFlow.GetByFiscalYearIDAccountIDSection(mstrFiscalYearID, mstrAccountID, mstrSection)
        If (Not datOtherCashFlow Is Nothing) AndAlso (datOtherCashFlow.RowID <> mstrRowID) Then
            glbError.SetError(4877, menmFields.FiscalYearID, "FiscalYearID, AccountID, Section", "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' A delete is allowed only when a row with this CashFlowID is still stored.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean
        If Not prvGXCashFlow.Exists(mstrCashFlowID) Then
            glbError.SetError(3017, "", "", "")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' An empty ID returns Nothing without calling the provider. Validation relies on this to
    ''' report a missing fiscal year.
    ''' </summary>
    Public Function GetFiscalYear() As clsGXFiscalYears
        If mstrFiscalYearID = String.Empty Then
            Return Nothing
        Else
            Return prvGXFiscalYears.GetByKey(mstrFiscalYearID)
        End If
    End Function

    ''' <summary>
    ''' Like GetFiscalYear, a blank account returns Nothing without a lookup.
    ''' </summary>
    Public Function GetAccount() As clsGXAccounts
        If mstrAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrAccountID)
        End If
    End Function

    ''' <summary>
    ''' Lists key rows by CashFlowID, not by RowID.
    ''' </summary>
    Public Function GetListKey() As String
        Return mstrCashFlowID
    End Function

    ''' <summary>
    ''' A shallow copy. The copy also carries the cached description, class code, account number and
    ''' last-year total, so it does not look them up again.
    ''' </summary>
    Public Function Clone() As clsGXCashFlow
        Return CType(MemberwiseClone(), clsGXCashFlow)
    End Function

    ''' <summary>
    ''' Assigns fields directly and bypasses the setters, so these values are not trimmed or
    ''' rounded, and a Nothing ID stays Nothing instead of becoming empty.
    ''' </summary>
    Public Sub New(ByVal strFiscalYearID As String, ByVal strAccountID As String, ByVal strSection As String, ByVal decJan As Decimal, ByVal decFeb As Decimal, ByVal decMar As Decimal, ByVal decApr As Decimal, ByVal decMay As Decimal, ByVal decJun As Decimal, ByVal decJul As Decimal, ByVal decAug As Decimal, ByVal decSep As Decimal, ByVal decOct As Decimal, ByVal decNov As Decimal, ByVal decDec As Decimal)
        Me.mstrFiscalYearID = strFiscalYearID
        Me.mstrAccountID = strAccountID
        Me.mstrSection = strSection
        Me.mdecJan = decJan
        Me.mdecFeb = decFeb
        Me.mdecMar = decMar
        Me.mdecApr = decApr
        Me.mdecMay = decMay
        Me.mdecJun = decJun
        Me.mdecJul = decJul
        Me.mdecAug = decAug
        Me.mdecSep = decSep
        Me.mdecOct = decOct
        Me.mdecNov = decNov
        Me.mdecDec = decDec
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Resolves a quarter of the fiscal year to calendar months through the Month property. For a
    ''' fiscal year beginning in July, quarter 1 means months 7, 8 and 9. Section "B" takes the
    ''' first month of the quarter (Jul), section "V" takes the last (Sep), and any other section
    ''' sums all three. Any quarter number other than 1, 2 or 3 is treated as quarter 4.
    ''' </summary>
    Default Public ReadOnly Property Quarter(ByVal intQuarter As Integer, _
                                             ByVal dteFiscalYearBegin As Date) As Decimal
        Get

            Dim decVal As Decimal = 0D

            Select Case intQuarter
                Case 1
                    If Section = "B" Then
                        ' Inside this class, Month resolves to the Month property below, so each
                        ' call returns this row's amount for that calendar month.
                        decVal += Month(dteFiscalYearBegin.AddMonths(0).Month)
                    ElseIf Section = "V" Then
                        decVal += Month(dteFiscalYearBegin.AddMonths(2).Month) 'Last Month
                    Else
                        decVal += Month(dteFiscalYearBegin.AddMonths(0).Month)
                        decVal += Month(dteFiscalYearBegin.AddMonths(1).Month)
                        decVal += Month(dteFiscalYearBegin.AddMonths(2).Month)
                    End If
                Case 2
                    If Section = "B" Then
                        decVal += Month(dteFiscalYearBegin.AddMonths(3).Month)
                    ElseIf Section = "V" Then
                        decVal += Month(dteFiscalYearBegin.AddMonths(5).Month) 'Last Month
                    Else
                        decVal += Month(dteFiscalYearBegin.AddMonths(3).Month)
                        decVal += Month(dteFiscalYearBegin.AddMonths(4).Month)
                        decVal += Month(dteFiscalYearBegin.AddMonths(5).Month)
                    End If
                Case 3
                    If Section = "B" Then
                        decVal += Month(dteFiscalYearBegin.AddMonths(6).Month)
                    ElseIf Section = "V" Then
                        decVal += Month(dteFiscalYearBegin.AddMonths(8).Month) 'Last Month
                    Else
                        decVal += Month(dteFiscalYearBegin.AddMonths(6).Month)
                        decVal += Month(dteFiscalYearBegin.AddMonths(7).Month)
                        decVal += Month(dteFiscalYearBegin.AddMonths(8).Month)
                    End If
                Case Else
                    If Section = "B" Then
                        decVal += Month(dteFiscalYearBegin.AddMonths(9).Month)
                    ElseIf Section = "V" Then
                        decVal += Month(dteFiscalYearBegin.AddMonths(11).Month) 'Last Month
                    Else
                        decVal += Month(dteFiscalYearBegin.AddMonths(9).Month)
                        decVal += Month(dteFiscalYearBegin.AddMonths(10).Month)
                        decVal += Month(dteFiscalYearBegin.AddMonths(11).Month)
                    End If
            End Select

            Return decVal
        End Get

    End Property

    ''' <summary>
    ''' Maps calendar month 1–12 to the matching amount. Any number outside 1–11, including 0 or 13,
    ''' reads or writes December. The setter goes through the month properties, so written values
    ''' are rounded as well.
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
                Case Else
                    Return Dec
            End Select
        End Get
        Set(ByVal Value As Decimal)
            Select Case intMonth
                Case 1
                    Jan = Value
                Case 2
                    Feb = Value
                Case 3
                    Mar = Value
                Case 4
                    Apr = Value
                Case 5
                    May = Value
                Case 6
                    Jun = Value
                Case 7
                    Jul = Value
                Case 8
                    Aug = Value
                Case 9
                    Sep = Value
                Case 10
                    Oct = Value
                Case 11
                    Nov = Value
                Case Else
                    Dec = Value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Loaded on first use from mgrGXAccounts. Class "S" accounts get a nine-space indent and other
    ''' accounts get six. If no account is found, empty strings and 0 are cached, so the lookup is
    ''' not repeated.
    ''' </summary>
    Public ReadOnly Property Description() As String
        Get
            If mstrDescription Is Nothing Then
                Dim acctAccounts As clsGXAccounts = mgrGXAccounts.GetAccount(Me.AccountID)
                If acctAccounts Is Nothing Then
                    mstrDescription = String.Empty
                    mstrClassCode = String.Empty
                    mintAcctNum = 0
                Else
                    mstrClassCode = acctAccounts.ClassCode
                    If acctAccounts.ClassCode = "S" Then
                        mstrDescription = "         " & acctAccounts.AccountString
                    Else
                        mstrDescription = "      " & acctAccounts.AccountString
                    End If
                    mintAcctNum = acctAccounts.AccountNumber
                End If
            End If
            Return mstrDescription
        End Get
    End Property

    ''' <summary>
    ''' Uses the same lazy fill as Description. Reading either property first also fills the other,
    ''' along with the account number.
    ''' </summary>
    Public ReadOnly Property ClassCode() As String
        Get
            If mstrClassCode Is Nothing Then
                Dim acctAccounts As clsGXAccounts = mgrGXAccounts.GetAccount(Me.AccountID)
                If acctAccounts Is Nothing Then
                    mstrDescription = String.Empty
                    mstrClassCode = String.Empty
                    mintAcctNum = 0
                Else
                    mstrClassCode = acctAccounts.ClassCode
                    If acctAccounts.ClassCode = "S" Then
                        mstrDescription = "         " & acctAccounts.AccountString
                    Else
                        mstrDescription = "      " & acctAccounts.AccountString
                    End If
                    mintAcctNum = acctAccounts.AccountNumber
                End If
            End If
            Return mstrClassCode
        End Get
    End Property

    ''' <summary>
    ''' Triggers the shared lookup when no number has been cached. The cached nullable value is then
    ''' returned as a plain Integer.
    ''' </summary>
    Public ReadOnly Property AccountNumber() As Integer
        Get
            If Not mintAcctNum.HasValue Then
                Dim acctAccounts As clsGXAccounts = mgrGXAccounts.GetAccount(Me.AccountID)
                If acctAccounts Is Nothing Then
                    mstrDescription = String.Empty
                    mstrClassCode = String.Empty
                    mintAcctNum = 0
                Else
                    mstrClassCode = acctAccounts.ClassCode
                    If acctAccounts.ClassCode = "S" Then
                        mstrDescription = "         " & acctAccounts.AccountString
                    Else
                        mstrDescription = "      " & acctAccounts.AccountString
                    End If
                    mintAcctNum = acctAccounts.AccountNumber
                End If
            End If

            Return mintAcctNum
        End Get
    End Property
    ''' <summary>
    ''' Integer division drops the last two digits. For example, account 41025 has base 410, and
    ''' account 99 has base 0.
    ''' </summary>
    Public ReadOnly Property AccountNumberBase() As Integer 'for cash flow reports (to group to base accounts)
        Get
            Return AccountNumber \ 100
        End Get
    End Property

    ''' <summary>
    ''' Sections X, B and V have no yearly total here and return 0. Every other section returns the
    ''' plain sum of the twelve stored months.
    ''' </summary>
    Public ReadOnly Property Total() As Decimal
        Get
            Select Case Section
                Case "X", "B", "V"
                    Return 0
                Case Else
                    Return mdecJan + mdecFeb + mdecMar + mdecApr + mdecMay + mdecJun + mdecJul + mdecAug + mdecSep + mdecOct + mdecNov + mdecDec
            End Select
        End Get
    End Property

    ''' <summary>
    ''' True only when all twelve months are exactly zero. A month stored as 0.0001 after rounding
    ''' makes this False.
    ''' </summary>
    Public ReadOnly Property IsFlowZero() As Boolean
        Get
            Return Me.Jan = 0 And Me.Feb = 0 And Me.Mar = 0 And Me.Apr = 0 And Me.May = 0 And Me.Jun = 0 And Me.Jul = 0 And Me.Aug = 0 And Me.Sep = 0 And Me.Oct = 0 And Me.Nov = 0 And Me.Dec = 0
        End Get
    End Property

    ''' <summary>
    ''' Builds "account,section" or "account,section,month". For example, a section "B" row with
    ''' month 3 gives "&lt;AccountID&gt;,B,3". A blank account gives a key that starts with a comma.
    ''' </summary>
    Public ReadOnly Property GetKey(Optional ByVal intMonth As Integer = -1) As String
        Get
            If intMonth = -1 Then
                Return Me.AccountID & "," & Me.Section
            Else
                Return Me.AccountID & "," & Me.Section & "," & intMonth
            End If
        End Get
    End Property

    ''' <summary>
    ''' Zeroes every month through its setter and leaves the IDs, section and cached account details
    ''' unchanged.
    ''' </summary>
    Public Sub ResetAmounts()
        Me.Jan = 0
        Me.Feb = 0
        Me.Mar = 0
        Me.Apr = 0
        Me.May = 0
        Me.Jun = 0
        Me.Jul = 0
        Me.Aug = 0
        Me.Sep = 0
        Me.Oct = 0
        Me.Nov = 0
        Me.Dec = 0
    End Sub

    ''' <summary>
    ''' Adds the source's monthly amounts to this row's amounts rather than replacing them. For
    ''' example, Jan 10 plus a source Jan of 2.5 leaves 12.5. Each sum is rounded again by its
    ''' setter, and a Nothing source raises NullReferenceException on the first member access.
    ''' </summary>
    Public Sub CopyAmounts(ByVal cfSource As clsGXCashFlow)
        Me.Jan = Me.Jan + cfSource.Jan
        Me.Feb = Me.Feb + cfSource.Feb
        Me.Mar = Me.Mar + cfSource.Mar
        Me.Apr = Me.Apr + cfSource.Apr
        Me.May = Me.May + cfSource.May
        Me.Jun = Me.Jun + cfSource.Jun
        Me.Jul = Me.Jul + cfSource.Jul
        Me.Aug = Me.Aug + cfSource.Aug
        Me.Sep = Me.Sep + cfSource.Sep
        Me.Oct = Me.Oct + cfSource.Oct
        Me.Nov = Me.Nov + cfSource.Nov
        Me.Dec = Me.Dec + cfSource.Dec
    End Sub

#End Region


    ''' <summary>
    ''' Insert and update currently apply the same shared checks.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean
        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If

        Return True
    End Function

    Public Function IsValidForUpdate() As Boolean
        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Only checks that the stored row still exists.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean
        If Not IsValidForDeleteGen() Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Loaded once and then cached. IsActual affects only the first call, and later calls return
    ''' the first result whatever flag they pass.
    ''' </summary>
    Public Function LastYearTotal(ByVal IsActual As Boolean) As Decimal
        If Not mdecLastYearTotal.HasValue Then
            mdecLastYearTotal = mgrGXCashFlow.GetLastYearTotal(IsActual, Me.FiscalYearID, Me.AccountID, Section)
        End If
        Return mdecLastYearTotal
    End Function

    ''' <summary>
    ''' Passing Nothing or an object of another type throws ArgumentException, because TryCast
    ''' yields Nothing in both cases.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Dim other As clsGXCashFlow = TryCast(obj, clsGXCashFlow)
        If (other Is Nothing) Then
            Throw New ArgumentException("Object is not clsGXCashFlow")
        End If

        ' Section decides the order first, using String.CompareTo's culture-aware comparison.
        ' Account number only breaks ties, and it may trigger the lazy account lookup. For
        ' example, (A, 100) sorts before (A, 200), which sorts before (B, 50).
        Dim cmp As Integer = Me.mstrSection.CompareTo(other.Section)
        If (cmp = 0) Then
            cmp = Me.AccountNumber.CompareTo(other.AccountNumber)
        End If

        Return cmp

    End Function

End Class
End Namespace
