' Holds one cash-flow row: a fiscal year, an optional account, a section code and twelve monthly
' amounts, and checks the row before it is inserted, updated or deleted. Property setters trim the
' identifiers and round each amount to four places. The validation routine stops at the first rule
' that fails, records that error through glbError.SetError and looks up parent and duplicate
' records through the prv* providers. Account details (description, class code, number) and last
' year's total are loaded on first use and kept in public cache fields. Quarter and Month map
' fiscal periods onto the calendar-month fields, and CompareTo sorts rows by section and then by
' account number.
Option Strict On
Option Explicit On

Friend Class clsGXCashFlow
    Implements IComparable

#Region " Member Variable Declarations "

    ''' <summary>
    ''' Stays empty until assigned. The duplicate check in IsValidForInsertUpdateGen compares it
    ''' with the RowID of any matching stored row.
    ''' </summary>
    Protected mstrRowID As String = String.Empty
    Protected mstrCashFlowID As String = String.Empty   '(Primary Key)
    Protected mstrFiscalYearID As String = String.Empty '(Length must equal 36)
    Protected mstrAccountID As String = String.Empty  '(Length must equal 36)
    ''' <summary>
    ''' Unlike the other strings this has no initializer, so it is Nothing until the Section setter
    ''' or the constructor assigns it.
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
    ''' Lazy caches shared by Description, ClassCode and AccountNumber. A value of Nothing means
    ''' "not loaded yet", and the first of those properties to find its own field Nothing fills all
    ''' three together. They are not cleared when AccountID changes.
    ''' </summary>
    Public mstrDescription As String = Nothing
    Public mstrClassCode As String = Nothing
    ''' <summary>
    ''' Filled by the first call to LastYearTotal and returned unchanged after that.
    ''' </summary>
    Public mdecLastYearTotal As Decimal? = Nothing
    Public mintAcctNum As Integer? = Nothing

    ''' <summary>
    ''' Every month has the same inclusive range of plus or minus 99,999,999.99. Validation uses
    ''' these limits and also passes them as text to the error message.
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

    ''' <summary>
    ''' Field identifiers passed to glbError.SetError. Only RowID has an explicit value, so the
    ''' others count up from it: CashFlowID is 189, Section is 192, Jan is 193 and Dec is 204.
    ''' </summary>
    Friend Enum menmFields As Integer
        RowID = 188
        CashFlowID
        FiscalYearID
        AccountID
        Section
        Jan
        Feb
        Mar
        Apr
        May
        Jun
        Jul
        Aug
        Sep
        Oct
        Nov
        Dec
    End Enum

#End Region

#Region " Property Accessor Method Declarations "

    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal Value As String)
            ' Nothing is stored as an empty string and other values are trimmed. The length checks
            ' in validation therefore see the trimmed text, so "  x  " counts as length 1.
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim()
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
                mstrCashFlowID = Value.Trim()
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
                mstrFiscalYearID = Value.Trim()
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
                mstrAccountID = Value.Trim()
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
                mstrSection = Value.Trim()
            End If
        End Set
    End Property

    Public Property Jan() As Decimal
        Get
            Return mdecJan
        End Get
        Set(ByVal Value As Decimal)
            ' Math.Round on a Decimal rounds a midpoint to the even digit, so 1.00005 is stored as
            ' 1.0000 and 1.00015 as 1.0002. The same rule applies to every month setter and to
            ' every path that goes through them (Month, ResetAmounts, CopyAmounts).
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

#Region " Validation Method Declarations "

    ''' <summary>
    ''' Rules are checked in a fixed order: ID lengths, then the fiscal year, then the account, then
    ''' the section, then each month from Jan to Dec (range first, then decimals), and last the
    ''' duplicate check. The first failure records one error and returns False, so a row with
    ''' several faults reports only the earliest.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        Dim clsOther As clsGXCashFlow = Nothing

        ' An empty ID passes and any other length must be exactly 36. Only the length is tested,
        ' so the characters themselves are not checked here.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            ' RowID
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, menmFields.RowID.ToString(), "", "")
            Return False
        End If

        If Len(mstrCashFlowID) <> 0 And Len(mstrCashFlowID) <> 36 Then
            ' CashFlowID
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.CashFlowID, menmFields.CashFlowID.ToString(), "", "")
            Return False
        End If

        ' The fiscal year is required. A wrong length is reported before a blank value, and
        ' GetFiscalYear is reached only for a 36-character ID whose record must then exist.
        If Len(mstrFiscalYearID) <> 0 And Len(mstrFiscalYearID) <> 36 Then
            ' FiscalYearID
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.FiscalYearID, menmFields.FiscalYearID.ToString(), "", "")
            Return False
        ElseIf mstrFiscalYearID = String.Empty Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.FiscalYearID, menmFields.FiscalYearID.ToString(), "", "")
            Return False
        ElseIf GetFiscalYear() Is Nothing Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.FiscalYearID, menmFields.FiscalYearID.ToString(), "", "")
            Return False
        End If

        ' The account is optional and a blank ID skips every account rule. A non-blank ID must
        ' find a record, and that record's ClassCode must occur inside "PDSHT". InStr returns the
        ' 1-based position or 0, so any of P, D, S, H or T passes.
        If Len(mstrAccountID) <> 0 And Len(mstrAccountID) <> 36 Then
            ' AccountID
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.AccountID, menmFields.AccountID.ToString(), "", "")
            Return False
        ElseIf mstrAccountID <> String.Empty Then
            Dim cdaAccount As clsGXAccounts = GetAccount()
            If cdaAccount Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.AccountID, menmFields.AccountID.ToString(), "", "")
                Return False
            ElseIf InStr("PDSHT", cdaAccount.ClassCode) = 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.AccountID, menmFields.AccountID.ToString(), "", "")
                Return False
            End If
        End If

        ' Section must be listed in the CashflowSection static table; a Nothing or unlisted code
        ' fails here. Because the month tests are ElseIf branches of this same If, they run only
        ' when the section is valid. Example: Jan = 100,000,000 fails the range test and records
        ' NumericValueInvalid for field 193 with both limits.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.CashflowSection, mstrSection) Then
            ' StTableName
            glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.Section, menmFields.Section.ToString(), "", "")
            Return False

        ElseIf mdecJan < mcdecJanMinValue Or mdecJan > mcdecJanMaxValue Then
            ' CurrencyColumn
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Jan, menmFields.Jan.ToString(), mcdecJanMinValue.ToString, mcdecJanMaxValue.ToString)
            Return False

        ElseIf Not utlCmn.CheckDecimals(mdecJan, 2) Then
            ' DecimalColumn
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Jan, menmFields.Jan.ToString(), mcdecJanMinValue.ToString, mcdecJanMaxValue.ToString)
            ' Reached only when Jan is inside its range. A decimals failure reports the same min
            ' and max text as a range failure, and the pattern repeats for each later month.
            Return False

        ElseIf mdecFeb < mcdecFebMinValue Or mdecFeb > mcdecFebMaxValue Then
            ' CurrencyColumn
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Feb, menmFields.Feb.ToString(), mcdecFebMinValue.ToString, mcdecFebMaxValue.ToString)
            Return False

        ElseIf Not utlCmn.CheckDecimals(mdecFeb, 2) Then
            ' DecimalColumn
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Feb, menmFields.Feb.ToString(), mcdecFebMinValue.ToString, mcdecFebMaxValue.ToString)
            Return False

        ElseIf mdecMar < mcdecMarMinValue Or mdecMar > mcdecMarMaxValue Then
            ' CurrencyColumn
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Mar, menmFields.Mar.ToString(), mcdecMarMinValue.ToString, mcdecMarMaxValue.ToString)
            Return False

        ElseIf Not utlCmn.CheckDecimals(mdecMar, 2) Then
            ' DecimalColumn
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Mar, menmFields.Mar.ToString(), mcdecMarMinValue.ToString, mcdecMarMaxValue.ToString)
            Return False

        ElseIf mdecApr < mcdecAprMinValue Or mdecApr > mcdecAprMaxValue Then
            ' CurrencyColumn
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Apr, menmFields.Apr.ToString(), mcdecAprMinValue.ToString, mcdecAprMaxValue.ToString)
            Return False

        ElseIf Not utlCmn.CheckDecimals(mdecApr, 2) Then
            ' DecimalColumn
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Apr, menmFields.Apr.ToString(), mcdecAprMinValue.ToString, mcdecAprMaxValue.ToString)
            Return False

        ElseIf mdecMay < mcdecMayMinValue Or mdecMay > mcdecMayMaxValue Then
            ' CurrencyColumn
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.May, menmFields.May.ToString(), mcdecMayMinValue.ToString, mcdecMayMaxValue.ToString)
            Return False

        ElseIf Not utlCmn.CheckDecimals(mdecMay, 2) Then
            ' DecimalColumn
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.May, menmFields.May.ToString(), mcdecMayMinValue.ToString, mcdecMayMaxValue.ToString)
            Return False

        ElseIf mdecJun < mcdecJunMinValue Or mdecJun > mcdecJunMaxValue Then
            ' CurrencyColumn
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Jun, menmFields.Jun.ToString(), mcdecJunMinValue.ToString, mcdecJunMaxValue.ToString)
            Return False

        ElseIf Not utlCmn.CheckDecimals(mdecJun, 2) Then
            ' DecimalColumn
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Jun, menmFields.Jun.ToString(), mcdecJunMinValue.ToString, mcdecJunMaxValue.ToString)
            Return False

        ElseIf mdecJul < mcdecJulMinValue Or mdecJul > mcdecJulMaxValue Then
            ' CurrencyColumn
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Jul, menmFields.Jul.ToString(), mcdecJulMinValue.ToString, mcdecJulMaxValue.ToString)
            Return False

        ElseIf Not utlCmn.CheckDecimals(mdecJul, 2) Then
            ' DecimalColumn
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Jul, menmFields.Jul.ToString(), mcdecJulMinValue.ToString, mcdecJulMaxValue.ToString)
            Return False

        ElseIf mdecAug < mcdecAugMinValue Or mdecAug > mcdecAugMaxValue Then
            ' CurrencyColumn
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Aug, menmFields.Aug.ToString(), mcdecAugMinValue.ToString, mcdecAugMaxValue.ToString)
            Return False

        ElseIf Not utlCmn.CheckDecimals(mdecAug, 2) Then
            ' DecimalColumn
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Aug, menmFields.Aug.ToString(), mcdecAugMinValue.ToString, mcdecAugMaxValue.ToString)
            Return False

        ElseIf mdecSep < mcdecSepMinValue Or mdecSep > mcdecSepMaxValue Then
            ' CurrencyColumn
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Sep, menmFields.Sep.ToString(), mcdecSepMinValue.ToString, mcdecSepMaxValue.ToString)
            Return False

        ElseIf Not utlCmn.CheckDecimals(mdecSep, 2) Then
            ' DecimalColumn
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Sep, menmFields.Sep.ToString(), mcdecSepMinValue.ToString, mcdecSepMaxValue.ToString)
            Return False

        ElseIf mdecOct < mcdecOctMinValue Or mdecOct > mcdecOctMaxValue Then
            ' CurrencyColumn
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Oct, menmFields.Oct.ToString(), mcdecOctMinValue.ToString, mcdecOctMaxValue.ToString)
            Return False

        ElseIf Not utlCmn.CheckDecimals(mdecOct, 2) Then
            ' DecimalColumn
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Oct, menmFields.Oct.ToString(), mcdecOctMinValue.ToString, mcdecOctMaxValue.ToString)
            Return False

        ElseIf mdecNov < mcdecNovMinValue Or mdecNov > mcdecNovMaxValue Then
            ' CurrencyColumn
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Nov, menmFields.Nov.ToString(), mcdecNovMinValue.ToString, mcdecNovMaxValue.ToString)
            Return False

        ElseIf Not utlCmn.CheckDecimals(mdecNov, 2) Then
            ' DecimalColumn
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Nov, menmFields.Nov.ToString(), mcdecNovMinValue.ToString, mcdecNovMaxValue.ToString)
            Return False

        ElseIf mdecDec < mcdecDecMinValue Or mdecDec > mcdecDecMaxValue Then
            ' CurrencyColumn
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Dec, menmFields.Dec.ToString(), mcdecDecMinValue.ToString, mcdecDecMaxValue.ToString)
            Return False

        ElseIf Not utlCmn.CheckDecimals(mdecDec, 2) Then
            ' DecimalColumn
            glbError.SetError(utlMsgBase.DatagenNew.DecimalsInvalid, menmFields.Dec, menmFields.Dec.ToString(), mcdecDecMinValue.ToString, mcdecDecMaxValue.ToString)
            ' The Dec decimals check is the last branch of the chain. Reaching the duplicate
            ' lookup below means every earlier rule has passed.
            Return False

        End If

        ' The combination of fiscal year, account and section must be unique. A stored row with
        ' the same combination is accepted only when it has this row's RowID, which is the case
        ' when a row is updated in place. Any other match is reported once, against FiscalYearID,
        ' with all three field names joined in the message.
        clsOther = prvGXCashFlow.GetByFiscalYearIDAccountIDSection(mstrFiscalYearID, mstrAccountID, mstrSection)
        If Not clsOther Is Nothing Then
            If clsOther.RowID <> mstrRowID Then
                glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecordMulti, menmFields.FiscalYearID, menmFields.FiscalYearID.ToString + ", " + menmFields.AccountID.ToString + ", " + menmFields.Section.ToString, "", "")
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Deletion needs only an existing stored record with this CashFlowID. No parent or amount
    ''' rules are applied.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        If Not prvGXCashFlow.Exists(mstrCashFlowID) Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        Return True

    End Function

#End Region

#Region " Get Parent Object Method Declarations "

    ''' <summary>
    ''' A blank ID returns Nothing without any lookup, and validation treats Nothing as a missing
    ''' record.
    ''' </summary>
    Public Function GetFiscalYear() As clsGXFiscalYears
        If mstrFiscalYearID = String.Empty Then
            Return Nothing
        End If
        Return prvGXFiscalYears.GetByKey(mstrFiscalYearID)
    End Function

    ''' <summary>
    ''' Same pattern as GetFiscalYear. The account validation calls this only after confirming the
    ''' ID is non-blank.
    ''' </summary>
    Public Function GetAccount() As clsGXAccounts
        If mstrAccountID = String.Empty Then
            Return Nothing
        End If
        Return prvGXAccounts.GetByKey(mstrAccountID)
    End Function

    ''' <summary>
    ''' The primary key CashFlowID serves as the list key.
    ''' </summary>
    Public Function GetListKey() As String

        Return mstrCashFlowID

    End Function

