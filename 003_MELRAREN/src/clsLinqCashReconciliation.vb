''' <summary>
''' Holds one cash reconciliation line per account as pass-through properties over protected fields.
''' The four Decimal amounts are stored exactly as given. None of them is computed from or checked
''' against another here, so any balance between them depends on the code that fills the object.
''' </summary>
Class clsLinqCashReconciliation

	Protected mintAccountNumber As Int32
	Protected mstrAccountType As String
	Protected mstrDescription As String
	''' <summary>
	''' Every amount defaults to 0 when it is never set, so a zero here cannot be told apart from a
	''' value that was never supplied.
	''' </summary>
	Protected mdecAccrual As Decimal
	Protected mdecCharges As Decimal
	Protected mdecPayments As Decimal
	Protected mdecCash As Decimal

	Public Property AccountNumber As Int32
		Get
			Return mintAccountNumber
		End Get
		Set(value As Int32)
			mintAccountNumber = value
		End Set
	End Property

	Public Property AccountType As String
		Get
			Return mstrAccountType
		End Get
		Set(value As String)
			mstrAccountType = value
		End Set
	End Property

	Public Property Description As String
		Get
			Return mstrDescription
		End Get
		Set(value As String)
			mstrDescription = value
		End Set
	End Property

	Public Property Accrual As Decimal
		Get
			Return mdecAccrual
		End Get
		Set(value As Decimal)
			mdecAccrual = value
		End Set
	End Property

	Public Property Charges As Decimal
		Get
			Return mdecCharges
		End Get
		Set(value As Decimal)
			mdecCharges = value
		End Set
	End Property

	Public Property Payments As Decimal
		Get
			Return mdecPayments
		End Get
		Set(value As Decimal)
			mdecPayments = value
		End Set
	End Property

	Public Property Cash As Decimal
		Get
			Return mdecCash
		End Get
		Set(value As Decimal)
			mdecCash = value
		End Set
	End Property

End Class
