' Builds a fixed catalogue of commodity entries by appending hard-coded rows to a list the caller
' supplies. Each row pairs an English and a French label, passed through Translate, with a
' four-digit code held as a string. Every row here uses the same leading value 4.
Namespace AEDB
Partial Friend Class prvGXAgriStabilityCommodities

    ''' <summary>
    ''' Appends nineteen entries in ascending code order, from 5001 to 7130. It does not clear the
    ''' list or check for codes already present, so calling it twice on one list leaves each code in
    ''' the list twice. The list must already exist, because nothing here creates it.
    ''' </summary>
    Public Shared Sub LoadNorthPerishable(lst As List(Of clsGXAgriStabilityCommodities))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Blackberry Plants, N/A", "Mûre, plant, S/O"), "5001"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Currants, Black, N/A", "Groseille, noire, S/O"), "5007"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Currants, Red, N/A", "Groseille, rouge, S/O"), "5009"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Currants, Bushes, N/A", "Groseille, arbrisseau, S/O"), "5011"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Apples, Organic, N/A", "Pommes, biologique, S/O"), "5031"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Apricots, N/A", "Abricot, S/O"), "5032"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lemons, N/A", "Citron, S/O"), "5046"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Nectarines, N/A", "Nectarine, S/O"), "5048"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Oranges, N/A", "Orange, S/O"), "5050"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Alfalfa, Organic, Seed, N/A", "Luzerne, biologique, semence, S/O"), "5603"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lemon Balm, N/A", "Mélisse-citronelle, S/O"), "6881"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lavender, N/A", "Lavande, S/O"), "6883"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Gingko Biloba, N/A", "Ginkgo, S/O"), "6893"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Thyme, N/A", "Thym, S/O"), "6903"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Maple Syrup, Vacuum, N/A", "Sirop d’érable, emballage sous vide, S/O"), "6931"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Hazelnuts, N/A", "Noisette, S/O"), "7039"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Gourds, N/A", "Gourde, S/O"), "7069"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Rhubarb Plants, N/A", "Rhubarbe, plant, S/O"), "7073"))
        ' This is the last entry. A new code keeps the list sorted only if it is inserted at its
        ' numeric position rather than added at the end.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Perennials, Potted, Indoor, N/A", "Vivace, en pot, intérieur, S/O"), "7130"))
    End Sub

End Class
End Namespace