#End Region

    ''' <summary>
    ''' MemberwiseClone copies every field. Strings are immutable and decimals and nullables are
    ''' value types, so the clone's amounts and caches change independently of the original.
    ''' </summary>
    Public Function Clone() As clsGXCashFlow

        Return CType(Me.MemberwiseClone(), clsGXCashFlow)

    End Function

    ''' <summary>
    ''' Assigns the fields directly instead of through the properties, so the strings are neither
    ''' trimmed nor converted from Nothing and the amounts are not rounded. RowID and CashFlowID
    ''' stay empty.
    ''' </summary>
    Public Sub New(strFiscalYearID As String, strAccountID As String, strSection As String, decJan As Decimal, decFeb As Decimal, decMar As Decimal, decApr As Decimal, decMay As Decimal, decJun As Decimal, decJul As Decimal, decAug As Decimal, decSep As Decimal, decOct As Decimal, decNov As Decimal, decDec As Decimal)

        mstrFiscalYearID = strFiscalYearID
        mstrAccountID = strAccountID
        mstrSection = strSection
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

    ''' <summary>
    ''' Leaves all amounts at zero and Section at Nothing until properties are set.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Default property that sums the months of a fiscal quarter. Month n of the quarter is the
    ''' calendar month of dteFiscalYearBegin.AddMonths(offset), so only the month of the date
    ''' matters. Example: with a begin month of April, quarter 2 covers offsets 3 to 5, which are
    ''' July to September. Section "B" takes only the first of those months, "V" only the last, and
    ''' any other section adds all three. Any quarter number other than 1, 2 or 3 (including 0 or 5)
    ''' is treated as quarter 4.
    ''' </summary>
    Default Public ReadOnly Property Quarter(intQuarter As Integer, dteFiscalYearBegin As Date) As Decimal
        Get
            Dim decAmount As Decimal = 0
            Select Case intQuarter
                Case 1
                    If Section = "B" Then
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(0).Month)
                    ElseIf Section = "V" Then
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(2).Month)
                    Else
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(0).Month)
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(1).Month)
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(2).Month)
                    End If
                Case 2
                    If Section = "B" Then
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(3).Month)
                    ElseIf Section = "V" Then
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(5).Month)
                    Else
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(3).Month)
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(4).Month)
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(5).Month)
                    End If
                Case 3
                    If Section = "B" Then
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(6).Month)
                    ElseIf Section = "V" Then
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(8).Month)
                    Else
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(6).Month)
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(7).Month)
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(8).Month)
                    End If
                Case Else
                    If Section = "B" Then
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(9).Month)
                    ElseIf Section = "V" Then
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(11).Month)
                    Else
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(9).Month)
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(10).Month)
                        decAmount = decAmount + Me.Month(dteFiscalYearBegin.AddMonths(11).Month)
                    End If
            End Select
            Return decAmount
        End Get
    End Property

    ''' <summary>
    ''' Maps 1 to 12 onto Jan to Dec. Any other number, such as 0, 13 or a negative value, falls to
    ''' Dec for both reading and writing. Writes go through the month properties, so they are
    ''' rounded to four places.
    ''' </summary>
    Public Property Month(intMonth As Integer) As Decimal
        Get
            Select Case intMonth
                Case 1 : Return Me.Jan
                Case 2 : Return Me.Feb
                Case 3 : Return Me.Mar
                Case 4 : Return Me.Apr
                Case 5 : Return Me.May
                Case 6 : Return Me.Jun
                Case 7 : Return Me.Jul
                Case 8 : Return Me.Aug
                Case 9 : Return Me.Sep
                Case 10 : Return Me.Oct
                Case 11 : Return Me.Nov
                Case Else : Return Me.Dec
            End Select
        End Get

        Set(value As Decimal)
            Select Case intMonth
                Case 1 : Me.Jan = value
                Case 2 : Me.Feb = value
                Case 3 : Me.Mar = value
                Case 4 : Me.Apr = value
                Case 5 : Me.May = value
                Case 6 : Me.Jun = value
                Case 7 : Me.Jul = value
                Case 8 : Me.Aug = value
                Case 9 : Me.Sep = value
                Case 10 : Me.Oct = value
                Case 11 : Me.Nov = value
                Case Else : Me.Dec = value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The first access looks up the account by AccountID and fills all three caches. A missing
    ''' account gives empty strings and 0. Class "S" descriptions get nine leading spaces and others
    ''' get six, so "S" accounts appear indented one step deeper.
    ''' </summary>
    Public ReadOnly Property Description As String
        Get
            If mstrDescription Is Nothing Then
                Dim accAccount As clsGXAccounts = mgrGXAccounts.GetAccount(AccountID)
                If accAccount Is Nothing Then
                    mstrDescription = String.Empty
                    mstrClassCode = String.Empty
                    mintAcctNum = 0
                Else
                    mstrClassCode = accAccount.ClassCode
                    If accAccount.ClassCode = "S" Then
                        mstrDescription = "         " + accAccount.AccountString
                    Else
                        mstrDescription = "      " + accAccount.AccountString
                    End If
                    mintAcctNum = accAccount.AccountNumber
                End If
            End If
            Return mstrDescription
        End Get
    End Property

    ''' <summary>
    ''' Runs the same loader as Description but triggers on mstrClassCode being Nothing. Setting
    ''' only this public field to Nothing reloads all three caches.
    ''' </summary>
    Public ReadOnly Property ClassCode As String
        Get
            If mstrClassCode Is Nothing Then
                Dim accAccount As clsGXAccounts = mgrGXAccounts.GetAccount(AccountID)
                If accAccount Is Nothing Then
                    mstrDescription = String.Empty
                    mstrClassCode = String.Empty
                    mintAcctNum = 0
                Else
                    mstrClassCode = accAccount.ClassCode
                    If accAccount.ClassCode = "S" Then
                        mstrDescription = "         " + accAccount.AccountString
                    Else
                        mstrDescription = "      " + accAccount.AccountString
                    End If
                    mintAcctNum = accAccount.AccountNumber
                End If
            End If
            Return mstrClassCode
        End Get
    End Property

    ''' <summary>
    ''' Both branches of the loader set mintAcctNum, so .Value below never reads an empty nullable.
    ''' An unknown account gives 0.
    ''' </summary>
    Public ReadOnly Property AccountNumber As Integer
        Get
            If mintAcctNum Is Nothing Then
                Dim accAccount As clsGXAccounts = mgrGXAccounts.GetAccount(AccountID)
                If accAccount Is Nothing Then
                    mstrDescription = String.Empty
                    mstrClassCode = String.Empty
                    mintAcctNum = 0
                Else
                    mstrClassCode = accAccount.ClassCode
                    If accAccount.ClassCode = "S" Then
                        mstrDescription = "         " + accAccount.AccountString
                    Else
                        mstrDescription = "      " + accAccount.AccountString
                    End If
                    mintAcctNum = accAccount.AccountNumber
                End If
            End If
            Return mintAcctNum.Value
        End Get
    End Property

    Public ReadOnly Property AccountNumberBase As Integer
        Get
            ' Integer division by 100 drops the last two digits, so 12345 gives 123. Because \
            ' truncates toward zero, -150 gives -1.
            Return AccountNumber \ 100
        End Get
    End Property

    Public ReadOnly Property Total As Decimal
        Get
            ' Sections X, B and V report a total of 0. Every other section, including Nothing,
            ' sums the twelve stored months; for example Jan 10 and Feb -4 with the rest zero
            ' gives 6.
            Select Case Section
                Case "X", "B", "V"
                    Return 0
                Case Else
                    Return mdecJan + mdecFeb + mdecMar + mdecApr + mdecMay + mdecJun + mdecJul + mdecAug + mdecSep + mdecOct + mdecNov + mdecDec
            End Select
        End Get
    End Property

    Public ReadOnly Property IsFlowZero As Boolean
        Get
            ' Uses the non-short-circuit And, so all twelve months are read. The result is True
            ' only when every month is exactly zero.
            Return Jan = Decimal.Zero And Feb = Decimal.Zero And Mar = Decimal.Zero And Apr = Decimal.Zero And May = Decimal.Zero And Jun = Decimal.Zero And Jul = Decimal.Zero And Aug = Decimal.Zero And Sep = Decimal.Zero And Oct = Decimal.Zero And Nov = Decimal.Zero And Dec = Decimal.Zero
        End Get
    End Property

    Public ReadOnly Property GetKey(Optional intMonth As Integer = -1) As String
        Get
            ' -1 means "no month", giving "account,section". Any other number is appended as text,
            ' so month 3 gives "account,section,3".
            If intMonth = -1 Then
                Return AccountID + "," + Section
            Else
                Return AccountID + "," + Section + "," + CStr(intMonth)
            End If
        End Get
    End Property

    Public Sub ResetAmounts()
        ' Reset the amounts for this object.
        Jan = Decimal.Zero
        ' Writes go through the setters; zero is unaffected by rounding.
        Feb = Decimal.Zero
        Mar = Decimal.Zero
        Apr = Decimal.Zero
        May = Decimal.Zero
        Jun = Decimal.Zero
        Jul = Decimal.Zero
        Aug = Decimal.Zero
        Sep = Decimal.Zero
        Oct = Decimal.Zero
        Nov = Decimal.Zero
        Dec = Decimal.Zero
    End Sub

    Public Sub CopyAmounts(ByVal cfSource As clsGXCashFlow)
        ' Add the amounts of the passed CashFlow to this object.
        Jan += cfSource.Jan
        ' This adds the source amounts to the current ones rather than replacing them; call
        ' ResetAmounts first to get a plain copy. Each sum is rounded by its setter but not
        ' range-checked until validation. A Nothing source throws a NullReferenceException on the
        ' first line.
        Feb += cfSource.Feb
        Mar += cfSource.Mar
        Apr += cfSource.Apr
        May += cfSource.May
        Jun += cfSource.Jun
        Jul += cfSource.Jul
        Aug += cfSource.Aug
        Sep += cfSource.Sep
        Oct += cfSource.Oct
        Nov += cfSource.Nov
        Dec += cfSource.Dec
    End Sub

    Public Function IsValidForInsert() As Boolean

        ' Inserts and updates apply identical rules. The duplicate check tells the two apart only
        ' through RowID.
        If Not IsValidForInsertUpdateGen() Then Return False
        Return True

    End Function

    Public Function IsValidForUpdate() As Boolean

        If Not IsValidForInsertUpdateGen() Then Return False
        Return True

    End Function

    Public Function IsValidForDelete() As Boolean

        ' Delegates to the delete rules, which test only that the record exists.
        If Not IsValidForDeleteGen() Then Return False
        Return True

    End Function

    Public Function LastYearTotal(IsActual As Boolean) As Decimal
        ' IsActual matters only on the first call. Later calls return the cached total even when
        ' passed a different flag, until mdecLastYearTotal is set back to Nothing.
        If Not mdecLastYearTotal.HasValue Then mdecLastYearTotal = mgrGXCashFlow.GetLastYearTotal(IsActual, FiscalYearID, AccountID, Section)
        Return mdecLastYearTotal.Value
    End Function

    Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo

        ' TryCast turns Nothing and objects of other types into Nothing, and both throw
        ' ArgumentException.
        Dim cfsOther As clsGXCashFlow = TryCast(obj, clsGXCashFlow)
        If cfsOther Is Nothing Then Throw New ArgumentException("Object is not clsGXCashFlow")

        ' Orders by section with String.Compare, where a Nothing section sorts before any string.
        ' Ties are broken by account number, which may trigger the account lookup and fill the
        ' caches of both rows.
        CompareTo = String.Compare(Me.mstrSection, cfsOther.Section)
        If CompareTo = 0 Then CompareTo = Me.AccountNumber.CompareTo(cfsOther.AccountNumber)

    End Function

End Class
