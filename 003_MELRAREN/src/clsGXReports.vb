''' <summary>
''' Holds, for one Year, a pair of decimal figures per named method (UD, SL, DB, DDB, SOYD, CCAU,
''' CCAM): an amount and a matching balance. clsGXAgristabilityReportRecPay is a second data holder
''' for one report line. That line carries identifying text, an ending quantity, starting and ending
''' values, and the transaction details behind each value. Neither class does any work when it is
''' filled in. The only derived value is ChangeValue, which is worked out from Starting and Ending
''' each time it is read.
''' </summary>
Friend Class clsGXCapitalAssetDepDetail

	''' <summary>
	''' Year these figures belong to. Each amount field below is paired with a ...Balance field for
	''' the same method.
	''' </summary>
	Protected miYear As Integer
	Protected mdUD As Decimal
	Protected mdUDBalance As Decimal
	Protected mdSL As Decimal
	Protected mdSLBalance As Decimal
	Protected mdDB As Decimal
	Protected mdDBBalance As Decimal
	Protected mdDDB As Decimal
	Protected mdDDBBalance As Decimal
	Protected mdSOYD As Decimal
	Protected mdSOYDBalance As Decimal
	Protected mdCCAU As Decimal
	Protected mdCCAUBalance As Decimal
	Protected mdCCAM As Decimal
	Protected mdCCAMBalance As Decimal

	Public Property Year() As Integer
		Get
			Return miYear
		End Get
		Set(ByVal value As Integer)
			miYear = value
		End Set
	End Property

	Public Property UD() As Decimal
		Get
			Return mdUD
		End Get
		Set(ByVal value As Decimal)
			mdUD = value
		End Set
	End Property

	Public Property UDBalance() As Decimal
		Get
			Return mdUDBalance
		End Get
		Set(ByVal value As Decimal)
			mdUDBalance = value
		End Set
	End Property

	Public Property SL() As Decimal
		Get
			Return mdSL
		End Get
		Set(ByVal value As Decimal)
			mdSL = value
		End Set
	End Property

	Public Property SLBalance() As Decimal
		Get
			Return mdSLBalance
		End Get
		Set(ByVal value As Decimal)
			mdSLBalance = value
		End Set
	End Property

	Public Property DB() As Decimal
		Get
			Return mdDB
		End Get
		Set(ByVal value As Decimal)
			mdDB = value
		End Set
	End Property

	Public Property DBBalance() As Decimal
		Get
			Return mdDBBalance
		End Get
		Set(ByVal value As Decimal)
			mdDBBalance = value
		End Set
	End Property

	Public Property DDB() As Decimal
		Get
			Return mdDDB
		End Get
		Set(ByVal value As Decimal)
			mdDDB = value
		End Set
	End Property

	Public Property DDBBalance() As Decimal
		Get
			Return mdDDBBalance
		End Get
		Set(ByVal value As Decimal)
			mdDDBBalance = value
		End Set
	End Property

	Public Property SOYD() As Decimal
		Get
			Return mdSOYD
		End Get
		Set(ByVal value As Decimal)
			mdSOYD = value
		End Set
	End Property

	Public Property SOYDBalance() As Decimal
		Get
			Return mdSOYDBalance
		End Get
		Set(ByVal value As Decimal)
			mdSOYDBalance = value
		End Set
	End Property

	Public Property CCAU() As Decimal
		Get
			Return mdCCAU
		End Get
		Set(ByVal value As Decimal)
			mdCCAU = value
		End Set
	End Property

	Public Property CCAUBalance() As Decimal
		Get
			Return mdCCAUBalance
		End Get
		Set(ByVal value As Decimal)
			mdCCAUBalance = value
		End Set
	End Property

	Public Property CCAM() As Decimal
		Get
			Return mdCCAM
		End Get
		Set(ByVal value As Decimal)
			mdCCAM = value
		End Set
	End Property

	Public Property CCAMBalance() As Decimal
		Get
			Return mdCCAMBalance
		End Get
		Set(ByVal value As Decimal)
			mdCCAMBalance = value
		End Set
	End Property

End Class

''' <summary>
''' One report line; other code fills every field, and nothing here checks that the values agree
''' with each other.
''' </summary>
Friend Class clsGXAgristabilityReportRecPay
	Public GroupingId As String
	Public Code As Integer
	Public Description As String
	Public Vendor As String
	Public EndingQuantity As Decimal
	Public QuantityLabel As String
	Public Starting As Decimal
	Public Ending As Decimal
	''' <summary>
	''' Each tuple pairs a transaction detail with a decimal, kept alongside Starting. The list
	''' starts empty rather than Nothing, so callers can add to it without a check; the Ending list
	''' works the same way.
	''' </summary>
	Public OriginalDetailsStarting As List(Of Tuple(Of clsGXTransactionDetails, Decimal)) = New List(Of Tuple(Of clsGXTransactionDetails, Decimal))
	Public OriginalDetailsEnding As List(Of Tuple(Of clsGXTransactionDetails, Decimal)) = New List(Of Tuple(Of clsGXTransactionDetails, Decimal))

	''' <summary>
	''' Recomputed on every read, so it always follows the current Starting and Ending values; e.g.
	''' Starting 1,200 and Ending 950 give -250.
	''' </summary>
	Public ReadOnly Property ChangeValue As Decimal
		Get
			Return GetChangeValue()
		End Get
	End Property


	Private Function GetChangeValue() As Decimal
		Return Ending - Starting
	End Function
End Class
