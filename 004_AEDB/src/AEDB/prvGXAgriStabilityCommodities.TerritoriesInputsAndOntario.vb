Namespace AEDB
Partial Friend Class prvGXAgriStabilityCommodities

    ''' <summary>
    ''' Appends the eight territorial input entries to a list the caller owns. Nothing is cleared
    ''' first, so calling this twice on the same list adds each entry twice. A list that is Nothing
    ''' fails on the first Add with a NullReferenceException. List(Of T).Add is not synchronized, so
    ''' one list should not be filled from several threads at once. Category 2 marks an input, and
    ''' every input carries an expense code.
    ''' </summary>
    Public Shared Sub LoadNorthwestTerritoriesInputs(ByVal lst As List(Of clsGXAgriStabilityCommodities))
        ' The arguments run category, translated label, then expense code. Every label call in
        ' this file takes the English text first and the French second, and a new entry must keep
        ' that order. Position follows the written order: in a list that was empty before the
        ' call, this entry lands at index 0 and Oil and Lubricants at index 7.
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Twine and Fencing Supplies, N/A", "La ficelle et Fencing Fournissent, S/O"), "9661"))
        ' The codes rise down the list: 9661, 9662, 9663, 9713, 9714, then 9764 for the three
        ' fuels. Every code except 9764 therefore appears exactly once in this method.
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Fertilizer and Lime, N/A", "Engrais et chaux, S/O"), "9662"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Chemicals, N/A", "Produits chimiques, S/O"), "9663"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Veterinary Supplies, N/A", "Provisions vétérinaires, S/O"), "9713"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Minerals and Salts, N/A", "Minéraux et sel, S/O"), "9714"))
        ' Diesel, gasoline, and oil and lubricants all carry code 9764, so the code is not unique
        ' in this list. A lookup by code alone finds three entries here and cannot tell which fuel
        ' was meant.
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Diesel, N/A", "Diesel, S/O"), "9764"))
        ' Gasoline differs from Diesel only by its label. In a list that was empty before the call
        ' it sits at index 6, between the other two 9764 entries at indexes 5 and 7.
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Gasoline, N/A", "Essence, S/O"), "9764"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Oil and Lubricants, N/A", "Huiler de le et les Lubrifiants, S/O"), "9764"))

    End Sub

    ''' <summary>
    ''' Adds the same eight entries, with the same categories and codes, as
    ''' LoadNorthwestTerritoriesInputs and LoadOntarioInputs. Each method keeps its own copy, so an
    ''' edit here does not reach the other two lists.
    ''' </summary>
    Public Shared Sub LoadNunavutInputs(ByVal lst As List(Of clsGXAgriStabilityCommodities))
        ' The entries and their order match the Northwest Territories loader, so lists filled by
        ' the two methods line up index by index.
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Twine and Fencing Supplies, N/A", "La ficelle et Fencing Fournissent, S/O"), "9661"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Fertilizer and Lime, N/A", "Engrais et chaux, S/O"), "9662"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Chemicals, N/A", "Produits chimiques, S/O"), "9663"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Veterinary Supplies, N/A", "Provisions vétérinaires, S/O"), "9713"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Minerals and Salts, N/A", "Minéraux et sel, S/O"), "9714"))
        ' As in the Northwest Territories list, these three fuel entries share code 9764.
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Diesel, N/A", "Diesel, S/O"), "9764"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Gasoline, N/A", "Essence, S/O"), "9764"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Oil and Lubricants, N/A", "Huiler de le et les Lubrifiants, S/O"), "9764"))

    End Sub

    ''' <summary>
    ''' Appends 64 crop entries, all in category 1, each with an empty expense code rather than
    ''' Nothing. Like the other loaders it only adds, so a combined list is the sum of the calls. An
    ''' empty list passed to this method and then to LoadOntarioInputs ends with 64 + 8 = 72
    ''' entries, crops first. Entries land in the order they are written, and nothing here sorts
    ''' them.
    ''' </summary>
    Public Shared Sub LoadOntarioCrops(ByVal lst As List(Of clsGXAgriStabilityCommodities))
        ' Each English label reads "commodity, variant", with "N/A" (French "S/O") when there is
        ' no variant. The commodity part can itself contain commas, so the variant is whatever
        ' follows the last comma. In "Soybeans, including canatto, nato, Feed" the variant is
        ' "Feed".
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Anise, N/A", "Anis, S/O"), ""))
        ' Barley shows how a commodity with several variants is laid out: one entry per variant,
        ' written Feed, N/A, Seed. Across this method, entries are written in alphabetical order
        ' of commodity and then variant, so Corn below runs Feed, Fodder, Grade 2-4, Seed.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Barley, Feed", "Orge, Aliments pour animaux"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Barley, N/A", "Orge, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Barley, Seed", "Orge, Semences"), ""))
        ' "Beans (dry edible)" and "Beans, White" are two separate commodities. The first label
        ' has one comma and the second has two, and the last-comma rule gives both of them N/A as
        ' the variant.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans (dry edible), N/A", "Haricot (sec comestible), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, White, N/A", "Haricot, blanc, S/O"), ""))
        ' Bee by-products and Honey are crop entries in category 1, while Honey Bees and Leaf
        ' Cutter Bees come from LoadOntarioLivestock in category 3. A text search for "Honey"
        ' across a combined list therefore finds entries in both categories.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Bee by-products, N/A", "Productions apicoles, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Buckwheat, N/A", "Sarrasin, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Canary Seed, N/A", "Graine a canaris, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Canola, N/A", "Canola, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Caraway Seed, N/A", "Graine de carvi, S/O"), ""))
        ' The slash belongs to the commodity name in both languages. Only commas separate the
        ' variant.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Chick peas/garbanzo beans, Field Fresh", "Pois chiche/Garbanzo, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Chick peas/garbanzo beans, Field Processing", "Pois chiche/Garbanzo, Traitement préliminaire"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Coriander, N/A", "Coriandre, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Corn, Feed", "Mais, Aliments pour animaux"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Corn, Fodder", "Mais, fourrager"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Corn, Grade 2-4", "Mais, Catégorie 2-4"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Corn, Seed", "Mais, Semences"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Flaxseed, N/A", "Graine de lin, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Forage, Pellets", "Fourrage, Compris granulés"), ""))
        ' The French label has two spaces after its comma, so the variant taken after the last
        ' comma keeps an extra leading space unless it is trimmed. Its French variant is
        ' "Semence", while Barley, Corn, Oats, Soybeans and Wheat use "Semences", so matching on
        ' the French variant does not group every Seed entry.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Forage, Seed", "Fourrage,  Semence"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Forage, Silage", "Fourrage, Ensilage"), ""))
        ' The parentheses hold commas of their own, giving three commas in English and two in
        ' French. The last comma still splits off the variant "Pellets", and the three words in
        ' the parentheses then return as the variants of the next two entries.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grain (pellets, screenings, silage), Pellets", "Grains (granulés, criblures et ensilage), Granulés"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grain (pellets, screenings, silage), Screenings", "Grains (granulés, criblures et ensilage), Criblures"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grain (pellets, screenings, silage), Silage", "Grains (granulés, criblures et ensilage), Ensilage"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hay, N/A", "Foin, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hemp, N/A", "Chanvre, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Honey, N/A", "Miel, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Khorasan wheat/kamut, N/A", "Blé Khorasan/Kamut, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lathyrus, N/A", "Lathyrus, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lentils, N/A", "Lentille, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lupins, N/A", "Lupin, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Millet, N/A", "Millet, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mixed grain, N/A", "Grain melange, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mustard leaves, N/A", "Feuilles de moutarde, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mustard seed, N/A", "Graine de moutarde, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Oats, Feed", "Avoine, Aliments pour animaux"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Oats, N/A", "Avoine, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Oats, Seed", "Avoine, Semences"), ""))
        ' Split on every comma, "Oilseed, Radish, N/A" gives three parts in English but "Radis
        ' oleifere, S/O" gives two in French. Only the last comma divides both languages the same
        ' way.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Oilseed, Radish, N/A", "Radis oleifere, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Quinoa, N/A", "Quinoa, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rice, N/A", "Riz, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rye, N/A", "Seigle, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Safflower, N/A", "Carthame, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Seeds and bulbs, N/A", "Semences et bulbes, S/O"), ""))
        ' "Sod, Mineral Based" and "Sod, Peat Moss-Based" are separate commodities whose names
        ' contain a comma. Splitting on the first comma would file both under "Sod".
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sod, Mineral Based, N/A", "Gazon a base de mineral, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sod, Peat Moss-Based, N/A", "Gazon a base de mousse de tourbe, S/O"), ""))
        ' The French commodity has one comma fewer than the English ("Soja, y compris canatto et
        ' nato"), yet both variants still follow the last comma.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Soybeans, including canatto, nato, Feed", "Soja, y compris canatto et nato, Aliments pour animaux"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Soybeans, including canatto, nato, Grade 2-4", "Soja, y compris canatto et nato, Catégorie 2-4"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Soybeans, including canatto, nato, Seed", "Soja, y compris canatto et nato, Semences"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Spelt, N/A", "Épeautre, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Straw, N/A", "Paille, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sugar Beets, N/A", "Betterave a sucre, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sunflowers, N/A", "Tournesol, S/O"), ""))
        ' "Tobacco" is written before "Tobacco, Flue Cured" because the shorter commodity name
        ' sorts first. If the whole labels were compared, "Tobacco, F..." would come ahead of
        ' "Tobacco, N...".
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Tobacco, N/A", "Tabac, S/O"), ""))
        ' This label is a separate commodity, "Tobacco, Flue Cured", with no variant. It is not a
        ' variant of the "Tobacco" entry above.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Tobacco, Flue Cured, N/A", "Tabac jaune, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Triticale, N/A", "Triticale, S/O"), ""))
        ' The English variant is Seed and the French one is "Semence", as for Forage above.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Vegetable seed, Seed", "Semences de légumes, Semence"), ""))
        ' The commodity here is "Wheat, Feed" and the variant is "Feed", so the repeated word
        ' fills two different parts of the label.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Wheat, Feed, Feed", "Blé, ourragère, Aliments pour animaux"), ""))
        ' "Wheat, Feed" is followed by N/A and Seed, so this commodity has three entries with the
        ' variants Feed, N/A and Seed, matching Barley and Oats.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Wheat, Feed, N/A", "Blé, ourragère, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Wheat, Feed, Seed", "Blé, ourragère, Semences"), ""))
        ' "Wheat, Spring" and "Wheat, Winter" each have only an N/A entry. Splitting on the first
        ' comma would file them, together with "Wheat, Feed", under a single "Wheat".
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Wheat, Spring, N/A", "Blé, Ressort, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Wheat, Winter, N/A", "Blé, Hiver, S/O"), ""))
        ' Wood is the last crop. It sits at index 63 of a list that was empty before the call.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Wood, N/A", "Bois, S/O"), ""))
    End Sub

    ''' <summary>
    ''' Adds the same eight entries, categories and expense codes as the two territorial loaders.
    ''' </summary>
    Public Shared Sub LoadOntarioInputs(ByVal lst As List(Of clsGXAgriStabilityCommodities))
        ' Filling one empty list with LoadOntarioCrops and then this method puts Twine and Fencing
        ' Supplies at index 64, right after Wood at index 63.
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Twine and Fencing Supplies, N/A", "La ficelle et Fencing Fournissent, S/O"), "9661"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Fertilizer and Lime, N/A", "Engrais et chaux, S/O"), "9662"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Chemicals, N/A", "Produits chimiques, S/O"), "9663"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Veterinary Supplies, N/A", "Provisions vétérinaires, S/O"), "9713"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Minerals and Salts, N/A", "Minéraux et sel, S/O"), "9714"))
        ' These three fuel entries share code 9764 here as well.
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Diesel, N/A", "Diesel, S/O"), "9764"))
        ' In that combined list, the three 9764 entries sit at indexes 69, 70 and 71.
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Gasoline, N/A", "Essence, S/O"), "9764"))
        lst.Add(New clsGXAgriStabilityCommodities(2, utlCmn.Translate("Oil and Lubricants, N/A", "Huiler de le et les Lubrifiants, S/O"), "9764"))

    End Sub

    ''' <summary>
    ''' Appends 71 livestock entries, all in category 3, each with an empty expense code. The same
    ''' append-only rule applies: calling this on a list that already holds these entries doubles
    ''' them.
    ''' </summary>
    Public Shared Sub LoadOntarioLivestock(ByVal lst As List(Of clsGXAgriStabilityCommodities))
        ' Calling LoadOntarioCrops, LoadOntarioInputs and then this method on one empty list gives
        ' 64 + 8 + 71 = 143 entries, with Alpacas at index 72. Entries here are written in the
        ' same commodity-then-variant alphabetical order as the crops.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpacas (including hides), N/A", "Alpacas (y compris le cuir), S/O"), ""))
        ' Beef labels have three parts: "Beef", a class of animal, then a variant. The commodity
        ' is made of the first two, so "Beef, Bred heifers" has the variant N/A.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bred heifers, N/A", "Boeuf, Génisses gestantes, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bulls, Breeding", "Boeuf, Taureaux, élevage"), ""))
        ' The French commodity is "Boeuf, Veaux de lait/grain" and the French variant is "Pour Le
        ' Veau", so the English and French labels still split at their last comma.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Calves, For Veal", "Boeuf, Veaux de lait/grain, Pour Le Veau"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Cows, Breeding", "Boeuf, vaches, élevage"), ""))
        ' The French label has four commas to the English two. Taking the text after the last
        ' comma gives "S/O" and "N/A", but the commodity parts hold different numbers of
        ' comma-separated pieces.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Cull Cows, N/A", "Boeuf, Bovin, de reforme, vache, S/O"), ""))
        ' The weight band is part of the label text, not a number. Compared as strings, "1001 -
        ' 1200 lbs" sorts ahead of "400 - 600 lbs" because '1' comes before '4', and that is the
        ' order written here.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Feeder cattle, 1001 - 1200 lbs", "Boeuf, Bovins à l'engrais, 1001 à 1200 lb"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Feeder cattle, 1201 - 1400 lbs", "Boeuf, Bovins à l'engrais, 1201 à 1400 lb"), ""))
        ' "1401 lbs +" is the only feeder cattle band without an upper weight.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Feeder cattle, 1401 lbs +", "Boeuf, Bovins à l'engrais, 1401 lb et plus"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Feeder cattle, 400 - 600 lbs", "Boeuf, Bovins à l'engrais, 400 à 600 lb"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Feeder cattle, 600 - 800 lbs", "Boeuf, Bovins à l'engrais, 600 à 800 lb"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Feeder cattle, 800 - 1000 lbs", "Boeuf, Bovins à l'engrais, 800 à 1000 lb"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Open heifers, Breeding", "Boeuf, génisse, élevage"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Red & White Veal, N/A", "Boeuf, Veau rouge at blanc, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Buffalo/Bison (including hides), N/A", "Buffles / bisons (y compris le cuir), S/O"), ""))
        ' Chicken labels put the product inside the commodity, so "Chickens, Eggs for Consumption"
        ' is the commodity and N/A the variant.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Eggs for Consumption, N/A", "Poulet, oeuf destiné à la consommation, S/O"), ""))
        ' The commodity "Chickens, Layers, Broiler Eggs for Hatching" holds two commas, so
        ' splitting on the first comma alone yields only "Chickens".
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Layers, Broiler Eggs for Hatching, N/A", "Poulet, pondeuse, oeuf à couver-poulet de type à griller, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Pullets for egg production, N/A", "Poulet, poulette achetés pour la production d'oeufs, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Pullets for meat production, N/A", "Poulet, poulette (production de chair), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Roasters, N/A", "Poulet, à rôtir, S/O"), ""))
        ' "Commercial Game Animals" comes before "Commercial game birds" in an ordinal comparison,
        ' because uppercase G precedes lowercase g. A case-insensitive comparison gives the same
        ' order, because "animals" precedes "birds".
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Commercial Game Animals (including hides), N/A", "Gros gibier commercial (y compris le cuir), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Commercial game birds, N/A", "Gibier à plumes commercial, S/O"), ""))
        ' Dairy repeats the heifer and cow classes used under Beef but under its own prefix, so
        ' "Bred heifers" alone does not identify a single entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Bred heifers, N/A", "Bovin laitier, Génisses gestantes, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Cows, Breeding", "Bovin laitier, vache, élevage"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Open heifers, Breeding", "Bovin laitier, Génisses, élevage"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer (including hides), N/A", "Chevreuils (y compris le cuir), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dogs, N/A", "Chiens, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkeys/mules, N/A", "Ânes/mules, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks (including eggs), N/A", "Canards (y compris les oeufs), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dulse, N/A", "Dulse / algues, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk (including hides and velvet), N/A", "Wapitis (y compris le cuir et le velours), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, N/A", "Emeu, S/O"), ""))
        ' "Ewes and rams" and, further on, "Feeder lambs" are commodities of their own, separate
        ' from the "Sheep, Ewes", "Sheep, Rams" and "Sheep, Lambs" entries further down.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ewes and rams, N/A", "Brebis et béliers, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Exotic game birds, N/A", "Oiseaux exotiques, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Feeder lambs, N/A", "Agneaux d'engraissement, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese (including eggs), N/A", "Oies (y compris les oeufs), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats (including milk & hides), N/A", "Chèvres (y compris le lait et le cuir), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Groundhogs/hedgehogs, N/A", "Marmottes/hérissons, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Honey Bees, N/A", "Abeille mellifere, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses (including hides), N/A", "Chevaux (y compris le cuir), S/O"), ""))
        ' Lambs is also a commodity here, with the two variants "New crop (<85 lbs)" and "Raised
        ' from birth"; neither uses N/A.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Lambs, New crop (<85 lbs)", "Agneaux, Agneaux (moins de 85 lb)"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Lambs, Raised from birth", "Agneaux, Élevés depuis la naissance"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Leaf Cutter Bees, N/A", "Abeille coupe-feuille, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llamas (including hides), N/A", "Lamas (y compris le cuir), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Manure, N/A", "Fumier, S/O"), ""))
        ' Milk and cream share the single commodity "Milk and cream (cattle)", with the product as
        ' the variant.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Milk and cream (cattle), Cream", "Lait et crème (bovins), Crème"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Milk and cream (cattle), Milk", "Lait et crème (bovins), Lait"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, N/A", "Autruche, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasants (including eggs), N/A", "Faisans (y compris les oeufs), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pregnant Mare Urine Produced (PMU), N/A", "Urine de jument gravide, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits (including pelts), N/A", "Lapins (y compris la pelleterie), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ranch furs, N/A", "Fourrures - animaux d’élevage, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rheas, N/A", "Nandous, S/O"), ""))
        ' The Sheep entries run Ewes, Lambs with Breeding and Slaughter variants, Rams, then
        ' Slaughter.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Ewes, N/A", "Mouton, brebis, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Lambs, Breeding", "Mouton, agneau, élevage"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Lambs, Slaughter", "Mouton, agneau, abattage"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Rams, N/A", "Mouton, belier, S/O"), ""))
        ' The commodity is "Sheep, Slaughter" and the variant "Slaughter", the same repeated-word
        ' pattern as the "Wheat, Feed, Feed" crop. In French the commodity is "Mouton, prêts au
        ' marché" and the variant "abattage".
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Slaughter, Slaughter", "Mouton, prêts au marché, abattage"), ""))
        ' Every Swine label shares the "Swine" prefix, with the animal class as its second part:
        ' Boars, Bred gilts, Feeders, Market hogs, Open gilts, Sows, Suckling Pigs, Weaners.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Swine, Boars, N/A", "Porcs, Verrats, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Swine, Bred gilts, N/A", "Porcs, Cochettes fécondées, S/O"), ""))
        ' The feeder pig weights are text too. "Approx 130" and "Approx 170" sort ahead of
        ' "Approx. 90" in an ordinal comparison because a space comes before a period.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Swine, Feeders, Approx 130 lbs", "Porcs, à l'engrais, env. 130 lb"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Swine, Feeders, Approx 170 lbs", "Porcs, à l'engrais, env. 170 lb"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Swine, Feeders, Approx. 90 lbs", "Porcs, à l'engrais, env. 90 lb"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Swine, Market hogs, N/A", "Porcs, prêts au marché, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Swine, Open gilts, Breeding", "Porcs, Cochettes, élevage"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Swine, Sows, N/A", "Porcs, Truies, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Swine, Suckling Pigs, N/A", "Porcs, Porcelets non sevrés, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Swine, Weaners, N/A", "Porcs, Porcelets sevrés, S/O"), ""))
        ' "Turkeys" comes before "Turkeys, Eggs" by the same shorter-name-first rule as the two
        ' tobacco crops. The French for the second label has no comma inside its commodity ("Oeufs
        ' de dinde"), so only the last comma splits the two languages alike.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, N/A", "Dindes, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Eggs, N/A", "Oeufs de dinde, S/O"), ""))
        ' Wool is the last livestock entry. In the 143-entry combined list it sits at index 142.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wool, N/A", "Laine, S/O"), ""))
    End Sub

End Class
End Namespace
