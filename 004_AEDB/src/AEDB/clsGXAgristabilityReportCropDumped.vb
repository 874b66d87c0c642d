' Holds one dumped-crop line for the report as public fields, with no logic of its own.
Namespace AEDB
Friend Class clsGXAgristabilityReportCropDumped

	Public TransactionDetailID As String
	Public AgristabilityCommodityId As String
	Public Description As String
	Public DumpedDate As Date
	Public Quantity As Decimal
	Public Units As String


End Class
End Namespace
