' Appends five fixed perishable commodity entries to a caller's list, each built from the number
' 4, an English/French name pair passed through Translate, and a code string.
Namespace AEDB
Partial Friend Class prvGXAgriStabilityCommodities

	''' <summary>
	''' Adds to lst without clearing it or checking for duplicates, so calling twice adds each entry
	''' twice; a Nothing list throws on the first Add.
	''' </summary>
	Public Shared Sub LoadAlbertaPerishable(ByVal lst As List(Of clsGXAgriStabilityCommodities))
		lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Apples, Organic, N/A", "Pommes, biologique, S/O"), "5031"))
		lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lemons, N/A", "Citron, S/O"), "5046"))
		lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Nectarines, N/A", "Nectarine, S/O"), "5048"))
		lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Oranges, N/A", "Orange, S/O"), "5050"))
		lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Gourds, N/A", "Gourde, S/O"), "7069"))

	End Sub

End Class
End Namespace
