' Plain record of one perishable sale line: commodity, sale date, purchaser, quantity, units,
' amount and payment details, plus the GroupingId and SectionId it is placed under.
Namespace AEDB
Friend Class clsGXAgristabilityReportPerishSale

	''' <summary>
	''' Names the view's columns. It includes SortId and leaves out Purchaser, PaymentReceived and
	''' TransactionDetailID, so its members do not match the fields one for one.
	''' </summary>
	Enum menmReportPerishSaleView
		AgristabilityCommodityId
		SortId
		Description
		Units
		SaleDate
		Quantity
		Amount
		PaymentDate
		GroupingId
		SectionId
	End Enum

	Public TransactionDetailID As String
	Public AgristabilityCommodityId As String
	Public InventoryTransactionType As String
	Public Description As String
	Public SaleDate As Date
	Public Purchaser As String
	Public Quantity As Decimal
	Public Units As String
	Public Amount As Decimal
	Public PaymentReceived As String
	Public PaymentDate As Date
	Public GroupingId As String
	Public SectionId As Integer

End Class
End Namespace
