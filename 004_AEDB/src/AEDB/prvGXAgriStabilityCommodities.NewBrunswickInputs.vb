' Appends New Brunswick input-cost entries to a caller-owned list, each built with the value 2, a
' label chosen by Translate, and a code string. Nothing is cleared or checked, so a second call
' adds every entry again.
Namespace AEDB
Partial Friend Class prvGXAgriStabilityCommodities
    ''' <summary>
    ''' lst must not be null, and entries go on its end in the order shown.
    ''' </summary>
    Public Shared Sub LoadNewBrunswickInputs(lst As List(Of clsGXAgriStabilityCommodities))
        lst.Add(New clsGXAgriStabilityCommodities(2, Translate("Twine and Fencing Supplies, N/A", "La ficelle et Fencing Fournissent, S/O"), "9661"))
        lst.Add(New clsGXAgriStabilityCommodities(2, Translate("Fertilizer and Lime, N/A", "Engrais et chaux, S/O"), "9662"))
        lst.Add(New clsGXAgriStabilityCommodities(2, Translate("Chemicals, N/A", "Produits chimiques, S/O"), "9663"))
        lst.Add(New clsGXAgriStabilityCommodities(2, Translate("Veterinary Supplies, N/A", "Provisions vétérinaires, S/O"), "9713"))
        lst.Add(New clsGXAgriStabilityCommodities(2, Translate("Minerals and Salts, N/A", "Minéraux et sel, S/O"), "9714"))
        ' Diesel, gasoline, and oil and lubricants all use code 9764, so a lookup by code alone
        ' cannot tell them apart.
        lst.Add(New clsGXAgriStabilityCommodities(2, Translate("Diesel, N/A", "Diesel, S/O"), "9764"))
        lst.Add(New clsGXAgriStabilityCommodities(2, Translate("Gasoline, N/A", "Essence, S/O"), "9764"))
        lst.Add(New clsGXAgriStabilityCommodities(2, Translate("Oil and Lubricants, N/A", "Huiler de le et les Lubrifiants, S/O"), "9764"))
    End Sub
End Class
End Namespace
