' Fills a caller-supplied list with fixed commodity entries for Prince Edward Island livestock and
' perishables, and for Quebec crops, inputs and livestock. Each shared loader builds one new
' clsGXAgriStabilityCommodities per line from three things: a category value that is the same for
' the whole method, whatever utlCmn.Translate returns for an English and French label pair, and a
' code string. Every entry is appended to the end of the list. The loaders keep no state, so they
' can be called in any order. They never clear the list, so the order of calls sets the order of
' the combined contents, and calling the same loader twice adds every entry twice.
Namespace AEDB
Partial Friend Class prvGXAgriStabilityCommodities

    ''' <summary>
    ''' Loads commodities from a given table into the list
    ''' </summary>
    ''' <param name="lst">Commodity list to load into</param>
    Public Shared Sub LoadPrinceEdwardIslandLivestock(ByVal lst As List(Of clsGXAgriStabilityCommodities))
        ' Appends 25 Livestock entries, one per line, and returns nothing. Every entry here gets
        ' an empty code string, unlike the Quebec loaders, so within this group only the label and
        ' the category tell entries apart. If lst is Nothing, this first Add throws a
        ' NullReferenceException before anything is added. If Translate or the constructor throws
        ' partway through, the entries already added stay in the list, so the caller gets a
        ' partial load. Translate runs once for each entry, at the moment the loader runs.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Beef, Bulls, N/A", "Boeuf, Taureaux, S/O"), ""))
        ' Entries follow the alphabetical order of their English labels (Beef, then Dairy, then
        ' Hogs). Nothing in this method sorts, so the list keeps exactly the order in which the
        ' lines are written.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Beef, Calves, Under 400 lbs", "Veaux à viande, moins de 400 lb"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Beef, Cows, N/A", "Boeuf, vaches, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Beef, Cull Cows, N/A", "Bovin, de reforme, vache, S/O"), ""))
        ' The Feeder weight bands are not in ascending weight order: the over-900 band comes
        ' before 401-550 because it is placed by its label text. Any caller that needs weight
        ' order has to sort the entries itself.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Beef, Feeders, >900 lbs", "Bovin, d'engraissement, 900 et plus"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Beef, Feeders, 401-550 lbs", "Bovin, d'engraissement, 401 à 550 lb"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Beef, Feeders, 551 - 750 lbs", "Bovin, d'engraissement, 551 à 750 lb"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Beef, Feeders, 751 - 900 lbs", "Bovin, d'engraissement, 751 à 900 lb"), ""))
        ' These two Feeder entries are split by how the cattle were obtained, not by weight. They
        ' sit alongside the weight bands as separate choices in the same Beef, Feeders group.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Beef, Feeders, Cattle raised from birth", "Bovin, d'engraissement, Bovins élevé depuis la naissance – d'engraissement"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Beef, Feeders, Purchased cattle", "Bovin, d'engraissement, Bovins d'engraissement"), ""))
        ' The Bred and Open heifer entries differ only in the middle part of the label, and both
        ' have an empty code. Keep the label text distinct when editing, or the two become
        ' impossible to tell apart.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Beef, Heifers, Bred, N/A", "Boeuf, génisse, gestantes, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Beef, Heifers, Open, N/A", "Boeuf, génisse, S/O"), ""))
        ' The Dairy block repeats the Beef subgroups (Bulls, Cows, Cull Cows, Heifers Bred and
        ' Open), one entry each. A new subgroup added to one animal type is not mirrored in the
        ' other automatically.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Dairy, Bulls, N/A", "Bovin laitier, taureau, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Dairy, Cows, N/A", "Bovin laitier, vache, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Dairy, Cull Cows, N/A", "Bovin laitier, de reforme, vache, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Dairy, Heifers, Bred, N/A", "Bovin laitier, génisse, gestantes, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Dairy, Heifers, Open, N/A", "Bovin laitier, génisse, S/O"), ""))
        ' The Hogs block begins here and runs to the end of the method. It mixes breeding stock,
        ' culls and weight or size classes under one Livestock category.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Hogs, Boars, N/A", "Sanglier,  verrat, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Hogs, Cull Sows, N/A", "Sanglier, truie de reforme, S/O"), ""))
        ' The Finishers and Growers entries carry their weight range only in the label. The bands
        ' 35-110 and 110 and up share the 110 lb boundary in their text, and no field here records
        ' the range numerically.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Hogs, Finishers, 110 lbs - market", "Sanglier, de finition, 110 lb - marché"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Hogs, Growers, 35 - 110 lbs", "Sanglier, de croissance, 35 à 110 lb"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Hogs, Nursing Pigs, N/A", "Sanglier, truie allaitaut, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Hogs, Sows & Bred Gilts, N/A", "Sanglier, de croissance et gestantes Cochettes, S/O"), ""))
        ' Heavy and Light Weaner entries are ordered by label, so Heavy comes first. This is also
        ' the last point where an entry can be added before the method returns, having appended 25
        ' entries in total.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Hogs, Weaner, Heavy", "Sanglier, Porcelets sevrés, Lourd"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Hogs, Weaner, Light", "Sanglier, Porcelets sevrés, Lumière"), ""))
    End Sub

    ''' <summary>
    ''' Loads commodities from a given table into the list
    ''' </summary>
    ''' <param name="lst">Commodity list to load into</param>
    Public Shared Sub LoadPrinceEdwardIslandPerishable(ByVal lst As List(Of clsGXAgriStabilityCommodities))
        ' Appends 8 entries, all with the Perishable category and an empty code string. As with
        ' the livestock loader above, a Nothing list throws at this first Add, and an exception
        ' partway through leaves the earlier entries in place.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Perishable, utlCmn.Translate("Potatoes, Processing - Under Contract", "Pommes de terre, traitement - sous contrat"), ""))
        ' The four seed grades E1 to E4 are written consecutively and fall in label order.
        ' Foundation and Pre Elite follow them because "F" and "P" sort after "E", not because of
        ' any rank held in the entry.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Perishable, utlCmn.Translate("Potatoes, Seed - E1", "Pommes de terre, Graine - E1"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Perishable, utlCmn.Translate("Potatoes, Seed - E2", "Pommes de terre, Graine - E2"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Perishable, utlCmn.Translate("Potatoes, Seed - E3", "Pommes de terre, Graine - E3"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Perishable, utlCmn.Translate("Potatoes, Seed - E4", "Pommes de terre, Graine - E4"), ""))
        ' The grades are recorded only in the label text. The empty third argument means these
        ' seed grades cannot be told apart by code.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Perishable, utlCmn.Translate("Potatoes, Seed - Foundation", "Pommes de terre, graine - base"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Perishable, utlCmn.Translate("Potatoes, Seed - Pre Elite", "Pommes de terre, graine - pré élite"), ""))
        ' Table potatoes come last in label order. This closes the Perishable group after exactly
        ' 8 appends.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Perishable, utlCmn.Translate("Potatoes, Table", "Pommes de terre, Table"), ""))
    End Sub

    ''' <summary>
    ''' Loads commodities from a given table into the list
    ''' </summary>
    ''' <param name="lst">Commodity list to load into</param>
    Public Shared Sub LoadQuebecCrops(ByVal lst As List(Of clsGXAgriStabilityCommodities))
        ' Appends 45 entries, all with the Crops category. Unlike the Prince Edward Island
        ' loaders, each has a five-digit code string. Lines are written in ascending code order,
        ' and where two entries share a code they are in English label order. Nothing sorts the
        ' list, so it keeps this written order. As in the other loaders, earlier entries already
        ' in the list are kept, and a Nothing list throws at the first Add.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, dry edible, N/A", "Haricot sec comestible, S/O"), "51004"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Borage, N/A", "Bourrache, S/O"), "51006"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Buckwheat, N/A", "Sarrasin, S/O"), "51007"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canary seed, N/A", "Graine d’alpiste des Canaries, S/O"), "51008"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canola, N/A", "Canola, S/O"), "51010"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Faba beans, N/A", "Fèverole, S/O"), "51012"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Flaxseed, N/A", "Graine de lin, S/O"), "51014"))
        ' Codes are passed as strings, not numbers. Any comparison or lookup against them is a
        ' text match, so leading characters and exact spelling matter.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Forage, Forage seed, produced", "Fourrage, Semence fourragère produite"), "51015"))
        ' Barley sits between Forage and Grain corn even though its label starts with "B". This
        ' shows the method orders by code, not by label.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley, N/A", "Orge, S/O"), "51018"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grain corn, N/A", "Maïs-grain, S/O"), "51019"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Oats, N/A", "Avoine, S/O"), "51020"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, N/A", "Blé, S/O"), "51021"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Field peas, N/A", "Pois sec, S/O"), "51022"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chick peas / Garbanzo beans, N/A", "Pois chiche / Garbanzo, S/O"), "51023"))
        ' This entry and the next both use code 51024. Code alone therefore does not pick out one
        ' entry in this list, and only the label separates them. Any new entry may likewise reuse
        ' an existing code.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Corn silage or corn forage, N/A", "Maïs-ensilage ou fourrage de maïs, S/O"), "51024"))
        ' Second holder of 51024. It is ordered after "Corn silage" because "G" sorts after "C" in
        ' the English label, which is how ties are settled here.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grain corn, Silage or forage", "Maïs-grain, Ensilage ou fourrage de maïs"), "51024"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Hemp, N/A", "Chanvre, S/O"), "51030"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Kamut, N/A", "Kamut, S/O"), "51036"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Spelt, N/A", "Épeautre, S/O"), "51037"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Oilseed radish, N/A", "Radis oléagineux, S/O"), "51038"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lathyrus, N/A", "Lathyrus, S/O"), "51040"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, N/A", "Lentille, S/O"), "51041"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lupins, N/A", "Lupin, S/O"), "51042"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Millet, N/A", "Millet, S/O"), "51043"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard seed, N/A", "Graine de moutarde, S/O"), "51044"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Quinoa, N/A", "Quinoa, S/O"), "51047"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Rice, N/A", "Riz, S/O"), "51048"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Rye, N/A", "Seigle, S/O"), "51049"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Safflower, N/A", "Carthame, S/O"), "51050"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Vegetable seed, produced, N/A", "Semences de légumes produites, S/O"), "51051"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sunflowers, N/A", "Tournesol, S/O"), "51054"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Triticale, N/A", "Triticale, S/O"), "51055"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Soybeans, including canatto and nato, N/A", "Soja, incluant canatto et natto, S/O"), "51057"))
        ' Milling wheat has its own code, separate from the plain Wheat entry at 51021. The two
        ' are distinct entries rather than variants sharing one code.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, Milling", "Blé, Blé panifiable"), "51058"))
        ' Honey (Bees) gets the Crops category because the category is fixed for the whole method,
        ' whatever the label says. The same holds for straw, tobacco and the other non-grain
        ' entries below.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Honey, Bees", "Miel, Abeilles"), "51142"))
        ' The four forage-bale and other-forage entries (51264, 52264, 53264, 54264) share their
        ' last four digits and differ only in the first. Because lines follow full code order,
        ' these related entries are spread across the list rather than grouped together.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Forage, dry square bales", "Fourrage, Fourrages secs – balles carrées"), "51264"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Straw, Square bales", "Paille, Balles carrées"), "51267"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sugar beets, N/A", "Betterave à sucre, S/O"), "51268"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Tobacco, N/A", "Tabac, S/O"), "51269"))
        ' From here the codes begin with 52 and then 53 and 54, so groups seen earlier (honey,
        ' forage, straw) appear again at their new codes. The resulting list interleaves product
        ' groups rather than keeping each group together.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Honey, Honey", "Miel, Miel"), "52142"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Forage, dry round bales", "Fourrage, Fourrages secs – balles rondes"), "52264"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Straw, Round bales", "Paille, Balles rondes"), "52267"))
        ' Wet round-bale forage and "Straw, Other" move into the 53 range. The remaining forage
        ' entry closes the method at 54264.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Forage, wet round bales", "Fourrage, Fourrages humides – balles rondes"), "53264"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Straw, Other", "Paille, Autres"), "53267"))
        ' Last Crops entry. When the method returns, the list has grown by exactly 45 entries.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Forage, any other hay or cereal forage", "Fourrage, Fourages - tout autre fourrage de foin ou céréales"), "54264"))
    End Sub

    ''' <summary>
    ''' Loads commodities from a given table into the list
    ''' </summary>
    ''' <param name="lst">Commodity list to load into</param>
    Public Shared Sub LoadQuebecInputs(ByVal lst As List(Of clsGXAgriStabilityCommodities))
        ' Appends 8 entries with the Inputs category and four-digit code strings, in ascending
        ' code order. Because codes are strings, an ordinal text comparison puts "9661" after a
        ' five-digit code such as "51004" even though it is numerically smaller. This matters if
        ' entries from this loader are sorted together with those from the Quebec crops or
        ' livestock loaders.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Inputs, utlCmn.Translate("Twine and Fencing Supplies, N/A", "La ficelle et Fencing Fournissent, S/O"), "9661"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Inputs, utlCmn.Translate("Fertilizer and Lime, N/A", "Engrais et chaux, S/O"), "9662"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Inputs, utlCmn.Translate("Chemicals, N/A", "Produits chimiques, S/O"), "9663"))
        ' Veterinary supplies and minerals have adjacent codes (9713, 9714), and both sit after
        ' the three 966x entries in the written order.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Inputs, utlCmn.Translate("Veterinary Supplies, N/A", "Provisions vétérinaires, S/O"), "9713"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Inputs, utlCmn.Translate("Minerals and Salts, N/A", "Minéraux et sel, S/O"), "9714"))
        ' This entry and the next two all use 9764. The three fuel and lubricant entries are told
        ' apart only by label, and they appear in English label order: Diesel, then Gasoline, then
        ' Oil.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Inputs, utlCmn.Translate("Diesel, N/A", "Diesel, S/O"), "9764"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Inputs, utlCmn.Translate("Gasoline, N/A", "Essence, S/O"), "9764"))
        ' Last Inputs entry. The list has grown by exactly 8 when the method returns.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Inputs, utlCmn.Translate("Oil and Lubricants, N/A", "Huiler de le et les Lubrifiants, S/O"), "9764"))
    End Sub

    ''' <summary>
    ''' Loads commodities from a given table into the list
    ''' </summary>
    ''' <param name="lst">Commodity list to load into</param>
    Public Shared Sub LoadQuebecLivestock(ByVal lst As List(Of clsGXAgriStabilityCommodities))
        ' Appends 72 entries, all with the Livestock category, each with a five-digit code string.
        ' Lines run in ascending code order, and entries that share a code are in English label
        ' order. Because everything is appended, calling this after
        ' LoadPrinceEdwardIslandLivestock on the same list puts both provinces' livestock side by
        ' side under the same category. In that case only the code (empty for one group, filled
        ' for the other) and the label tell them apart.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Ranch furs, Breeders", "Fourrures - animaux d’élevage, Reproducteurs"), "51238"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Horses and other equine breeds, Breeders", "Chevaux et autres équidés, Reproducteurs"), "51316"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Ducks and geese, Ducks", "Volailles, Canards et oies, Canards"), "51332"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Ducks and geese, Geese", "Volailles, Canards et oies, Oies"), "51333"))
        ' The three turkey classes all share 51334. Their order comes from the labels ("from 5.4"
        ' before "over 9.0" before "under 5.4"), so it is not ascending by weight. A caller
        ' needing weight order must sort the entries itself.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Turkeys, Turkeys from 5.4 kg to 9.0 kg", "Volailles, dindons, Dindons de 5.4 kg à 9.0 kg"), "51334"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Turkeys, Turkeys over 9.0 kg", "Volailles, dindons, Dindons de plus de 9.0 kg"), "51334"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Turkeys, Turkeys under 5.4 kg", "Volailles, dindons, Dindons de moins de 5.4 kg"), "51334"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Pheasants and Guinea fowls, Pheasants", "Volailles, Faisans et pintades, Faisans"), "51338"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Pheasants and Guinea fowls, Guinea Fowl", "Volailles, Faisans et pintades, Pintades"), "51341"))
        ' Egg entries carry the Livestock category, like every entry in this method, regardless of
        ' what the label describes.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Chicken eggs (for consumption), Eggs for consumption", "Poules - oeufs de consommation, Poules - oeufs de consommation"), "51343"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Chicken eggs (for hatching), Eggs for hatching", "Poules - oeufs d’incubation, Poules - oeufs d’incubation"), "51344"))
        ' The English label repeats the subgroup name as both the group and the detail. This
        ' three-part "group, subgroup, detail" shape runs through most labels in this method.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Hogs, sows and boars, Hogs, Sows and Boars", "Porcs, truies et verrats, Truies et verrats"), "51345"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Hogs, for slaughter, 14.1 kg to 30 kg (30-65 lb)", "Porcs, d’abattage, 14,1 kg à 30 kg (30 - 65 lb)"), "51346"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Hogs, Females (gilts), 30.1 kg to 60 kg (65-130 lb)", "Porcs, Femelles élevées pour la reproduction (cochettes)., 30,1 kg à 60 kg (65 - 130 lb)"), "51347"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Buffalo/Bison, Breeders", "Buffles / bisons, Reproducteurs"), "51350"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Deer, Deer, breeders", "Chevreuils, Chevreuils - reproducteurs"), "51352"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Elk, Breeders", "Wapitis, Reproducteurs"), "51353"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Goats, Breeders", "Caprins, Reproducteurs"), "51354"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Llamas, Breeders", "Lamas, Reproducteurs"), "51355"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Rabbits, Breeders", "Lapins, Reproducteurs"), "51356"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Deer, Red deer, breeders", "Chevreuils, Cerfs rouges - reproducteurs"), "51357"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Wild boars, Breeders", "Sangliers, Reproducteurs"), "51358"))
        ' Semen and embryos, listed for all species, form a single Livestock entry at 51359. Its
        ' label repeats the same phrase in both parts.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Animal semen and embryos, all species, Animal semen and embryos, all species", "Semences animales et embryons - toutes espèces, Semences animales et embryons - toutes espèces"), "51359"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Pullets, Pullets", "Volailles, Poulettes, Poulettes"), "51360"))
        ' Broilers and Roasters share 51363 and appear in label order. This is another code that
        ' does not uniquely identify an entry.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Broilers, Roasters, Broilers", "Volailles, Poulets à griller et à rôtir, Poulets à griller"), "51363"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Broilers, Roasters, Roasters", "Volailles, Poulets à griller et à rôtir, Poulets à rôtir"), "51363"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Alpacas, Breeders", "Alpagas, Reproducteurs"), "51370"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Ostriches, Breeders", "Volailles, Autruches, Autruches - reproducteurs"), "51371"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Emus and rheas, Breeders", "Volailles, Émeus et nandous, Reproducteurs"), "51376"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Quails and pigeons, Quails", "Volailles, Cailles et pigeons, Cailles"), "51377"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Quails and pigeons, Pigeons", "Volailles, Cailles et pigeons, Pigeons"), "51378"))
        ' The cattle entries start here, with codes ending in 704, 705, 720, 722 and 724. Related
        ' cattle classes reappear later with leading digits 52 to 57, so the written code order
        ' spreads them through the rest of the method.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Beef, calves, Grain Fed under 100 kg (-220 lb)", "Veaux d’embouche, Veaux de grain de moins de 100 kg (- de 220 lb)"), "51704"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Beef, calves, Milk Fed under 100 kg (-220 lb)", "Veaux d’embouche, Veaux de lait de moins de 100 kg (- de 220 lb)"), "51705"))
        ' The steer weight bands (51720, 52720, 53720, 54720) are consecutive in weight but sit
        ' far apart in the list, because lines follow full code order.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Beef, steers, 180 kg to 295 kg (400-650 lb)", "Bovins de boucherie, bouvillons, 180 kg à 295 kg (400-650 lb)"), "51720"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Beef ,cows and bulls, Beef cows and bulls", "Bovins de boucherie, vaches et taureaux de boucherie, Vaches et taureaux de boucherie"), "51722"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Dairy, cows, Cows Under 45 months old", "Bovins laitiers, vaches, Vaches de moins de 45 mois"), "51724"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Sheep, Breeders", "Ovins, Reproducteurs"), "51740"))
        ' The second pass begins here with the 52-prefixed codes. Many of them share their last
        ' four digits with a Breeders entry above, for example 51238 and 52238 for ranch furs.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Ranch furs, Other", "Fourrures - animaux d’élevage, Autres"), "52238"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Horses and other equine breeds, Other", "Chevaux et autres équidés, Autres"), "52316"))
        ' Both piglet weight classes share 52345, so only the label separates them. "14 kg and
        ' under" comes first by label order.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Hogs, Piglets, 14 kg and under (30 lb and under)", "Porcs, Porcelets, 14 kg et moins ( 30 lb et moins)"), "52345"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Hogs, Piglets, 14.1 kg to 30 kg (30-65 lb)", "Porcs, Porcelets, 14,1 kg à 30 kg (30 - 65 lb)"), "52345"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Hogs, for slaughter, 30.1 kg to 60 kg (65-130 lb)", "Porcs, d’abattage, 30,1 kg à 60 kg (65 - 130 lb)"), "52346"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Hogs, Females (gilts), over 60 kg (+130 lb)", "Porcs, Femelles élevées pour la reproduction (cochettes)., plus de 60 kg (+ de 130 lb)"), "52347"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Buffalo/Bison, Other", "Buffles / bisons, Autres"), "52350"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Deer, Deer, other", "Chevreuils, Chevreuils - autres"), "52352"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Elk, Other", "Wapitis, Autres"), "52353"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Goats, Other", "Caprins, Autres"), "52354"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Llamas, Other", "Lamas, Autres"), "52355"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Rabbits, other", "Lapins, Autres"), "52356"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Deer, Red deer, other", "Chevreuils, Cerfs rouges - autres"), "52357"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Wild boars, Other", "Sangliers, Autres"), "52358"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Alpacas, Other", "Alpagas, Autres"), "52370"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Ostriches, Other", "Volailles, Autruches, Autruches - autres"), "52371"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Poultry, Emus and rheas, Other", "Volailles, Émeus et nandous, Autres"), "52376"))
        ' The grain-fed calf bands continue here at 52704, with the over-201 kg band later at
        ' 53704. Milk-fed calves stop at two bands (51705 and 52705).
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Beef, calves, Grain Fed 100 kg to 200 kg (220-440 lb)", "Veaux d’embouche, Veaux de grain de 100 kg à 200 kg ( 220-440lb)"), "52704"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Beef, calves, Milk Fed 100 kg and over (220 lb and over)", "Veaux d’embouche, Veaux de lait de 100 kg et plus (220 lb et plus)"), "52705"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Beef, steers, 296 kg to 408 kg (651-900 lb)", "Bovins de boucherie, bouvillons, 296 kg à 408 kg (651-900 lb)"), "52720"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Beef, replacement heifers, Beef heifers kept for replacement", "Taures de boucherie gardées pour le remplacement, Taures de boucherie gardées pour le remplacement"), "52722"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Dairy, cows, Cows 45 months old and over", "Bovins laitiers, vaches, Vaches de 45 mois et plus (ou nb total de vaches)"), "52724"))
        ' The two "Sheep, Other" entries share 52740 and are in label order, so the heavier class
        ' comes first in the list.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Sheep, Other 30 kg and over", "Ovins, Autres de 30 kg et plus"), "52740"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Sheep, Other under 30 kg", "Ovins, Autres de moins de 30 kg"), "52740"))
        ' The 53-prefixed codes begin here: hides, the heaviest slaughter hogs, the heaviest
        ' grain-fed calves, the mid-heavy steer band, beef calves and gestating dairy heifers.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Ranch furs, Hides", "Fourrures - animaux d’élevage, Peaux"), "53238"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Hogs, for slaughter, Over 60 kg (+130 lb)", "Porcs, d’abattage, plus de 60 kg (+ de 130 lb)"), "53346"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Beef, calves, Grain Fed over 201 kg (+ 441 lb)", "Veaux d’embouche, Veaux de grain de plus de 201 kg (+ de 441 lb)"), "53704"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Beef, steers, 409 kg to 520 kg (901 - 1150 lb)", "Bovins de boucherie, bouvillons, 409 kg à 520 kg (901 - 1150 lb)"), "53720"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Beef, calves, Beef Calves", "Veaux d’embouche, Veaux d’embouche"), "53722"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Dairy, heifers, Gestating Heifers", "Bovins laitiers, Taures, Taures gestantes de type laitier"), "53724"))
        ' The heaviest steer band comes after the 53-prefixed group because its code starts with
        ' 54. This shows again that list order follows code, not the animal group.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Beef, steers, 521 kg and over (1151 lb and over)", "Bovins de boucherie, bouvillons, 521 kg et plus (1151 lb et plus)"), "54720"))
        ' The dairy entries ending in 724 run across leading digits 51 to 57, one entry per
        ' prefix, so this one group uses more code prefixes than any other in the method.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Dairy, heifers, Non-gestating heifers over 6 months old", "Bovins laitiers, Taures, Taures non-gestantes de plus de 6 mois de type lai"), "54724"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Dairy, heifers, Heifer calves 6 months old or under", "Bovins laitiers, Taures, Génisses de 6 mois et moins de type laitier"), "55724"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Dairy, bulls, Bulls", "Bovins laitiers, taureaux, Taureaux laiters"), "56724"))
        ' Final Livestock entry, at 57724, the highest code in this method. When the method
        ' returns, the list has grown by exactly 72 entries, and nothing else in the list has been
        ' touched.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Livestock, utlCmn.Translate("Cattle, Dairy, small calves, Small calves", "Bovins laitiers, petits veaux, Petits veaux de type laitier"), "57724"))
    End Sub

End Class
End Namespace
