' Fills caller-supplied lists with fixed commodity entries for Prince Edward Island and Quebec,
' using one shared subroutine per province and category. Each subroutine builds
' clsGXAgriStabilityCommodities objects from an integer group, a label pair passed through
' utlCmn.Translate, and a code string. The subroutines share no state and need no call order: each
' only appends to the list it is given, so the caller owns the list and decides whether to clear
' it first. The integer is 1 for the Quebec crops, 3 for both livestock sets and 4 for the PEI
' perishables. Quebec entries carry five-digit codes, while every PEI entry passes an empty
' string.
Partial Class prvGXAgriStabilityCommodities

    ''' <summary>
    ''' Appends 25 beef, dairy and hog entries, each with group 3 and an empty code, so within this
    ''' set only the translated labels tell the entries apart. The list must not be Nothing, because
    ''' the first Add would then throw a NullReferenceException. Nothing checks for duplicates, so
    ''' calling this twice on the same list appends every entry a second time.
    ''' </summary>
    Public Shared Sub LoadPrinceEdwardIslandLivestock(lst As List(Of clsGXAgriStabilityCommodities))

        ' No specific information was found for PEI, so copy from BC

        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bulls, N/A", "Boeuf, Taureaux, S/O"), ""))
        ' Each label is given to utlCmn.Translate as an English and French pair, and whatever it
        ' returns becomes the entry's description; the same pattern holds for every entry in this
        ' file.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Calves, Under 400 lbs", "Veaux à viande, moins de 400 lb"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Cows, N/A", "Boeuf, vaches, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Cull Cows, N/A", "Bovin, de reforme, vache, S/O"), ""))
        ' The entries are not ordered by weight: the over-900 lb feeders come ahead of the 401-550
        ' lb band. Code that needs weight order cannot rely on insertion order.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Feeders, >900 lbs", "Bovin, d'engraissement, 900 et plus"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Feeders, 401-550 lbs", "Bovin, d'engraissement, 401 à 550 lb"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Feeders, 551 - 750 lbs", "Bovin, d'engraissement, 551 à 750 lb"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Feeders, 751 - 900 lbs", "Bovin, d'engraissement, 751 à 900 lb"), ""))
        ' These two feeder entries split cattle by origin rather than by weight, and nothing here
        ' keeps them exclusive of the weight bands above.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Feeders, Cattle raised from birth", "Bovin, d'engraissement, Bovins élevé depuis la naissance – d'engraissement"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Feeders, Purchased cattle", "Bovin, d'engraissement, Bovins d'engraissement"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers, Bred, N/A", "Boeuf, génisse, gestantes, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers, Open, N/A", "Boeuf, génisse, S/O"), ""))
        ' The dairy block mirrors the beef classes above (bulls, cows, cull cows, bred and open
        ' heifers), but it has no feeder or calf entries.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Bulls, N/A", "Bovin laitier, taureau, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Cows, N/A", "Bovin laitier, vache, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Cull Cows, N/A", "Bovin laitier, de reforme, vache, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Heifers, Bred, N/A", "Bovin laitier, génisse, gestantes, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Heifers, Open, N/A", "Bovin laitier, génisse, S/O"), ""))
        ' The hog entries follow, still with group 3, so the group value does not separate hogs
        ' from cattle; only the labels do.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Boars, N/A", "Sanglier,  verrat, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Cull Sows, N/A", "Sanglier, truie de reforme, S/O"), ""))
        ' Finishers start at 110 lbs, where growers end, so the two bands share that boundary
        ' weight.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Finishers, 110 lbs - market", "Sanglier, de finition, 110 lb - marché"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Growers, 35 - 110 lbs", "Sanglier, de croissance, 35 à 110 lb"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Nursing Pigs, N/A", "Sanglier, truie allaitaut, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Sows & Bred Gilts, N/A", "Sanglier, de croissance et gestantes Cochettes, S/O"), ""))
        ' The heavy and light weaner entries carry no numeric bounds in either language, unlike
        ' the grower and finisher bands.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Weaner, Heavy", "Sanglier, Porcelets sevrés, Lourd"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Weaner, Light", "Sanglier, Porcelets sevrés, Lumière"), ""))

    End Sub

    ''' <summary>
    ''' Appends eight potato entries, each with group 4 and an empty code. It follows the same
    ''' append-only, no-duplicate-check rules as the livestock loader, and a Nothing list fails on
    ''' the first Add.
    ''' </summary>
    Public Shared Sub LoadPrinceEdwardIslandPerishable(lst As List(Of clsGXAgriStabilityCommodities))

        ' No specific information was found for PEI, so copy from BC

        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Processing - Under Contract", "Pommes de terre, traitement - sous contrat"), ""))
        ' The seed grades E1 to E4 get one entry each, followed by the Foundation and Pre Elite
        ' grades. The list keeps exactly this insertion order.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Seed - E1", "Pommes de terre, Graine - E1"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Seed - E2", "Pommes de terre, Graine - E2"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Seed - E3", "Pommes de terre, Graine - E3"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Seed - E4", "Pommes de terre, Graine - E4"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Seed - Foundation", "Pommes de terre, graine - base"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Seed - Pre Elite", "Pommes de terre, graine - pré élite"), ""))
        ' Table potatoes are the only non-processing, non-seed entry in this set.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Table", "Pommes de terre, Table"), ""))

    End Sub

    ''' <summary>
    ''' Appends 45 crop entries with group 1, each paired with a five-digit code. The codes mostly
    ''' rise in insertion order, but they are not unique. For example, 51024 is used twice, so a
    ''' lookup by code alone can match more than one entry. The same append-only rules as the other
    ''' loaders apply.
    ''' </summary>
    Public Shared Sub LoadQuebecCrops(lst As List(Of clsGXAgriStabilityCommodities))

        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, dry edible, N/A", "Haricot sec comestible, S/O"), "51004"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Borage, N/A", "Bourrache, S/O"), "51006"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Buckwheat, N/A", "Sarrasin, S/O"), "51007"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Canary seed, N/A", "Graine d’alpiste des Canaries, S/O"), "51008"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Canola, N/A", "Canola, S/O"), "51010"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Faba beans, N/A", "Fèverole, S/O"), "51012"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Flaxseed, N/A", "Graine de lin, S/O"), "51014"))
        ' Forage seed uses code 51015, which is separate from the 264-ending codes used by the
        ' forage bale entries further down.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Forage, Forage seed, produced", "Fourrage, Semence fourragère produite"), "51015"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Barley, N/A", "Orge, S/O"), "51018"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grain corn, N/A", "Maïs-grain, S/O"), "51019"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Oats, N/A", "Avoine, S/O"), "51020"))
        ' Plain wheat (51021) and milling wheat (51058, added later) are distinct entries with
        ' distinct codes.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Wheat, N/A", "Blé, S/O"), "51021"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Field peas, N/A", "Pois sec, S/O"), "51022"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Chick peas / Garbanzo beans, N/A", "Pois chiche / Garbanzo, S/O"), "51023"))
        ' This entry and the next both carry 51024 while having different labels, so the code
        ' cannot tell the two corn silage entries apart.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Corn silage or corn forage, N/A", "Maïs-ensilage ou fourrage de maïs, S/O"), "51024"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grain corn, Silage or forage", "Maïs-grain, Ensilage ou fourrage de maïs"), "51024"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hemp, N/A", "Chanvre, S/O"), "51030"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Kamut, N/A", "Kamut, S/O"), "51036"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Spelt, N/A", "Épeautre, S/O"), "51037"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Oilseed radish, N/A", "Radis oléagineux, S/O"), "51038"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lathyrus, N/A", "Lathyrus, S/O"), "51040"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lentils, N/A", "Lentille, S/O"), "51041"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lupins, N/A", "Lupin, S/O"), "51042"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Millet, N/A", "Millet, S/O"), "51043"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mustard seed, N/A", "Graine de moutarde, S/O"), "51044"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Quinoa, N/A", "Quinoa, S/O"), "51047"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rice, N/A", "Riz, S/O"), "51048"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rye, N/A", "Seigle, S/O"), "51049"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Safflower, N/A", "Carthame, S/O"), "51050"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Vegetable seed, produced, N/A", "Semences de légumes produites, S/O"), "51051"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sunflowers, N/A", "Tournesol, S/O"), "51054"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Triticale, N/A", "Triticale, S/O"), "51055"))
        ' The English and French labels for soybeans differ in spelling, so a search that matches
        ' label text can behave differently depending on which language Translate returns.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Soybeans, including canatto and nato, N/A", "Soja, incluant canatto et natto, S/O"), "51057"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Wheat, Milling", "Blé, Blé panifiable"), "51058"))
        ' Honey entries share their last three digits and differ in the leading digit: 51142 here
        ' and 52142 for honey itself, added further down.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Honey, Bees", "Miel, Abeilles"), "51142"))
        ' The forage bale codes follow the same scheme: 51264 for dry square bales, then 52264,
        ' 53264 and 54264 for dry round, wet round and other forage. Because the list is ordered
        ' by code, these variants are spread through the list instead of grouped.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Forage, dry square bales", "Fourrage, Fourrages secs – balles carrées"), "51264"))
        ' Straw follows the same pattern, with 51267 for square bales, 52267 for round bales and
        ' 53267 for other straw.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Straw, Square bales", "Paille, Balles carrées"), "51267"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sugar beets, N/A", "Betterave à sucre, S/O"), "51268"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Tobacco, N/A", "Tabac, S/O"), "51269"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Honey, Honey", "Miel, Miel"), "52142"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Forage, dry round bales", "Fourrage, Fourrages secs – balles rondes"), "52264"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Straw, Round bales", "Paille, Balles rondes"), "52267"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Forage, wet round bales", "Fourrage, Fourrages humides – balles rondes"), "53264"))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Straw, Other", "Paille, Autres"), "53267"))
        ' This is the highest crop code and the last entry added. Placing it last keeps the mostly
        ' ascending code order.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Forage, any other hay or cereal forage", "Fourrage, Fourages - tout autre fourrage de foin ou céréales"), "54264"))

    End Sub

    ''' <summary>
    ''' Appends 72 livestock entries with group 3, the same group the PEI livestock uses, so the
    ''' group alone does not reveal the province. Entries are ordered by code, with all 51xxx codes
    ''' first, then 52xxx and so on. As a result, variants of one animal, such as ranch furs at
    ''' 51238, 52238 and 53238, appear far apart. Codes repeat: 51334 three times, and 51363, 52345
    ''' and 52740 twice each.
    ''' </summary>
    Public Shared Sub LoadQuebecLivestock(lst As List(Of clsGXAgriStabilityCommodities))

        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ranch furs, Breeders", "Fourrures - animaux d’élevage, Reproducteurs"), "51238"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses and other equine breeds, Breeders", "Chevaux et autres équidés, Reproducteurs"), "51316"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Ducks and geese, Ducks", "Volailles, Canards et oies, Canards"), "51332"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Ducks and geese, Geese", "Volailles, Canards et oies, Oies"), "51333"))
        ' The three turkey weight bands all share code 51334 and are added in the order 5.4-9.0
        ' kg, over 9.0 kg, then under 5.4 kg. Only the label separates them.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Turkeys, Turkeys from 5.4 kg to 9.0 kg", "Volailles, dindons, Dindons de 5.4 kg à 9.0 kg"), "51334"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Turkeys, Turkeys over 9.0 kg", "Volailles, dindons, Dindons de plus de 9.0 kg"), "51334"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Turkeys, Turkeys under 5.4 kg", "Volailles, dindons, Dindons de moins de 5.4 kg"), "51334"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Pheasants and Guinea fowls, Pheasants", "Volailles, Faisans et pintades, Faisans"), "51338"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Pheasants and Guinea fowls, Guinea Fowl", "Volailles, Faisans et pintades, Pintades"), "51341"))
        ' Eggs for consumption (51343) and eggs for hatching (51344) get separate codes, and each
        ' label repeats the same phrase in both of its parts.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Chicken eggs (for consumption), Eggs for consumption", "Poules - oeufs de consommation, Poules - oeufs de consommation"), "51343"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Chicken eggs (for hatching), Eggs for hatching", "Poules - oeufs d’incubation, Poules - oeufs d’incubation"), "51344"))
        ' Sows and boars use 51345, and both piglet bands further down share 52345. The piglet
        ' entries therefore cannot be told apart by code.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, sows and boars, Hogs, Sows and Boars", "Porcs, truies et verrats, Truies et verrats"), "51345"))
        ' Hogs for slaughter use three bands whose leading code digit rises with weight: 51346 for
        ' 14.1-30 kg, 52346 for 30.1-60 kg and 53346 for over 60 kg. Gilts use a similar scheme
        ' with 51347 and 52347.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, for slaughter, 14.1 kg to 30 kg (30-65 lb)", "Porcs, d’abattage, 14,1 kg à 30 kg (30 - 65 lb)"), "51346"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Females (gilts), 30.1 kg to 60 kg (65-130 lb)", "Porcs, Femelles élevées pour la reproduction (cochettes)., 30,1 kg à 60 kg (65 - 130 lb)"), "51347"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Buffalo/Bison, Breeders", "Buffles / bisons, Reproducteurs"), "51350"))
        ' Deer and red deer are kept as separate codes (51352 and 51357), each with its own
        ' breeders and other entries.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Deer, breeders", "Chevreuils, Chevreuils - reproducteurs"), "51352"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Breeders", "Wapitis, Reproducteurs"), "51353"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Breeders", "Caprins, Reproducteurs"), "51354"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llamas, Breeders", "Lamas, Reproducteurs"), "51355"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, Breeders", "Lapins, Reproducteurs"), "51356"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Red deer, breeders", "Chevreuils, Cerfs rouges - reproducteurs"), "51357"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild boars, Breeders", "Sangliers, Reproducteurs"), "51358"))
        ' A single entry covers semen and embryos for every species, with no split into breeders
        ' and other.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Animal semen and embryos, all species, Animal semen and embryos, all species", "Semences animales et embryons - toutes espèces, Semences animales et embryons - toutes espèces"), "51359"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Pullets, Pullets", "Volailles, Poulettes, Poulettes"), "51360"))
        ' Broilers and roasters both use 51363, so the code treats them as one commodity and only
        ' the labels differ.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Broilers, Roasters, Broilers", "Volailles, Poulets à griller et à rôtir, Poulets à griller"), "51363"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Broilers, Roasters, Roasters", "Volailles, Poulets à griller et à rôtir, Poulets à rôtir"), "51363"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpacas, Breeders", "Alpagas, Reproducteurs"), "51370"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Ostriches, Breeders", "Volailles, Autruches, Autruches - reproducteurs"), "51371"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Emus and rheas, Breeders", "Volailles, Émeus et nandous, Reproducteurs"), "51376"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Quails and pigeons, Quails", "Volailles, Cailles et pigeons, Cailles"), "51377"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Quails and pigeons, Pigeons", "Volailles, Cailles et pigeons, Pigeons"), "51378"))
        ' Grain-fed calves have three weight bands (51704, 52704, 53704), while milk-fed calves
        ' have two (51705, 52705). The later bands are added in the 52xxx and 53xxx sections.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Beef, calves, Grain Fed under 100 kg (-220 lb)", "Veaux d’embouche, Veaux de grain de moins de 100 kg (- de 220 lb)"), "51704"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Beef, calves, Milk Fed under 100 kg (-220 lb)", "Veaux d’embouche, Veaux de lait de moins de 100 kg (- de 220 lb)"), "51705"))
        ' Beef steers use four contiguous kg bands: 180-295 here, then 296-408, 409-520 and 521
        ' and over, under codes 51720, 52720, 53720 and 54720. The pound ranges in each label
        ' match those kg bands.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Beef, steers, 180 kg to 295 kg (400-650 lb)", "Bovins de boucherie, bouvillons, 180 kg à 295 kg (400-650 lb)"), "51720"))
        ' Beef cows and bulls (51722), replacement heifers (52722) and beef calves (53722) share
        ' the last three digits.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Beef ,cows and bulls, Beef cows and bulls", "Bovins de boucherie, vaches et taureaux de boucherie, Vaches et taureaux de boucherie"), "51722"))
        ' Dairy cattle take seven codes ending in 724, from 51724 to 57724. Cows are split at 45
        ' months of age: under 45 months here, 45 months and over at 52724.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, cows, Cows Under 45 months old", "Bovins laitiers, vaches, Vaches de moins de 45 mois"), "51724"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Breeders", "Ovins, Reproducteurs"), "51740"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ranch furs, Other", "Fourrures - animaux d’élevage, Autres"), "52238"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses and other equine breeds, Other", "Chevaux et autres équidés, Autres"), "52316"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Piglets, 14 kg and under (30 lb and under)", "Porcs, Porcelets, 14 kg et moins ( 30 lb et moins)"), "52345"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Piglets, 14.1 kg to 30 kg (30-65 lb)", "Porcs, Porcelets, 14,1 kg à 30 kg (30 - 65 lb)"), "52345"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, for slaughter, 30.1 kg to 60 kg (65-130 lb)", "Porcs, d’abattage, 30,1 kg à 60 kg (65 - 130 lb)"), "52346"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Females (gilts), over 60 kg (+130 lb)", "Porcs, Femelles élevées pour la reproduction (cochettes)., plus de 60 kg (+ de 130 lb)"), "52347"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Buffalo/Bison, Other", "Buffles / bisons, Autres"), "52350"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Deer, other", "Chevreuils, Chevreuils - autres"), "52352"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Other", "Wapitis, Autres"), "52353"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Other", "Caprins, Autres"), "52354"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llamas, Other", "Lamas, Autres"), "52355"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, other", "Lapins, Autres"), "52356"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Red deer, other", "Chevreuils, Cerfs rouges - autres"), "52357"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild boars, Other", "Sangliers, Autres"), "52358"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpacas, Other", "Alpagas, Autres"), "52370"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Ostriches, Other", "Volailles, Autruches, Autruches - autres"), "52371"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Poultry, Emus and rheas, Other", "Volailles, Émeus et nandous, Autres"), "52376"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Beef, calves, Grain Fed 100 kg to 200 kg (220-440 lb)", "Veaux d’embouche, Veaux de grain de 100 kg à 200 kg ( 220-440lb)"), "52704"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Beef, calves, Milk Fed 100 kg and over (220 lb and over)", "Veaux d’embouche, Veaux de lait de 100 kg et plus (220 lb et plus)"), "52705"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Beef, steers, 296 kg to 408 kg (651-900 lb)", "Bovins de boucherie, bouvillons, 296 kg à 408 kg (651-900 lb)"), "52720"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Beef, replacement heifers, Beef heifers kept for replacement", "Taures de boucherie gardées pour le remplacement, Taures de boucherie gardées pour le remplacement"), "52722"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, cows, Cows 45 months old and over", "Bovins laitiers, vaches, Vaches de 45 mois et plus (ou nb total de vaches)"), "52724"))
        ' Both sheep weight entries share 52740 and are added heavier first. Sheep breeders have
        ' their own code, 51740.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Other 30 kg and over", "Ovins, Autres de 30 kg et plus"), "52740"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Other under 30 kg", "Ovins, Autres de moins de 30 kg"), "52740"))
        ' Ranch fur hides are the third ranch fur variant, after breeders (51238) and other
        ' (52238).
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ranch furs, Hides", "Fourrures - animaux d’élevage, Peaux"), "53238"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, for slaughter, Over 60 kg (+130 lb)", "Porcs, d’abattage, plus de 60 kg (+ de 130 lb)"), "53346"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Beef, calves, Grain Fed over 201 kg (+ 441 lb)", "Veaux d’embouche, Veaux de grain de plus de 201 kg (+ de 441 lb)"), "53704"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Beef, steers, 409 kg to 520 kg (901 - 1150 lb)", "Bovins de boucherie, bouvillons, 409 kg à 520 kg (901 - 1150 lb)"), "53720"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Beef, calves, Beef Calves", "Veaux d’embouche, Veaux d’embouche"), "53722"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, heifers, Gestating Heifers", "Bovins laitiers, Taures, Taures gestantes de type laitier"), "53724"))
        ' Steers of 521 kg and over close the steer bands. No upper weight limit is given.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Beef, steers, 521 kg and over (1151 lb and over)", "Bovins de boucherie, bouvillons, 521 kg et plus (1151 lb et plus)"), "54720"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, heifers, Non-gestating heifers over 6 months old", "Bovins laitiers, Taures, Taures non-gestantes de plus de 6 mois de type lai"), "54724"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, heifers, Heifer calves 6 months old or under", "Bovins laitiers, Taures, Génisses de 6 mois et moins de type laitier"), "55724"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, bulls, Bulls", "Bovins laitiers, taureaux, Taureaux laiters"), "56724"))
        ' Small dairy calves use the highest code in the list, 57724, and are the last entry
        ' appended.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, small calves, Small calves", "Bovins laitiers, petits veaux, Petits veaux de type laitier"), "57724"))

    End Sub

End Class
