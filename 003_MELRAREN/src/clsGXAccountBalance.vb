''' <summary>
''' Holds one ledger account's identity, codes and balances for reporting, and normalises values as
''' they are stored. String setters turn Nothing into an empty string and trim. Balance and
''' NetWorthBalance round to cents and Quantity to three places on write, while Charges, Payments
''' and CashBalance are rounded on read instead. The integer account number carries both a base and
''' a two-digit sub-account, which the derived properties split and rebuild, and its numeric range
''' decides the category and the default debit or credit column. Instances sort by account number
''' only, and Clone gives a shallow field-by-field copy.
''' </summary>
<Serializable()>
Friend Class clsGXAccountBalance
    Implements IComparable

#Region " Instance Variables "
    Protected mstrAccountID As String
    Protected mintAccountNumber As Integer
    Protected mstrDescription As String
    Protected mstrClassCode As String
    Protected mstrTypeCode As String
    ''' <summary>
    ''' ParentAccountID and QuantityLabel start as empty strings; the other string fields stay
    ''' Nothing until their setters run.
    ''' </summary>
    Protected mstrParentAccountID As String = String.Empty
    Protected mstrQuantityLabel As String = String.Empty
    ''' <summary>
    ''' Quantity, Balance and NetWorthBalance hold rounded values because their setters round;
    ''' FairMarketValue, Charges, Payments and CashBalance keep whatever was assigned.
    ''' </summary>
    Protected mdecQuantity As Decimal
    Protected mdecBalance As Decimal
    Protected mdecFairMarketValue As Decimal
    Protected mdecNetWorthBalance As Decimal
    Protected mdecCharges As Decimal
    Protected mdecPayments As Decimal
    Protected mdecCashBalance As Decimal

#End Region

#Region " Instance Property routines. "

    Public Property AccountID() As String
        Get
            AccountID = mstrAccountID
        End Get
        Set(value As String)
            ' Unlike the other string setters, the value is kept as given, without trimming or
            ' replacing Nothing.
            mstrAccountID = value
        End Set
    End Property

    Public Property AccountNumber() As Integer
        Get
            AccountNumber = mintAccountNumber
        End Get
        Set(ByVal intValue As Integer)
            mintAccountNumber = intValue
        End Set
    End Property


    Public Property Description() As String
        Get
            Description = mstrDescription
        End Get
        Set(ByVal strValue As String)
            ' Nothing becomes an empty string and other values are trimmed, so reads never see
            ' leading or trailing spaces; the next four string setters repeat the same rule.
            If strValue Is Nothing Then
                mstrDescription = String.Empty
            Else
                mstrDescription = strValue.Trim
            End If
        End Set
    End Property

    Public Property ClassCode() As String
        Get
            ClassCode = mstrClassCode
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then
                mstrClassCode = String.Empty
            Else
                mstrClassCode = strValue.Trim
            End If
        End Set
    End Property

    Public Property TypeCode() As String
        Get
            TypeCode = mstrTypeCode
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then
                mstrTypeCode = String.Empty
            Else
                mstrTypeCode = strValue.Trim
            End If
        End Set
    End Property

    Public Property ParentAccountID() As String
        Get
            ParentAccountID = mstrParentAccountID
        End Get
        Set(ByVal strValue As String)
            If strValue Is Nothing Then
                mstrParentAccountID = String.Empty
            Else
                mstrParentAccountID = strValue.Trim
            End If
        End Set
    End Property

    Public Property QuantityLabel() As String
        Get
            QuantityLabel = mstrQuantityLabel
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrQuantityLabel = String.Empty
            Else
                mstrQuantityLabel = value.Trim
            End If
        End Set
    End Property

    Public Property Balance() As Decimal
        Get
            Return mdecBalance
        End Get
        Set(ByVal value As Decimal)
            ' Math.Round with two places uses banker's rounding by default, so 2.345 is stored as
            ' 2.34 and 2.355 as 2.36.
            mdecBalance = Math.Round(value, 2)
        End Set
    End Property

    Public Property Quantity() As Decimal
        Get
            Return mdecQuantity
        End Get
        Set(ByVal value As Decimal)
            ' Rounded to three decimals, so 12.34567 is stored as 12.346.
            mdecQuantity = Math.Round(value, 3)
        End Set
    End Property

    Public ReadOnly Property AvgUnitValue() As Decimal
        Get
            ' A zero quantity returns 0 instead of raising a divide-by-zero error.
            If mdecQuantity = 0 Then
                Return 0
            Else
                ' Divides the balance by the quantity, e.g. a balance of 1500.00 over a quantity
                ' of 12.5 gives 120; both values were already rounded by their setters before
                ' utlCmn.Round is applied again.
                Return utlCmn.Round(mdecBalance, 2) / utlCmn.Round(mdecQuantity, 3)
            End If
        End Get
    End Property

    Public Function GetAvgUnitValueString() As String
        Dim decAvgUnitValue As Decimal = Me.AvgUnitValue
        ' A zero average, which includes the zero-quantity case, shows as blank rather than as a
        ' zero amount with a label.
        If decAvgUnitValue = 0 Then
            Return String.Empty
        Else
            ' Negative averages print in parentheses and the label follows a slash, so 120 gives
            ' "120.00/" plus QuantityLabel and -120 gives "(120.00)/" plus the label; values under
            ' one lose the leading zero, e.g. ".50".
            Return String.Concat(decAvgUnitValue.ToString("##,###,###.00;(##,###,###.00)"), _
                                 "/", mstrQuantityLabel)
        End If
    End Function

    Public Property FairMarketValue() As Decimal
        Get
            Return mdecFairMarketValue
        End Get
        Set(ByVal value As Decimal)
            ' Stored exactly as given, with no rounding.
            mdecFairMarketValue = value
        End Set
    End Property

    Public Property Charges() As Decimal
        Get
            ' The raw value is kept and utlCmn.Round is applied each time it is read; Payments and
            ' CashBalance work the same way.
            Charges = utlCmn.Round(mdecCharges)
        End Get
        Set(ByVal decValue As Decimal)
            mdecCharges = decValue
        End Set
    End Property

    Public Property Payments() As Decimal
        Get
            Payments = utlCmn.Round(mdecPayments)
        End Get
        Set(ByVal decValue As Decimal)
            mdecPayments = decValue
        End Set
    End Property

    Public Property CashBalance() As Decimal
        Get
            'Old MultiYear flag still uses this
            CashBalance = utlCmn.Round(mdecCashBalance)
        End Get
        Set(ByVal decValue As Decimal)
            mdecCashBalance = decValue
        End Set
    End Property

    Public Function GetBalance(ByVal blnCash As Boolean) As Decimal
        ' True selects the read-rounded CashBalance, False the write-rounded Balance.
        If blnCash Then
            Return Me.CashBalance
        Else
            Return Me.Balance
        End If
    End Function

    Public Property NetWorthBalance() As Decimal
        Get
            NetWorthBalance = mdecNetWorthBalance
        End Get
        Set(ByVal decValue As Decimal)
            mdecNetWorthBalance = Math.Round(decValue, 2)
        End Set
    End Property

#End Region

#Region " Instance Property routines - Non-Database Zone. "

    Public Property AccountNumberBase() As Integer
        Get
            ' Integer division drops the last two digits, so an account number of 110205 gives a
            ' base of 1102.
            AccountNumberBase = Me.AccountNumber \ 100
        End Get
        Set(ByVal intValue As Integer)
            ' Replaces the whole number, so any sub-account is reset to 00; set the base before
            ' AccountNumberSub, not after.
            Me.AccountNumber = (intValue * 100)
        End Set
    End Property

    Public Property AccountNumberSub() As Integer
        Get
            ' The last two digits, so 110205 gives 5.
            AccountNumberSub = Me.AccountNumber Mod 100
        End Get
        Set(value As Integer)
            ' Keeps the base and swaps in new last two digits: 110205 with a value of 7 becomes
            ' 110207. The value is expected in 0–99, since a larger one carries into the base.
            Me.AccountNumber = (Me.AccountNumber - (Me.AccountNumber Mod 100) + value)
        End Set
    End Property

    Public ReadOnly Property AccountNumberString() As String
        Get
            ' 110200 prints as "1102" and 110205 as "1102-05", with the sub part always padded to
            ' two digits.
            If Me.AccountNumberSub = 0 Then
                Return CStr(Me.AccountNumberBase)
            Else
                Return String.Concat(CStr(Me.AccountNumberBase), "-", Format(Me.AccountNumberSub, "00"))
            End If
        End Get
    End Property

    ''' <summary>
    ''' Each range covers one leading digit of a six-digit number, 1 through 5; a number outside
    ''' them, such as 600000, matches no branch and the getter returns the enum's default value of
    ''' zero.
    ''' </summary>
    Public ReadOnly Property AccountCategory() As mgrGXStatic.genmAccountCategory
        Get

            'Defensive code that cover case of AccountCategory
            '  property of product or service line item call while account number 
            '  is zero on the current detail line. Otherwise, the method would raise
            '  a boundary violation error.
            If Me.AccountNumber >= 100000 And Me.AccountNumber <= 199999 Then
                Return mgrGXStatic.genmAccountCategory.Assets
            ElseIf Me.AccountNumber >= 200000 And Me.AccountNumber <= 299999 Then
                Return mgrGXStatic.genmAccountCategory.Liabilities
            ElseIf Me.AccountNumber >= 300000 And Me.AccountNumber <= 399999 Then
                Return mgrGXStatic.genmAccountCategory.Equity
            ElseIf Me.AccountNumber >= 400000 And Me.AccountNumber <= 499999 Then
                Return mgrGXStatic.genmAccountCategory.Income
            ElseIf Me.AccountNumber >= 500000 And Me.AccountNumber <= 599999 Then
                Return mgrGXStatic.genmAccountCategory.Expense
            End If

        End Get
    End Property

    Public ReadOnly Property AccountTypeDescription() As String
        Get
            ' Looks up the display text for the trimmed TypeCode in the AccountType static table
            ' held by mgrGXStatic.
            Return mgrGXStatic.StText(mgrGXStatic.genmSStatic.AccountType, Me.TypeCode)
        End Get
    End Property

    Public ReadOnly Property IsPostable() As Boolean
        Get
            ' Class codes D and S count as postable; because ClassCode is trimmed on write, " D "
            ' also matches, and an unset code matches neither.
            If Me.ClassCode = "D" Or _
               Me.ClassCode = "S" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    Public ReadOnly Property IsPostableOrPrimary() As Boolean
        Get
            ' Widens IsPostable to include class code P.
            If Me.IsPostable = True Or Me.ClassCode = "P" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property DefaultColumn() As String
        Get
            ' Assets and Expense accounts default to the debit column "D"; Liabilities, Equity and
            ' Income default to "C".
            Select Case Me.AccountCategory
                Case mgrGXStatic.genmAccountCategory.Assets, _
                     mgrGXStatic.genmAccountCategory.Expense
                    Return "D"
                Case Else
                    Return "C"
            End Select
        End Get
    End Property

