' Holds only an enumeration naming report columns, from Section through Vendor, quantities and
' Change.
Namespace AEDB
Friend Class clsGXAgristabilityReportInputRecPayView

	Enum menmReportInputRecPay
		Section
		Code
        Description
        Vendor
		Units
		Beginning
		Purchases
		Sales
		EndingQuantity
		Ending
		Change
	End Enum

End Class
End Namespace
