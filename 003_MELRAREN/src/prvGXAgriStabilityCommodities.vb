' Builds a new list of commodity entries for a province code and commodity type number by passing
' the list to one loader that fills it in place. Type 2 gives the same input list for every
' province. Types 1, 3 and 4 have their own loaders for AB, ON, PE and QC, and all other
' combinations go to a shared loader that receives the type.
Partial Friend Class prvGXAgriStabilityCommodities

   Private Shared mlstFed As List(Of clsGXAgriStabilityCommoditiesFed)

   Public Shared Function GetStaticList(ByVal strProvince As String, ByVal intCommodityType As Integer) As List(Of clsGXAgriStabilityCommodities)

      Dim lst As New List(Of clsGXAgriStabilityCommodities)

      ' Cases are tested top to bottom and the first true one wins, so the type 2 test placed
      ' first overrides any province match; for example, ("ON", 2) loads inputs, not an Ontario
      ' list.
      Select Case True

         Case intCommodityType = 2
            LoadInputs(lst)

         Case strProvince = "AB" And intCommodityType = 1
            LoadAlbertaCrops(lst)

         Case strProvince = "AB" And intCommodityType = 3
            LoadAlbertaLivestock(lst)

         Case strProvince = "AB" And intCommodityType = 4
            LoadAlbertaPerishable(lst)

         Case strProvince = "ON" And intCommodityType = 1
            LoadOntarioCrops(lst)

         Case strProvince = "ON" And intCommodityType = 3
            LoadOntarioLivestock(lst)

         Case strProvince = "ON" And intCommodityType = 4
            LoadOntarioPerishable(lst)

         Case strProvince = "PE" And intCommodityType = 1
            LoadPrinceEdwardIslandCrops(lst)

         Case strProvince = "PE" And intCommodityType = 3
            LoadPrinceEdwardIslandLivestock(lst)

         Case strProvince = "PE" And intCommodityType = 4
            LoadPrinceEdwardIslandPerishable(lst)

         Case strProvince = "QC" And intCommodityType = 1
            LoadQuebecCrops(lst)

         Case strProvince = "QC" And intCommodityType = 3
            LoadQuebecLivestock(lst)

         Case strProvince = "QC" And intCommodityType = 4
            LoadQuebecPerishable(lst)

         ' Reached for provinces other than the four above, and for those four with a type outside
         ' 1 to 4, such as ("AB", 5).
         Case Else
            LoadFedCropPerishLive(lst, intCommodityType)

      End Select

      Return lst

   End Function

   ''' <summary>
   ''' Appends without clearing, so any entries already in lst are kept; each item carries type 2, a
   ''' label from utlCmn.Translate given English and French text, and a code string.
   ''' </summary>
   Public Shared Sub LoadInputs(ByVal lst As List(Of clsGXAgriStabilityCommodities))
      lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Twine and Fencing Supplies, N/A", "La ficelle et Fencing Fournissent, S/O"), "9661"))
      lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Fertilizer and Lime, N/A", "Engrais et chaux, S/O"), "9662"))
      lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Chemicals, N/A", "Produits chimiques, S/O"), "9663"))
      lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Veterinary Supplies, N/A", "Provisions vétérinaires, S/O"), "9713"))
      lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Minerals and Salts, N/A", "Minéraux et sel, S/O"), "9714"))
      ' Diesel, gasoline and oil share code "9764", so a lookup by code in this list matches three
      ' entries.
      lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Diesel, N/A", "Diesel, S/O"), "9764"))
      lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Gasoline, N/A", "Essence, S/O"), "9764"))
      lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Oil and Lubricants, N/A", "Huiler de le et les Lubrifiants, S/O"), "9764"))
   End Sub

End Class
