' Extends the account balance with a cash-flow section, a month and last year's total. It builds
' string keys from the account ID and section, with or without the month, so rows can be matched
' per month or per year.
Namespace AEDB
<Serializable()> _
Friend Class clsGXAccountBalanceCashFlow
    Inherits clsGXAccountBalance
    Protected mstrCashFlowSection As String

    Protected mintMonth As Integer

    Protected mdecLastYearTotal As Decimal
    Public Property CashFlowSection() As String
        Get
            Return mstrCashFlowSection
        End Get
        Set(ByVal Value As String)
            mstrCashFlowSection = Value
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
    Public Property LastYearTotal() As Decimal
        Get
            Return mdecLastYearTotal
        End Get
        Set(ByVal Value As Decimal)
            mdecLastYearTotal = Value
        End Set
    End Property
    Friend Function GetKey() As String
        ' Joins account ID, section and month with commas, e.g. account A, section S and month 3
        ' give "A,S,3".
        Return mstrAccountID & "," & mstrCashFlowSection & "," & mintMonth

    End Function
    Friend Function GetYearKey() As String
        ' Drops the month, so every month of one account and section shares this key.
        Return mstrAccountID & "," & mstrCashFlowSection
    End Function

    ''' <summary>
    ''' This method has no Implements clause, so calls through IComparable, such as a List sort,
    ''' still reach the base CompareTo. Both versions order by account number.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer
        Dim oAccount As clsGXAccountBalanceCashFlow
        oAccount = TryCast(obj, clsGXAccountBalanceCashFlow)
        If oAccount Is Nothing Then Throw New ArgumentException("Object is not clsGXAccountBalance")
        Return Me.AccountNumber.CompareTo(oAccount.AccountNumber)
    End Function

    Public Function Clone() As clsGXAccountBalanceCashFlow
        Return MemberwiseClone()
    End Function

End Class
End Namespace