#End Region

#Region " Enumerations and property routines. "

    ''' <summary>
    ''' Zero-based ordinals with no gaps, from AccountID at 0 through AccountTypeDesciption at 16.
    ''' </summary>
    Public Enum enmCols As Integer
        AccountID = 0
        AccountNumber
        Description
        ClassCode
        TypeCode
        ParentAccountID
        QuantityLabel
        Balance
        Quantity
        AvgUnitValue
        FairMarketValue
        Charges         'cash flow transaction item count in MultiYear
        Payemnts        'cash flow transaction item amount in MultiYear
        NetWorthBalance 'Used in Net Worth History to store original balance used
        CashBalance     'Used in cash multiyear report to store cash balance for a ledger account
        AccountCategory
        AccountTypeDesciption
    End Enum

#End Region

#Region " IComparable interface. "

    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        ' List the fields to be compared in order of importance
        ' End the list with the primary key value.
        Dim ledgerBalance As clsGXAccountBalance = TryCast(obj, clsGXAccountBalance)
        ' TryCast yields Nothing both for a null argument and for any other type, so both throw;
        ' derived account-balance types pass the cast and compare with base instances.
        If ledgerBalance Is Nothing Then
            Throw New ArgumentException("Object is not clsGXAccountBalance")
        End If

        ' Only the account number decides order, so two entries with equal numbers compare as 0
        ' and may come out of a sort in either order.
        Return Me.AccountNumber.CompareTo(ledgerBalance.AccountNumber)

    End Function

#End Region

#Region " ICloneable interface. "

    Public Function Clone() As clsGXAccountBalance

        ' MemberwiseClone copies each field; the fields are strings and value types, so setting
        ' properties on the copy leaves the original unchanged.
        Return DirectCast(Me.MemberwiseClone(), clsGXAccountBalance)

    End Function

#End Region

End Class
