' Builds lists of AgriStability commodity entries. One method appends a fixed, hand-written set of
' type-4 entries, each pairing an English and French description with a five-digit code. The other
' copies entries of a requested commodity type out of the shared mlstFed collection. Both methods
' append to a list the caller supplies and never clear it, so calling either twice, or both, on
' the same list yields repeated or mixed entries. Each description goes through utlCmn.Translate
' with the English text first and the French second, and the entry keeps whatever that call
' returns. LoadFedCropPerishLive calls LoadFedList before it reads mlstFed.
Friend Partial Class prvGXAgriStabilityCommodities


  ''' <summary>
  ''' Appends 68 entries, all with commodity type 4, in the order written below, and a caller sees
  ''' them in that order. If lst is Nothing, the first Add throws a NullReferenceException before
  ''' anything is added.
  ''' </summary>
  Public Shared Sub LoadQuebecPerishable(ByVal lst As List(Of clsGXAgriStabilityCommodities))
    ' Unlike every entry below it, this one carries an empty code instead of a five-digit value,
    ' and it sits ahead of the run of ascending codes that follows.
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Other edible horticulture*, Greenhouse grown", "Autres végétaux comestibles produits en serre*, de serre"), ""))
    ' From here the codes rise strictly, from 51060 up to 51900, then 52060 and 52130. An entry
    ' inserted out of sequence changes where it appears in the list, not how it is stored.
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Apples, Apples, fancy", "Pommes, Pommes de fantaisie"), "51060"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cider, N/A", "Cidre, S/O"), "51061"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blueberries, in corymb", "Bleuets, Bleuets en corymbe"), "51064"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Currants, N/A", "Groseilles, S/O"), "51065"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blackberries, N/A", "Mûres, S/O"), "51066"))
    ' Has the same leading word as the corymb entry three lines up but a distinct code, 51067
    ' against 51064, so only the code and the text after the comma tell them apart.
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blueberries, Blueberries", "Bleuets, Bleuets"), "51067"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cranberries, N/A", "Canneberges, S/O"), "51068"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Loganberries, N/A", "Mûres de Logan, S/O"), "51070"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Raspberries, N/A", "Framboises, S/O"), "51071"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Saskatoon berries, N/A", "Amélanches, S/O"), "51072"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Strawberries, N/A", "Fraises, S/O"), "51073"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tame elderberries, N/A", "Baies de sureau, S/O"), "51074"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Grapes, N/A", "Raisins, S/O"), "51083"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Wine, N/A", "Vin, S/O"), "51088"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cherries, N/A", "Cerises, S/O"), "51092"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Pears, N/A", "Poires, S/O"), "51095"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Plums, N/A", "Prunes, S/O"), "51096"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Prunes, N/A", "Pruneaux, S/O"), "51097"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Herbs, spices and medicinal plants, N/A", "Herbes, épices et plantes médicinales, S/O"), "51100"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Maple products, Syrup", "Produits de l’érable, Sirop"), "51130"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Mushrooms, Greenhouse grown", "Champignons, de serre"), "51131"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Nuts, N/A", "Noix, S/O"), "51140"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Non-edible horticultural products, Field fresh", "Produits d'horticulture ornementale, de plein champ"), "51143"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Table", "Pommes de terre, Pommes de terre de table"), "51147"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Chips", "Pommes de terre, Pommes de terre pour croustilles"), "51148"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Seed", "Pommes de terre, Pommes de terre de semence"), "51150"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cabbage, N/A", "Choux, S/O"), "51151"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Asparagus, N/A", "Asperges, S/O"), "51161"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beets, N/A", "Betteraves, S/O"), "51162"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Broccoli, N/A", "Brocolis, S/O"), "51165"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Brussels sprouts, N/A", "Choux de Bruxelles, S/O"), "51166"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Carrots, N/A", "Carottes, S/O"), "51169"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cauliflower, N/A", "Choux-fleurs, S/O"), "51170"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Celery, N/A", "Céleris, S/O"), "51171"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cucumbers, N/A", "Concombres, S/O"), "51175"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Eggplants, N/A", "Aubergines, S/O"), "51176"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Leeks, N/A", "Poireaux, S/O"), "51183"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, N/A", "Laitues, S/O"), "51184"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Melons, N/A", "Melons, S/O"), "51185"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Onions, N/A", "Oignons, S/O"), "51187"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Parsnip, N/A", "Panais, S/O"), "51190"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peppers, N/A", "Poivrons, piments, S/O"), "51191"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Pumpkins, N/A", "Citrouilles, S/O"), "51192"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Radish, N/A", "Radis, S/O"), "51193"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rhubarb, N/A", "Rhubarbe, S/O"), "51194"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Turnips, rutabagas, N/A", "Navets, rutabagas, S/O"), "51197"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Spinach, N/A", "Épinards, S/O"), "51201"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Squash, N/A", "Courges, S/O"), "51202"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Sweet corn, N/A", "Maïs sucré, S/O"), "51203"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tomatoes, N/A", "Tomates, S/O"), "51207"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Wax Beans, N/A", "Haricots, S/O"), "51210"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Other fresh field vegetables, N/A", "Autres légumes de plein champ, S/O"), "51214"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Broad beans, N/A", "Gourganes, S/O"), "51218"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Gherkins, N/A", "Cornichons, S/O"), "51221"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Green peas, Processing", "Pois verts, Pois verts de conserverie"), "51223"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Wax Beans, Processing", "Haricots, Haricots de conserverie"), "51232"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cucumbers, Greenhouse", "Concombres, Concombres de serre"), "51234"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, Greenhouse", "Laitues, Laitues de serre"), "51235"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peppers, Greenhouse", "Poivrons, piments, Poivrons, piments de serre"), "51236"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tomatoes, Greenhouse", "Tomates, Tomates de serre"), "51237"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Other edible greenhouse vegetables, Greenhouse", "Autres végétaux comestibles produits en serre, Autres végétaux comestibles produits en serre"), "51239"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Wild rice, N/A", "Riz sauvage, S/O"), "51270"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Sweet corn, Processing", "Maïs sucré, Maïs sucré de conserverie"), "51305"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Vegetable plants, flowers, perennials, etc., Sheltered", "Plants de légumes, fleurs, vivaces, etc., Abritée"), "51500"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Allowable processed products, N/A", "Produits transformés admissibles, S/O"), "51900"))
    ' Apples appear a second time here, under 52060, beside the fancy entry under 51060. The first
    ' word of both descriptions is the same, so the code and the text after the comma are what
    ' separate them.
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Apples, Apples for processing", "Pommes, Pommes de transformation"), "52060"))
    lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Maple products, Other maple products", "Produits de l’érable, Autres produits de l’érable"), "52130"))
  End Sub

  ''' <summary>
  ''' Appends to lst a copy of every mlstFed item whose CommodityType equals intCommodityType, in
  ''' mlstFed's order. For example, passing 4 copies only type-4 items, while a value that no item
  ''' carries adds nothing and leaves lst as it was. Because Add runs only on a match, a Nothing lst
  ''' throws only once a matching item is reached.
  ''' </summary>
  Public Shared Sub LoadFedCropPerishLive(ByVal lst As List(Of clsGXAgriStabilityCommodities), ByVal intCommodityType As Integer)
    ' Runs before the loop because the loop reads mlstFed right after it. Moving this call below
    ' the loop would iterate whatever mlstFed held beforehand.
    Call LoadFedList()

    For Each itm As clsGXAgriStabilityCommoditiesFed In mlstFed
      ' The new entry takes the item's own CommodityType, which here always equals
      ' intCommodityType, and its AgriStabilityCode unchanged. The two descriptions collapse into
      ' the single string utlCmn.Translate returns, so lst keeps no separate English and French
      ' text.
      If itm.CommodityType = intCommodityType Then lst.Add(New clsGXAgriStabilityCommodities(itm.CommodityType, utlCmn.Translate(itm.DescriptionEnglish, itm.DescriptionFrench), itm.AgriStabilityCode))
    Next
  End Sub

End Class
