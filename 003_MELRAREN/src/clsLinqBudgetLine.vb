''' <summary>
''' Models one account row in a budget-versus-actual tree: an account, an optional budget, a parent
''' line and child lines. The shared settings (date range, fiscal year, cash flag, enterprise
''' splits, balances) apply to every instance. Setting DateRange reloads the shared balances when
''' CalculateActuals is on, so CalculateActuals should be set before DateRange. Actual and Budget
''' are recomputed on each read. A non-postable line totals its direct children, picking postable
''' children when it has its own budget and budgeted children otherwise. Percentages, differences,
''' visibility and selection rules are all derived from these totals and from which lines in the
''' tree carry a budget.
''' </summary>
Friend Class clsLinqBudgetLine
    Implements IComparable

    ''' <summary>
    ''' Defaults to True. When it is False, the DateRange setter skips loading balances.
    ''' </summary>
    Private Shared mblnCalculateActuals As Boolean = True
    Public Shared Property CalculateActuals As Boolean
        Get
            Return mblnCalculateActuals
        End Get
        Set(value As Boolean)
            mblnCalculateActuals = value
        End Set
    End Property
    ''' <summary>
    ''' Maps an AccountID to a percentage share. GetEnterpriseFactor turns that percentage into a
    ''' multiplier.
    ''' </summary>
    Private Shared mdicEnterpriseSplits As Dictionary(Of String, Decimal)
    Public Shared Property EnterpriseSplits As Dictionary(Of String, Decimal)
        Get
            Return mdicEnterpriseSplits
        End Get
        Set(value As Dictionary(Of String, Decimal))
            mdicEnterpriseSplits = value
        End Set
    End Property
    ''' <summary>
    ''' When True, GetBalanceValue reads CashBalance instead of Balance.
    ''' </summary>
    Private Shared mblnUseCash As Boolean
    Public Shared Property UseCash As Boolean
        Get
            Return mblnUseCash
        End Get
        Set(value As Boolean)

            mblnUseCash = value
        End Set
    End Property
    ''' <summary>
    ''' Passed to TotalByDateRange, so it must be set before any Budget value is read.
    ''' </summary>
    Private Shared mobjFiscalYear As clsGXFiscalYears
    Public Shared Property FiscalYear As clsGXFiscalYears
        Get
            Return mobjFiscalYear
        End Get
        Set(value As clsGXFiscalYears)
            mobjFiscalYear = value
        End Set
    End Property
    Private Shared mobjDateRange As GARDENIA.AEDateRange
    Public Shared Property DateRange As GARDENIA.AEDateRange
        Get
            Return mobjDateRange
        End Get
        Set(value As GARDENIA.AEDateRange)
            mobjDateRange = value
            ' Balances are fetched once per assignment and shared by all lines. Turning
            ' CalculateActuals on later does not reload them until DateRange is assigned again.
            If mblnCalculateActuals Then
                mdicBalances = mgrGXBalances.GetAccountBalancesBudget(mobjDateRange)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Keyed by AccountID. GetBalanceValue indexes it directly, so every postable account whose
    ''' Actual is read needs an entry.
    ''' </summary>
    Private Shared mdicBalances As Dictionary(Of String, clsGXAccountBalance)

    Public Enum menmCols
        BudgetSection
        AccountID
        AccountNumber
        AccountCategory
        Description
        DescriptionReport
        ClassCode
        TypeCode
        ParentAccountID
        Actual
        Budget
        Notes
        BudgetPercent
        BudgetPercentReport
        BudgetDifference
        BudgetDifferenceReport
        BudgetDifferenceReportWord
        Parent
    End Enum

    ''' <summary>
    ''' Section given at construction. It is stored separately from the account's own
    ''' AccountCategory.
    ''' </summary>
    Private mintBudgetSection As mgrGXStatic.genmAccountCategory
    Public ReadOnly Property BudgetSection As mgrGXStatic.genmAccountCategory
        Get
            Return mintBudgetSection
        End Get
    End Property

    ''' <summary>
    ''' Set by the constructor. Almost every property dereferences it, so it must not be Nothing.
    ''' </summary>
    Private mobjAccount As clsGXAccounts = Nothing
    Private mobjBudget As clsGXBudget = Nothing

    Private mobjParent As clsLinqBudgetLine
    Private mlstChildren As New List(Of clsLinqBudgetLine)


    Public ReadOnly Property AccountID As String
        Get
            Return mobjAccount.AccountID
        End Get
    End Property

    Public ReadOnly Property AccountNumber As Integer
        Get
            Return mobjAccount.AccountNumber
        End Get
    End Property

    Public ReadOnly Property AccountCategory As mgrGXStatic.genmAccountCategory
        Get
            Return mobjAccount.AccountCategory
        End Get
    End Property

    Public ReadOnly Property Description As String
        Get
            Return mobjAccount.AccountString
        End Get
    End Property

    Public ReadOnly Property DescriptionReport As String
        Get
            Return mobjAccount.Description
        End Get
    End Property

    Public ReadOnly Property ClassCode As String
        Get
            Return mobjAccount.ClassCode
        End Get
    End Property

    Public ReadOnly Property TypeCode As String
        Get
            Return mobjAccount.TypeCode
        End Get
    End Property

    ''' <summary>
    ''' A root line with no parent yields an empty string.
    ''' </summary>
    Public ReadOnly Property ParentAccountID As String
        Get
            If mobjParent Is Nothing Then
                Return String.Empty
            End If
            Return mobjParent.AccountID
        End Get
    End Property

    Public ReadOnly Property Actual As Decimal
        Get
            Return GetBalanceValue()
        End Get
    End Property

    Public ReadOnly Property Budget As Decimal
        Get
            Return GetBudgetValue()
        End Get
    End Property

    Public ReadOnly Property Notes As String
        Get
            Return GetNotesValue()
        End Get
    End Property

    ''' <summary>
    ''' Example: Actual 150 and Budget 200 give 0.75. A zero budget or a non-positive actual returns
    ''' 0 instead of dividing.
    ''' </summary>
    Public ReadOnly Property BudgetPercent As Decimal
        Get
            If Budget = 0 Then
                Return 0
            End If
            If Actual <= 0 Then
                Return 0
            End If
            Return Actual / Budget
        End Get
    End Property

    ''' <summary>
    ''' Same guards as BudgetPercent, scaled by 100, so 150 against 200 gives 75.
    ''' </summary>
    Public ReadOnly Property BudgetPercentReport As Decimal
        Get
            If Budget = 0 Then
                Return 0
            End If
            If Actual <= 0 Then
                Return 0
            End If
            Return (Actual / Budget) * 100
        End Get
    End Property

    Public ReadOnly Property BudgetDifference As Decimal
        Get
            ' Positive while actual stays below budget: 200 - 150 = 50.
            Return Budget - Actual
        End Get
    End Property

    ''' <summary>
    ''' The sign is dropped here; BudgetDifferenceReportWord supplies the direction instead.
    ''' </summary>
    Public ReadOnly Property BudgetDifferenceReport As Decimal
        Get
            Return Math.Abs(Budget - Actual)
        End Get
    End Property

    Public ReadOnly Property BudgetDifferenceReportWord As String
        Get
            ' A zero difference takes this first branch. Both words are message lookups through
            ' utlMsg, lower-cased.
            If BudgetDifference >= 0 Then
                Return LCase(utlMsg.GetString(1032679305, "", "", ""))


            Else
                Return LCase(utlMsg.GetString(387248919, "", "", ""))


            End If
        End Get
    End Property

    Public Property Parent As clsLinqBudgetLine
        Get
            Return mobjParent
        End Get
        Set(value As clsLinqBudgetLine)
            mobjParent = value
        End Set
    End Property

    ''' <summary>
    ''' The setter replaces the whole list. Parent links on the new children are not set by this
    ''' class.
    ''' </summary>
    Public Property Children As List(Of clsLinqBudgetLine)
        Get
            Return mlstChildren
        End Get
        Set(value As List(Of clsLinqBudgetLine))
            mlstChildren = value
        End Set
    End Property

    ''' <summary>
    ''' No split dictionary means the full amount (factor 1). A listed account gets its percentage
    ''' divided by 100, so 25 gives 0.25. An unlisted account gets 0, which excludes it.
    ''' </summary>
    Private Function GetEnterpriseFactor() As Decimal
        Select Case mdicEnterpriseSplits Is Nothing
            Case True
                Return 1
            Case Else
                Select Case mdicEnterpriseSplits.ContainsKey(mobjAccount.AccountID)
                    Case True
                        Return mdicEnterpriseSplits(mobjAccount.AccountID) / 100
                    Case Else
                        Return 0
                End Select
        End Select
    End Function

    ''' <summary>
    ''' A postable line counts when its factor is nonzero. Other lines count when any child counts,
    ''' checked recursively down the tree.
    ''' </summary>
    Private Function GetEnterpriseIncluded() As Boolean
        If mobjAccount.IsPostable Then
            Return GetEnterpriseFactor() <> 0
        End If
        Return GetEnterpriseIncludedChildren()
    End Function

    Private Function GetEnterpriseIncludedChildren() As Boolean
        Return mlstChildren.Exists(Function(x) x.GetEnterpriseIncluded())
    End Function

    Private Function GetCategoryFactor() As Decimal
        ' Negates amounts for TypeCode "D", so a balance of -500 becomes 500. IIf returns Object,
        ' which is converted to Decimal.
        Return IIf(mobjAccount.TypeCode = "D", -1D, 1D)
    End Function

    Private Function GetBalanceValue() As Decimal
        If mobjAccount.IsPostable Then
            ' Actual is balance × enterprise factor × category factor. Example: Balance 1000,
            ' split 40, TypeCode "D" gives 1000 × 0.4 × -1 = -400.
            Return IIf(mblnUseCash, mdicBalances(mobjAccount.AccountID).CashBalance, mdicBalances(mobjAccount.AccountID).Balance) * GetEnterpriseFactor() * GetCategoryFactor()
        End If
        Return GetBalanceValueChildren()
    End Function

    ''' <summary>
    ''' Chooses direct children the same way GetBalanceValueChildren does, but adds only those
    ''' children's own account numbers, not deeper descendants.
    ''' </summary>
    Public Function GetAccountsInActualList() As List(Of Integer)
        Dim lstReturn As New List(Of Integer)

        If mobjAccount.IsPostable Then
            lstReturn.Add(mobjAccount.AccountNumber)
        Else
            Dim lstPostable As List(Of clsLinqBudgetLine)

            If HasBudget() Then
                lstPostable = mlstChildren.FindAll(Function(x) x.GetAccount.IsPostable)
            Else
                lstPostable = mlstChildren.FindAll(Function(x) x.HasBudget())
            End If

            For Each olnePostable As clsLinqBudgetLine In lstPostable
                lstReturn.Add(olnePostable.GetAccount().AccountNumber)
            Next
        End If

        Return lstReturn
    End Function
    Private Function GetBalanceValueChildren() As Decimal
        If HasBudget() Then
            ' A budgeted heading sums all its postable children, whether or not they have budgets.
            Return mlstChildren.FindAll(Function(x) x.GetAccount().IsPostable).Sum(Function(s) s.GetBalanceValue)
        Else
            ' An unbudgeted line sums only its budgeted children, and each of those may recurse
            ' further.
            Return mlstChildren.FindAll(Function(x) x.HasBudget()).Sum(Function(s) s.GetBalanceValue)
        End If
    End Function

    Private Function GetBudgetValue() As Decimal
        If HasBudget() Then
            ' A line's own budget takes priority even when the line is not postable. Only the
            ' enterprise factor applies here, not the category sign.
            Return mobjBudget.TotalByDateRange(mobjFiscalYear, mobjDateRange.StartDate, mobjDateRange.EndDate) * GetEnterpriseFactor()
        ElseIf mobjAccount.IsPostable Then
            ' A postable account without a budget contributes 0.
            Return 0
        End If
        Return GetBudgetValueChildren()
    End Function

    Private Function GetBudgetValueChildren() As Decimal
        ' Children without a budget are skipped, even if their own descendants have budgets.
        Return mlstChildren.FindAll(Function(x) x.HasBudget()).Sum(Function(s) s.GetBudgetValue)
    End Function

    Private Function GetNotesValue() As String
        If HasBudget() Then
            Return mobjBudget.Notes
        End If
        Return String.Empty
    End Function

    Public Function GetAccount() As clsGXAccounts
        Return mobjAccount
    End Function

    ''' <summary>
    ''' Returns a clone, so edits to the result do not change this line. Returns Nothing when there
    ''' is no budget.
    ''' </summary>
    Public Function GetBudget() As clsGXBudget
        If mobjBudget Is Nothing Then
            Return Nothing
        End If
        Return mobjBudget.Clone()
    End Function

    ''' <summary>
    ''' Stores a clone of the argument; Nothing clears the budget. This changes HasBudget, which in
    ''' turn changes how the parent picks children for its totals.
    ''' </summary>
    Public Sub SetBudget(obj As clsGXBudget)
        If obj Is Nothing Then
            mobjBudget = Nothing
        Else
            mobjBudget = obj.Clone()
        End If
    End Sub

    Public Function HasBudget() As Boolean
        Return mobjBudget IsNot Nothing
    End Function

    Public Function HasBudgetChildren() As Boolean
        Return mlstChildren.Exists(Function(x) x.HasBudget())
    End Function

    ''' <summary>
    ''' A line is shown only when it or a direct child has a budget and the enterprise splits
    ''' include it.
    ''' </summary>
    Public Function ShowInBudget() As Boolean
        If HasBudget() OrElse HasBudgetChildren() Then
            Return GetEnterpriseIncluded()
        End If
        Return False
    End Function

    'This function decides if an account should be shown in the account selection list.
    Public Function IsExcludedForSelection() As Boolean
        ' Returns True for four cases: an "H" account with a budgeted child; a "P" account whose
        ' parent has a budget or that has a budgeted child; a "D" account whose parent has a
        ' budget; an "S" account whose parent or grandparent has a budget. Any other class code
        ' returns False.
        Select Case mobjAccount.ClassCode
            Case "H"
                If mlstChildren.Exists(Function(x) x.HasBudget()) Then
                    'Heading accounts are okay only if it has a subaccount with budget, independent of if the account itself has a budget or not
                    Return True
                End If
            Case "P"
                'Posting accounts are okay if the parent account has budget
                If Parent IsNot Nothing Then
                    If Parent.HasBudget Then
                        'Display posting accounts as checked if the heading account has budget assigned. 
                        Return True
                    End If
                End If
                Return mlstChildren.Exists(Function(x) x.HasBudget())

            Case "D"
                If Parent IsNot Nothing Then
                    If Parent.HasBudget() Then
                        Return True
                    End If
                End If
            Case "S" 'Summary accounts are ok if the parent or grandparent account has a budget
                If Parent IsNot Nothing Then
                    If Parent.HasBudget Then
                        Return True
                    End If
                    If Parent.Parent IsNot Nothing AndAlso Parent.Parent.HasBudget Then
                        Return True
                    End If

                End If
        End Select

        Return False
    End Function


    ''' <summary>
    ''' Sorting orders lines by AccountNumber. Passing Nothing or a non-line object throws
    ''' ArgumentException.
    ''' </summary>
    Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
        Dim objValue As clsLinqBudgetLine = TryCast(obj, clsLinqBudgetLine)
        If objValue Is Nothing Then
            Throw New ArgumentException("Object is not clsLinqBudgetLine")
        End If
        Return AccountNumber.CompareTo(objValue.AccountNumber)

    End Function

    ''' <summary>
    ''' Parent, Children and the budget are not set here; they are attached afterwards through their
    ''' properties and SetBudget.
    ''' </summary>
    Public Sub New(intBudgetSection As mgrGXStatic.genmAccountCategory, objAccount As clsGXAccounts)
        mintBudgetSection = intBudgetSection
        mobjAccount = objAccount
    End Sub
End Class
