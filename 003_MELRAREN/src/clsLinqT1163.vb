''' <summary>
''' Holds one account row with its balance, a T1163 code, line balance, sort order, line name and
''' code, account type, report section and account category. Properties store and return their
''' fields unchanged; the only logic is CompareTo, which orders rows by LineCode so a List of them
''' sorts into line-code order with Sort(). menmCols numbers the twelve values from 0 to 11.
''' </summary>
Friend Class clsLinqT1163
    Implements IComparable

	''' <summary>
	''' Despite its prefix this field is a String, so account IDs are handled as text.
	''' </summary>
	Protected mguAccountID As String
	Protected mintAccountNumber As Integer
	Protected mdecBalance As Decimal
	Protected mstrDescription As String
	Protected mstrT1163CodeID As String
	Protected mdecLineBalance As Decimal
	Protected mintSortOrder As Integer
	Protected mstrLineName As String
	Protected mintLineCode As Integer
	Protected mstrAccountType As String
	Protected mstrReportSection As String
    Protected mgenAccountCategory as genmAccountCategory

	Public Enum menmCols As Integer
		AccountID = 0
		AccountNumber = 1
		Balance = 2
		Description = 3
		T1163CodeID = 4
		LineBalance = 5
		SortOrder = 6
		LineName = 7
		LineCode = 8
		AccountType = 9
		ReportSection = 10
        AccountCategory = 11
	End Enum

    Public Property AccountID() As String
        Get
            Return mguAccountID
        End Get
        Set(ByVal value As String)
            mguAccountID = value
        End Set
    End Property

    Public Property AccountNumber() As Integer
        Get
            Return mintAccountNumber
        End Get
        Set(ByVal value As Integer)
            mintAccountNumber = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal value As String)
            mstrDescription = value
        End Set
    End Property

    Public Property Balance() As Decimal
        Get
            Return mdecBalance
        End Get
        Set(ByVal value As Decimal)
            mdecBalance = value
        End Set
    End Property

    Public Property T1163CodeID() As String
        Get
            Return mstrT1163CodeID
        End Get
        Set(ByVal value As String)
            mstrT1163CodeID = value
        End Set
    End Property

    ''' <summary>
    ''' Separate from Balance; nothing here sums account balances into it.
    ''' </summary>
    Public Property LineBalance() As Decimal
        Get
            Return mdecLineBalance
        End Get
        Set(ByVal value As Decimal)
            mdecLineBalance = value
        End Set
    End Property

    ''' <summary>
    ''' Stored but not used by CompareTo, so sorting ignores it.
    ''' </summary>
    Public Property SortOrder() As Integer
        Get
            Return mintSortOrder
        End Get
        Set(ByVal value As Integer)
            mintSortOrder = value
        End Set
    End Property

    Public Property LineName() As String
        Get
            Return mstrLineName
        End Get
        Set(ByVal value As String)
            mstrLineName = value
        End Set
    End Property

    Public Property LineCode() As Integer
        Get
            Return mintLineCode
        End Get
        Set(ByVal value As Integer)
            mintLineCode = value
        End Set
    End Property

    Public Property AccountType() As String
        Get
            Return mstrAccountType
        End Get
        Set(ByVal value As String)
            mstrAccountType = value
        End Set
    End Property

    Public Property ReportSection() As String
        Get
            Return mstrReportSection
        End Get
        Set(ByVal value As String)
            mstrReportSection = value
        End Set
    End Property

    Public Property AccountCategory() As genmAccountCategory
        Get
            Return mgenAccountCategory
        End Get
        Set(ByVal value As genmAccountCategory)
            mgenAccountCategory = value
        End Set
    End Property

	' For sorting by Line Code.
	Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Dim intCompareTo As Integer
        Dim objT1163 As clsLinqT1163 = TryCast(obj, clsLinqT1163)

        ' Passing Nothing or an object of any other type lands here, since TryCast yields Nothing
        ' in both cases.
        If objT1163 Is Nothing Then
            Throw New ArgumentException("Object is not clsLinqT1163")
        Else
            ' Example: LineCode 3 against 10 gives a negative result, so the row with 3 sorts
            ' first; rows with equal line codes compare as zero, and their relative order after
            ' List.Sort is not guaranteed because that sort is unstable.
            intCompareTo = Me.LineCode.CompareTo(objT1163.LineCode)
        End If
        CompareTo = intCompareTo
    End Function

End Class
