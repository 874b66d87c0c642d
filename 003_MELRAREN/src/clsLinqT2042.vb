''' <summary>
''' Holds one account row for a T2042 mapping: account ID and number, description, balance, the
''' code's ID and the code itself, and the account type. Every property just stores and returns its
''' field, with no trimming or null handling, and menmCols numbers the seven values from 0 to 6.
''' </summary>
Friend Class clsLinqT2042


	''' <summary>
	''' Held as a String despite its prefix, as in clsLinqT1163.
	''' </summary>
	Protected mguAccountID As String
	Protected mintAccountNumber As Integer
	Protected mstrDescription As String
	Protected mdecBalance As Decimal
	''' <summary>
	''' The code ID and the code are set independently; nothing here keeps them matching each other.
	''' </summary>
	Protected mstrT2042CodeID As String
	Protected mstrT2042Code As String
	Protected mstrAccountType As String

	Public Enum menmCols As Integer
		AccountID = 0
		AccountNumber = 1
		Description = 2
		Balance = 3
		T2042CodeID = 4
		T2042Code = 5
		AccountType = 6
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

    Public Property T2042CodeID() As String
        Get
            Return mstrT2042CodeID
        End Get
        Set(ByVal value As String)
            mstrT2042CodeID = value
        End Set
    End Property

    Public Property T2042Code() As String
        Get
            Return mstrT2042Code
        End Get
        Set(ByVal value As String)
            mstrT2042Code = value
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
End Class
