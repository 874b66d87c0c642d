' Builds a fixed list of bilingual commodity entries by appending them to a list the caller owns.
' The single shared method builds each entry from the constant 4, a label from utlCmn.Translate
' given an English and a French text, and a code string, then stores it with List.Add. Nothing is
' returned, so the caller must create the list first and reads the result from it afterwards.
' Labels are produced while each entry is built, so their text is whatever utlCmn.Translate
' returns at the time of the call.
Namespace AEDB
Partial Friend Class prvGXAgriStabilityCommodities

    ''' <summary>
    ''' Appends 68 entries, in the order written, after whatever lst already holds. It neither
    ''' clears the list nor checks for codes already present, so calling it twice on the same list
    ''' stores each code twice. If lst is Nothing, the first Add raises NullReferenceException
    ''' before any entry is stored. Every entry passes 4 as its first constructor argument.
    ''' </summary>
    Public Shared Sub LoadQuebecPerishable(lst As List(Of clsGXAgriStabilityCommodities))

        ' This is the only entry whose code is an empty string, and it comes ahead of all coded
        ' entries. Code that looks entries up by code, or parses the code as a number, has to
        ' allow for it.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Other edible horticulture*, Greenhouse grown", "Autres végétaux comestibles produits en serre*, de serre"), ""))
        ' From here the codes rise steadily: 51060, 51061, 51064, and so on up to 52130 on the
        ' last line. Every code has five digits, so string order and numeric order agree. A new
        ' entry placed at its numeric position keeps the list sorted either way.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Apples, Apples, fancy", "Pommes, Pommes de fantaisie"), "51060"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cider, N/A", "Cidre, S/O"), "51061"))
        ' Blueberries appear twice, under 51064 here and 51067 three lines down. Only the text
        ' after the comma and the code tell them apart, so a match on the leading word finds both
        ' entries.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blueberries, in corymb", "Bleuets, Bleuets en corymbe"), "51064"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Currants, N/A", "Groseilles, S/O"), "51065"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blackberries, N/A", "Mûres, S/O"), "51066"))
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
        ' Maple products appear here as 51130 and again at the end as 52130. The two codes differ
        ' only in the second digit, and that difference places the second entry after 51900.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Maple products, Syrup", "Produits de l’érable, Sirop"), "51130"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Mushrooms, Greenhouse grown", "Champignons, de serre"), "51131"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Nuts, N/A", "Noix, S/O"), "51140"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Non-edible horticultural products, Field fresh", "Produits d'horticulture ornementale, de plein champ"), "51143"))
        ' The three potato entries, 51147, 51148 and 51150, share the text before the first comma.
        ' Only their codes and the text after the comma distinguish them.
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
        ' Wax Beans appear under two codes: 51210 with N/A here, and 51232 for processing five
        ' lines down. The same pairing holds for sweet corn, with 51203 and 51305.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Wax Beans, N/A", "Haricots, S/O"), "51210"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Other fresh field vegetables, N/A", "Autres légumes de plein champ, S/O"), "51214"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Broad beans, N/A", "Gourganes, S/O"), "51218"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Gherkins, N/A", "Cornichons, S/O"), "51221"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Green peas, Processing", "Pois verts, Pois verts de conserverie"), "51223"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Wax Beans, Processing", "Haricots, Haricots de conserverie"), "51232"))
        ' The greenhouse variants here repeat field vegetables listed earlier, each under a new
        ' code. For example, Cucumbers is 51175 in the field and 51234 here, and Tomatoes is 51207
        ' and 51237.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cucumbers, Greenhouse", "Concombres, Concombres de serre"), "51234"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, Greenhouse", "Laitues, Laitues de serre"), "51235"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peppers, Greenhouse", "Poivrons, piments, Poivrons, piments de serre"), "51236"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tomatoes, Greenhouse", "Tomates, Tomates de serre"), "51237"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Other edible greenhouse vegetables, Greenhouse", "Autres végétaux comestibles produits en serre, Autres végétaux comestibles produits en serre"), "51239"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Wild rice, N/A", "Riz sauvage, S/O"), "51270"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Sweet corn, Processing", "Maïs sucré, Maïs sucré de conserverie"), "51305"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Vegetable plants, flowers, perennials, etc., Sheltered", "Plants de légumes, fleurs, vivaces, etc., Abritée"), "51500"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Allowable processed products, N/A", "Produits transformés admissibles, S/O"), "51900"))
        ' This is the second Apples entry, after 51060 near the top. Its 52 prefix places it after
        ' 51900, not next to the other apple codes.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Apples, Apples for processing", "Pommes, Pommes de transformation"), "52060"))
        ' This is the last and highest code. An entry with a code above 52130 would go after it to
        ' keep the ascending order.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Maple products, Other maple products", "Produits de l’érable, Autres produits de l’érable"), "52130"))

    End Sub

End Class
End Namespace
