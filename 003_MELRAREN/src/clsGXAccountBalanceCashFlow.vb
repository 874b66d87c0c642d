''' <summary>
''' Extends the account balance with a cash-flow section, a month and a prior-year total, so
''' balances can be held per account, section and month. Two keys group these rows: one per month,
''' and one that merges all months of an account and section. Sorting and cloning mirror the base
''' class.
''' </summary>
<Serializable()>
Friend Class clsGXAccountBalanceCashFlow
    Inherits clsGXAccountBalance

#Region " Instance Variables "
    Protected mstrCashFlowSection As String
    Protected mintMonth As Integer
    ''' <summary>
    ''' Kept exactly as assigned, with no rounding, unlike the inherited Balance.
    ''' </summary>
    Protected mdecLastYearTotal As Decimal

#End Region

#Region " Instance Property routines. "

    Public Property CashFlowSection() As String
        Get
            CashFlowSection = mstrCashFlowSection
        End Get
        Set(ByVal Value As String)
            mstrCashFlowSection = Value
        End Set
    End Property

    Public Property Month() As Integer
        Get
            Month = mintMonth
        End Get
        Set(ByVal intValue As Integer)
            mintMonth = intValue
        End Set
    End Property

    Public Property LastYearTotal() As Decimal
        Get
            LastYearTotal = mdecLastYearTotal
        End Get
        Set(ByVal value As Decimal)
            mdecLastYearTotal = value
        End Set
    End Property

#End Region

#Region "Get Key"
    Friend Function GetKey() As String
        ' The month is appended as its number, so account "A", section "S" and month 3 give
        ' "A,S,3"; an unset month gives "A,S,0".
        Return Me.mstrAccountID & "," & Me.mstrCashFlowSection & "," & mintMonth
    End Function

    Friend Function GetYearKey() As String
        ' Leaves the month out, so every month of one account and section shares the key "A,S" and
        ' can be merged into a yearly row.
        Return Me.mstrAccountID & "," & Me.mstrCashFlowSection
    End Function
#End Region

#Region " CompareTo interface. "

    ''' <summary>
    ''' As in the base, only account numbers are compared, and calls made through IComparable reach
    ''' the base method rather than this one.
    ''' </summary>
    Public Overloads Function CompareTo(ByVal obj As Object) As Integer
        ' List the fields to be compared in order of importance
        ' End the list with the primary key value.
        Dim ledgerBalanceCashFlow As clsGXAccountBalanceCashFlow = TryCast(obj, clsGXAccountBalanceCashFlow)
        If ledgerBalanceCashFlow Is Nothing Then
            Throw New ArgumentException("Object is not clsGXAccountBalance")
        End If

        Return Me.AccountNumber.CompareTo(ledgerBalanceCashFlow.AccountNumber)

    End Function

#End Region

#Region " ICloneable interface. "

    Public Overloads Function Clone() As clsGXAccountBalanceCashFlow

        ' Shallow copy, returned typed as this class.
        Return DirectCast(Me.MemberwiseClone(), clsGXAccountBalanceCashFlow)

    End Function

#End Region

End Class
