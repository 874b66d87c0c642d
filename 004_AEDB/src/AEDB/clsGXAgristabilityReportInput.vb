' Holds one input-commodity report line: quantities and dollar amounts for starting, purchases,
' sales and used. From these it derives ending quantity, ending amount and change in value.
' Instances sort by Code through IComparable, so an ArrayList of them can be ordered with Sort.
Namespace AEDB
Friend Class clsGXAgristabilityReportInput
	Implements IComparable

	Enum menmReportInput
		AgristabilityCommodityId
		Code
		Description
		Units
		Starting
		Purchases
		Sales
		Used
		StartingAmount
		PurchasesAmount
		SalesAmount
		UsedAmount
		ValueChange
	End Enum

	Public AgristabilityCommodityId As String
	Public Code As String
	Public Description As String
	Public Units As String
	Public Starting As Decimal
	Public Purchases As Decimal
	Public Sales As Decimal
	Public Used As Decimal
    Private dFMV As Decimal

	Public Property FMV() As Decimal
		Get
			Return dFMV
		End Get

		Set(ByVal value As Decimal)
			dFMV = value
		End Set
	End Property

	Public ReadOnly Property Ending() As Decimal
		Get
			Return GetEnding()
		End Get
	End Property

	Private Function GetEnding() As Decimal
		' Example: Starting 100, Purchases 50, Sales 30 and Used 20 give Ending 100.
		GetEnding = (Starting) + Purchases - Sales - Used
	End Function

	Public StartingAmount As Decimal
	Public PurchasesAmount As Decimal
	Public SalesAmount As Decimal
	Public UsedAmount As Decimal
	Public ValueChange As Decimal

	Public ReadOnly Property EndingAmount() As Decimal
		Get
			Return GetEndingAmount()
		End Get
	End Property

	Public ReadOnly Property ChangeInValue() As Decimal
		Get
			Return GetChangeInValue()
		End Get
	End Property

	Private Function GetEndingAmount() As Decimal
		' ValueChange is added on top of the flows, e.g. 1000 + 200 + 500 - 300 - 100 gives 1300.
		GetEndingAmount = StartingAmount + ValueChange + PurchasesAmount - SalesAmount - UsedAmount
	End Function

	Private Function GetChangeInValue() As Decimal
		' With those numbers ChangeInValue is 1300 - 1000 = 300, so it includes both ValueChange
		' and the net of purchases, sales and used amounts.
		GetChangeInValue = GetEndingAmount() - StartingAmount
	End Function

	Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
		Dim that As clsGXAgristabilityReportInput
		that = TryCast(obj, clsGXAgristabilityReportInput)

		If (that Is Nothing) Then
			' An object of any other type is refused here rather than given an order.
			Throw New ArgumentException("Object is not clsGXAgristabilityReportInput")
		End If

		' Ordering uses String.CompareTo on Code, which is culture-sensitive; a Nothing Code on
		' this instance raises NullReferenceException.
		Return Me.Code.CompareTo(that.Code)
	End Function

End Class
End Namespace
