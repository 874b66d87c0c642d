''' <summary>
''' Holds one inventory transaction row as plain properties. Each property is a get/set pass-through
''' to a protected backing field, with no validation or computation. Nothing in the class ties one
''' field to another, so whoever fills the object must keep the change amounts and ending amounts
''' consistent. The class has no access modifier, so it defaults to Friend and is visible only
''' inside its own assembly.
''' </summary>
Class clsLinqAdvancedInventory

	''' <summary>
	''' The fields are Protected, so a derived class can set them directly and skip the property
	''' setters.
	''' </summary>
	Protected mstrAccountID As String
	Protected mintAccountNumber As Int32
	Protected mstrTransactionID As String
	''' <summary>
	''' This field is nullable, so a row can carry no audit number, and readers must check HasValue
	''' before they use Value.
	''' </summary>
	Protected mintAuditNumber As Int32?
	Protected mstrTransactionDetailID As String
	''' <summary>
	''' Like AuditNumber, this field is nullable, so an unset date stays Nothing instead of becoming
	''' the default Date value.
	''' </summary>
	Protected mdteTransactionDate As Date?
	Protected mstrDescription As String
	''' <summary>
	''' The class stores the change amounts on their own and never derives EndQty or EndBal from
	''' them, so setting one leaves the others unchanged.
	''' </summary>
	Protected mdecChgQty As Decimal
	Protected mdecChgBal As Decimal
	Protected mdecEndQty As Decimal
	Protected mdecEndBal As Decimal
	Protected mstrAgriStabilityCommodityID As String
	Protected mstrInventoryTransactionType As String
	''' <summary>
	''' This is a plain Int32, so unlike AuditNumber it cannot hold a missing value, and a row that
	''' never sets it reads as 0.
	''' </summary>
	Protected mintInventoryTransactionSortOrder As Int32
	Protected mstrGradeText As String
	''' <summary>
	''' This field is held as text even though InvGradeSum below is a Decimal, and no conversion
	''' between the two happens here.
	''' </summary>
	Protected mstrInvTransSum As String
	Protected mdecInvGradeSum As Decimal

	Public Property AccountID As String
		Get
			Return mstrAccountID
		End Get
		Set(value As String)
			mstrAccountID = value
		End Set
	End Property

	Public Property AccountNumber As Int32
		Get
			Return mintAccountNumber
		End Get
		Set(value As Int32)
			mintAccountNumber = value
		End Set
	End Property

	Public Property TransactionID As String
		Get
			Return mstrTransactionID
		End Get
		Set(value As String)
			mstrTransactionID = value
		End Set
	End Property

	Public Property AuditNumber As Int32?
		Get
			Return mintAuditNumber
		End Get
		Set(value As Int32?)
			mintAuditNumber = value
		End Set
	End Property

	Public Property TransactionDetailID As String
		Get
			Return mstrTransactionDetailID
		End Get
		Set(value As String)
			mstrTransactionDetailID = value
		End Set
	End Property

	Public Property TransactionDate As Date?
		Get
			Return mdteTransactionDate
		End Get
		Set(value As Date?)
			mdteTransactionDate = value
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

	Public Property ChgQty As Decimal
		Get
			Return mdecChgQty
		End Get
		Set(value As Decimal)
			mdecChgQty = value
		End Set
	End Property

	Public Property ChgBal As Decimal
		Get
			Return mdecChgBal
		End Get
		Set(value As Decimal)
			mdecChgBal = value
		End Set
	End Property

	Public Property EndQty As Decimal
		Get
			Return mdecEndQty
		End Get
		Set(value As Decimal)
			mdecEndQty = value
		End Set
	End Property

	Public Property EndBal As Decimal
		Get
			Return mdecEndBal
		End Get
		Set(value As Decimal)
			mdecEndBal = value
		End Set
	End Property

	Public Property AgriStabilityCommodityID As String
		Get
			Return mstrAgriStabilityCommodityID
		End Get
		Set(value As String)
			mstrAgriStabilityCommodityID = value
		End Set
	End Property

	Public Property InventoryTransactionType As String
		Get
			Return mstrInventoryTransactionType
		End Get
		Set(value As String)
			mstrInventoryTransactionType = value
		End Set
	End Property

	Public Property InventoryTransactionSortOrder As Int32
		Get
			Return mintInventoryTransactionSortOrder
		End Get
		Set(value As Int32)
			mintInventoryTransactionSortOrder = value
		End Set
	End Property

	Public Property GradeText As String
		Get
			Return mstrGradeText
		End Get
		Set(value As String)
			mstrGradeText = value
		End Set
	End Property

	Public Property InvTransSum As String
		Get
			Return mstrInvTransSum
		End Get
		Set(value As String)
			mstrInvTransSum = value
		End Set
	End Property

	Public Property InvGradeSum As Decimal
		Get
			Return mdecInvGradeSum
		End Get
		Set(value As Decimal)
			mdecInvGradeSum = value
		End Set
	End Property

End Class
