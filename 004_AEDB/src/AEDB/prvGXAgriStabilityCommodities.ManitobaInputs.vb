' Appends Manitoba input-cost commodity entries to a list supplied by the caller; each entry gets
' the first argument 2, a label passed in English and French to utlCmn.Translate, and a four-digit
' code.
Namespace AEDB
Partial Friend Class prvGXAgriStabilityCommodities

#Region "Manitoba"

    ''' <summary>
    ''' Adds eight entries in fixed order to the end of lst without clearing it, so calling it twice
    ''' leaves each entry in the list twice; a Nothing lst throws on the first Add.
    ''' </summary>
    Public Shared Sub LoadManitobaInputs(ByVal lst As List(Of clsGXAgriStabilityCommodities))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Twine and Fencing Supplies, N/A", "La ficelle et Fencing Fournissent, S/O"), "9661"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Fertilizer and Lime, N/A", "Engrais et chaux, S/O"), "9662"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Chemicals, N/A", "Produits chimiques, S/O"), "9663"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Veterinary Supplies, N/A", "Provisions vétérinaires, S/O"), "9713"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Minerals and Salts, N/A", "Minéraux et sel, S/O"), "9714"))
        ' Diesel, gasoline, and oil all carry code 9764, so that code appears three times, each
        ' time with a different label.
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Diesel, N/A", "Diesel, S/O"), "9764"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Gasoline, N/A", "Essence, S/O"), "9764"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Oil and Lubricants, N/A", "Huiler de le et les Lubrifiants, S/O"), "9764"))
    End Sub

#End Region

End Class
End Namespace
