' Holds one ledger account's identity, codes and balances, and normalises values as they are
' stored. String setters trim and turn Nothing into an empty string. Balance, Quantity and
' NetWorthBalance round when set, while Charges, Payments and CashBalance round when read. The
' account number packs a base and a two-digit sub-number into one integer, and the category,
' default column and display string are all derived from it. Postability comes from the class
' code, the type description comes from a lookup on the type code, and instances sort by account
' number through IComparable.
Imports AEDB.mgrGXStatic
Imports AEDB.mgrGXStatic.genmAccountCategory
Imports AEDB.mgrGXAccountTypes
Imports AEDB.utlData
Imports AEDB.utlCmn

Namespace AEDB
<Serializable()> _
Friend Class clsGXAccountBalance
    Implements IComparable

    ''' <summary>
    ''' Fields are Protected so clsGXAccountBalanceCashFlow can read them directly, as its keys do.
    ''' Writing them directly skips the trimming and rounding that the properties apply.
    ''' </summary>
    Protected mstrAccountID As String
    ''' <summary>
    ''' Packed as base * 100 + sub, e.g. 123405 is base 1234 with sub 05; see AccountNumberBase and
    ''' AccountNumberSub.
    ''' </summary>
    Protected mintAccountNumber As Integer
    Protected mstrDescription As String
    Protected mstrClassCode As String
    Protected mstrTypeCode As String
    ''' <summary>
    ''' Only this field and mstrQuantityLabel start as empty strings; the other string fields stay
    ''' Nothing until their property is set.
    ''' </summary>
    Protected mstrParentAccountID As String = String.Empty
    Protected mstrQuantityLabel As String = String.Empty
    Protected mdecQuantity As Decimal
    Protected mdecBalance As Decimal
    Protected mdecFairMarketValue As Decimal
    Protected mdecNetWorthBalance As Decimal
    ''' <summary>
    ''' Charges, payments and cash balance are stored unrounded and are rounded only in their
    ''' getters.
    ''' </summary>
    Protected mdecCharges As Decimal
    Protected mdecPayments As Decimal
    Protected mdecCashBalance As Decimal


    ''' <summary>
    ''' Numbers the columns 0 to 16 in declared order, so inserting or moving a member shifts the
    ''' value of every later one.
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
        Charges
        Payemnts
        NetWorthBalance
        CashBalance
        AccountCategory
        AccountTypeDesciption
    End Enum

    Public Property AccountID() As String
        Get
            Return mstrAccountID
        End Get
        Set(ByVal Value As String)
            mstrAccountID = Value
        End Set
    End Property
    Public Property AccountNumber() As Integer
        Get
            Return mintAccountNumber
        End Get
        Set(ByVal Value As Integer)
            mintAccountNumber = Value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal Value As String)
            ' Nothing becomes an empty string and other values are trimmed, so reads never see
            ' surrounding spaces. ClassCode, TypeCode, ParentAccountID and QuantityLabel follow
            ' the same rule.
            If Value Is Nothing Then
                mstrDescription = String.Empty
            Else
                mstrDescription = Value.Trim
            End If
        End Set
    End Property
    Public Property ClassCode() As String
        Get
            Return mstrClassCode
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrClassCode = String.Empty
            Else
                mstrClassCode = Value.Trim
            End If
        End Set
    End Property
    Public Property TypeCode() As String
        Get
            Return mstrTypeCode
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrTypeCode = String.Empty
            Else
                mstrTypeCode = Value.Trim
            End If
        End Set
    End Property

    Public Property ParentAccountID() As String
        Get
            Return mstrParentAccountID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrParentAccountID = String.Empty
            Else
                mstrParentAccountID = value.Trim
            End If
        End Set
    End Property

    Public Property QuantityLabel() As String
        Get
            Return mstrQuantityLabel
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
        Set(ByVal Value As Decimal)
            ' Rounded to two decimals on write, so the stored value and AvgUnitValue both work
            ' from cents, e.g. 10.456 is stored as 10.46.
            mdecBalance = Math.Round(Value, 2)
        End Set
    End Property
    Public Property Quantity() As Decimal
        Get
            Return mdecQuantity
        End Get
        Set(ByVal Value As Decimal)
            ' Quantity keeps three decimals, e.g. 2.0004 is stored as 2.000.
            mdecQuantity = Math.Round(Value, 3)
        End Set
    End Property
    Public ReadOnly Property AvgUnitValue() As Decimal
        Get
            ' A zero quantity returns zero rather than dividing by zero.
            If mdecQuantity = decZero Then
                Return decZero
            Else
                ' E.g. a balance of 100.00 over a quantity of 3.000 gives 33.333...; the quotient
                ' itself is not rounded.
                Return Round(mdecBalance, 2) / Round(mdecQuantity, 3)
            End If
        End Get
    End Property
    Public Function GetAvgUnitValueString() As String
        Dim decAvgUnitValue As Decimal = AvgUnitValue
        ' A zero average, including the zero-quantity case, gives an empty string instead of a
        ' formatted value.
        If decAvgUnitValue = decZero Then
            Return String.Empty
        Else
            ' Negatives appear in parentheses and values under 1 have no leading digit, e.g.
            ' 33.33/label, (33.33)/label or .50/label.
            Return decAvgUnitValue.ToString("##,###,###.00;(##,###,###.00)") & "/" & mstrQuantityLabel
        End If
    End Function
    Public Property FairMarketValue() As Decimal
        Get
            Return mdecFairMarketValue
        End Get
        Set(ByVal Value As Decimal)
            ' Stored as given with no rounding, unlike Balance.
            mdecFairMarketValue = Value
        End Set
    End Property
    Public Property Charges() As Decimal
        Get
            ' Rounded by Round on every read; the field keeps the full value that was set.
            ' Payments and CashBalance work the same way.
            Return Round(mdecCharges)
        End Get
        Set(ByVal Value As Decimal)
            mdecCharges = Value
        End Set
    End Property
    Public Property Payments() As Decimal
        Get
            Return Round(mdecPayments)
        End Get
        Set(ByVal Value As Decimal)
            mdecPayments = Value
        End Set
    End Property
    Public Property CashBalance() As Decimal
        Get
            Return Round(mdecCashBalance)
        End Get
        Set(ByVal Value As Decimal)
            mdecCashBalance = Value
        End Set
    End Property

    ''' <summary>
    ''' Lets callers choose between the cash and the regular balance with one flag; the cash side is
    ''' the read-rounded CashBalance.
    ''' </summary>
    Public Function GetBalance(ByVal blnCash As Boolean) As Decimal
        If blnCash Then
            Return Me.CashBalance
        Else
            Return Me.Balance
        End If
    End Function

    Public Property NetWorthBalance() As Decimal
        Get
            Return mdecNetWorthBalance
        End Get
        Set(ByVal Value As Decimal)
            mdecNetWorthBalance = Math.Round(Value, 2)
        End Set
    End Property
    Public Property AccountNumberBase() As Integer
        Get
            ' Integer division drops the two sub-number digits, e.g. 123405 gives 1234.
            Return mintAccountNumber \ 100
        End Get
        Set(ByVal Value As Integer)
            ' Replaces the whole number and so clears the sub-number, e.g. setting 1234 gives
            ' 123400. Set the base before the sub.
            mintAccountNumber = Value * 100
        End Set
    End Property
    Public Property AccountNumberSub() As Integer
        Get
            Return mintAccountNumber Mod 100
        End Get
        Set(ByVal Value As Integer)
            ' Keeps the base and swaps in new last two digits, e.g. 123400 with Value 5 gives
            ' 123405. A Value of 100 or more carries into the base.
            mintAccountNumber = mintAccountNumber - (mintAccountNumber Mod 100) + Value
        End Set
    End Property
    Public ReadOnly Property AccountNumberString() As String
        Get
            ' A zero sub-number shows the base alone, so 123400 gives 1234 while 123405 gives
            ' 1234-05.
            If Me.AccountNumberSub = 0 Then
                Return Me.AccountNumberBase
            Else
                Return Me.AccountNumberBase & "-" & Strings.Format(Me.AccountNumberSub, "00")
            End If
        End Get
    End Property
    Public ReadOnly Property AccountCategory() As mgrGXStatic.genmAccountCategory
        Get
            ' The category follows the leading digit of a six-digit number, from 1 to 5. A number
            ' outside 100000 to 599999 leaves the result unassigned, so the enum's zero value is
            ' returned.
            If mintAccountNumber >= 100000 And mintAccountNumber <= 199999 Then
                AccountCategory = genmAccountCategory.Assets
            ElseIf mintAccountNumber >= 200000 And mintAccountNumber <= 299999 Then
                AccountCategory = genmAccountCategory.Liabilities
            ElseIf mintAccountNumber >= 300000 And mintAccountNumber <= 399999 Then
                AccountCategory = genmAccountCategory.Equity
            ElseIf mintAccountNumber >= 400000 And mintAccountNumber <= 499999 Then
                AccountCategory = genmAccountCategory.Income
            ElseIf mintAccountNumber >= 500000 And mintAccountNumber <= 599999 Then
                AccountCategory = genmAccountCategory.Expense
            End If
        End Get
    End Property
    Public ReadOnly Property AccountTypeDescription() As String
        Get
            Return StText(genmSStatic.AccountType, Me.TypeCode)
        End Get
    End Property

    Public ReadOnly Property IsPostable() As Boolean
        Get
            ' Only class codes D and S count as postable, compared against the trimmed code.
            If ClassCode = "D" Or ClassCode = "S" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property IsPostableOrPrimary() As Boolean
        Get
            ' Widens IsPostable by also accepting class code P.
            If IsPostable Or ClassCode = "P" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property DefaultColumn() As String
        Get
            ' Assets and Expense accounts default to D, and every other category gets C.
            Select Case Me.AccountCategory
                Case genmAccountCategory.Assets, genmAccountCategory.Expense
                    Return "D"
                Case Else
                    Return "C"
            End Select

        End Get
    End Property

    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
        Dim oAccount As clsGXAccountBalance
        ' TryCast yields Nothing both for Nothing and for any other type, so either case throws
        ' ArgumentException instead of comparing.
        oAccount = TryCast(obj, clsGXAccountBalance)
        If oAccount Is Nothing Then Throw New ArgumentException("Object is not clsGXAccountBalance")
        ' Ordering uses only the packed account number, so base 1234 sub 05 sorts after 1234 and
        ' before 1235.
        Return Me.AccountNumber.CompareTo(oAccount.AccountNumber)
    End Function

    Public Function Clone() As clsGXAccountBalance
        ' MemberwiseClone makes a shallow copy of the same runtime type, so calling it on a
        ' subclass instance copies the subclass fields too.
        Return MemberwiseClone()
    End Function


End Class
End Namespace
