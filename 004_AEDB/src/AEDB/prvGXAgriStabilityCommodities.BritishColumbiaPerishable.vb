' Appends British Columbia's commodity choices to a list that the caller supplies, one
' clsGXAgriStabilityCommodities object per commodity. Each object is built from three values: the
' region number 4, a label returned by utlCmn.Translate from an English and a French wording, and
' a four-digit commodity code written as a string literal. Nothing is returned. The caller creates
' the list, passes it in and reads it afterwards, so that list is the only state the method
' touches. Entries go in strictly ascending code order, from 4990 to 7206, and the list is neither
' cleared nor searched first.
Namespace AEDB
    Partial Friend Class prvGXAgriStabilityCommodities

        ''' <summary>
        ''' Shared, so it is called on the class with no instance. ByVal passes the list reference,
        ''' so every Add here lands in the caller's own list, after whatever it already held. If lst
        ''' is Nothing, the first Add throws NullReferenceException before any entry exists. Calling
        ''' it twice on one list appends all 187 entries a second time, because List(Of T).Add
        ''' accepts duplicates and nothing checks for them.
        ''' </summary>
        Public Shared Sub LoadBritishColumbiaPerishable(ByVal lst As System.Collections.Generic.List(Of clsGXAgriStabilityCommodities))

            '4 = BRITISH COLUMBIA
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cranberries (establishment stage), N/A", "Canneberge (période d’établissement), S/O"), "4990"))
            ' Cranberries are split by age of planting across 4990 to 4994: establishment, then
            ' first, second, third and four-plus years of production. These are separate from the
            ' plain Cranberries entry 5006 further down. A caller matching code "4993" gets only
            ' the third-year stage, never the general entry.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cranberries (1st year of production), N/A", "Canneberge, 1re année de production, S/O"), "4991"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cranberries (2nd year of production), N/A", "Canneberge, 2e année de production, S/O"), "4992"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cranberries (3rd year of production), N/A", "Canneberge, 3e année de production, S/O"), "4993"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cranberries (4+ years of production), N/A", "Canneberge, plus de 4 années de production, S/O"), "4994"))
            ' Berry crops run from 5000 to 5024. Fruit and plant stock of one crop carry different
            ' codes, for example Blackberries 5000 against Blackberry Plants 5001. Strawberry and
            ' raspberry plant stock sit much later, at 6956 and 6957, so related items are not
            ' always next to each other in the list.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blackberries, N/A", "Mure, S/O"), "5000"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blackberry Plants, N/A", "Mûre, plant, S/O"), "5001"))
            ' The two blueberry entries, 5002 and 5004, both start their English label with
            ' Blueberries. Only the code and the French wording (Bleuet against Bleuet nain) tell
            ' them apart.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blueberries, Highbush, N/A", "Bleuet, S/O"), "5002"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blueberries, Lowbush, N/A", "Bleuet nain, S/O"), "5004"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cranberries, N/A", "Canneberge, S/O"), "5006"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Currants, Black, N/A", "Groseille, noire, S/O"), "5007"))
            ' Currants appear as a general entry (5008) between black (5007) and red (5009), with
            ' currant bushes at 5011. Code order therefore does not group a crop's variants under
            ' its general entry first.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Currants, N/A", "Groseille, S/O"), "5008"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Currants, Red, N/A", "Groseille, rouge, S/O"), "5009"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Elderberries, N/A", "Baie de sureau, S/O"), "5010"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Currants, Bushes, N/A", "Groseille, arbrisseau, S/O"), "5011"))
            ' French labels are not unique: 5008 and 5012 both yield the French text Groseille,
            ' S/O. Code is the dependable key for finding or telling apart entries; the translated
            ' label is not.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Gooseberries, N/A", "Groseille, S/O"), "5012"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Grapes, N/A", "Raisin, S/O"), "5014"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Loganberries, N/A", "Mure de Logan, S/O"), "5016"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Raspberries, N/A", "Framboise, S/O"), "5018"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Saskatoon Berries, N/A", "Saskatoon, S/O"), "5020"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Haskap, N/A", "Haskap, S/O"), "5021"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Seabuckthorn, Berries, N/A", "Argousier, baie, S/O"), "5022"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Strawberries, N/A", "Fraise, S/O"), "5024"))
            ' Tree fruit and other fresh fruit run from 5030 to 5058, stepping by two. The organic
            ' apple entry takes the odd code right after its base (5030 then 5031). The same
            ' pattern recurs later, for example carrots 7014/7015, garlic 7036/7037 and onions
            ' 7056/7057.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Apples, N/A", "Pommes, S/O"), "5030"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Apples, Organic, N/A", "Pommes, biologique, S/O"), "5031"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Apricots, N/A", "Abricot, S/O"), "5032"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Artichokes, N/A", "Artichaut, S/O"), "5034"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cantaloupes, N/A", "Cantaloup, S/O"), "5036"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cherries, Sour, N/A", "Cerise (sure), S/O"), "5038"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cherries, Sweet, N/A", "Cerise (douce), S/O"), "5040"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Grapefruit, N/A", "Pamplemousse, S/O"), "5042"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Kiwi Fruit, N/A", "Kiwi, S/O"), "5044"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lemons, N/A", "Citron, S/O"), "5046"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Nectarines, N/A", "Nectarine, S/O"), "5048"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Oranges, N/A", "Orange, S/O"), "5050"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peaches, N/A", "Peche, S/O"), "5052"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Pears, N/A", "Poire, S/O"), "5054"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Plums, N/A", "Prune, S/O"), "5056"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Prunes, N/A", "Pruneau, S/O"), "5058"))
            ' 5603 is the only code in the 5600s and breaks the run between fruit (ending 5058)
            ' and herbs (starting 6850). It still keeps the list in ascending order.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Alfalfa, Organic, Seed, N/A", "Luzerne, biologique, semence, S/O"), "5603"))
            ' Herbs and medicinal plants run from 6850 to 6904. Most codes are even, and odd codes
            ' such as 6881, 6883, 6893 and 6903 sit between them. Adding an entry inside this
            ' range means placing it by code to keep the order, e.g. a code between 6888 and 6890
            ' would go right after Parsley.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Anise, N/A", "Anis, S/O"), "6850"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Basil, N/A", "Basilic, S/O"), "6852"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Borage, N/A", "Bourrache, S/O"), "6854"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Chives, N/A", "Ciboulette, S/O"), "6856"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cilantro, N/A", "Persil chinois, S/O"), "6858"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Comfrey, N/A", "Grande consoude, S/O"), "6860"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cumin, N/A", "Cumin, S/O"), "6864"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Dill, N/A", "Aneth, S/O"), "6866"))
            ' Echinacea (6867, 6869) and ginseng (6877, 6879) each have a root-harvested entry and
            ' an establishment entry. Their second label part names the stage instead of N/A.
            ' Neither crop has a plain N/A entry here, so a caller must choose by stage.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Echinacea, Root Harvested", "Echinacee, récolte des racines"), "6867"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Echinacea, Establishment", "Echinacee, établissement"), "6869"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Evening Primrose, N/A", "Primevere, S/O"), "6870"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fennel, N/A", "Fenouil, S/O"), "6872"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fenugreek, N/A", "Fenugrec, S/O"), "6874"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fireweed, N/A", "Epilobe a feuilles etroites, S/O"), "6876"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Ginseng, Root Harvested", "Ginseng, récolte des racines"), "6877"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Ginseng, Establishment Stage", "Ginseng, en période d’établissement"), "6879"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Marjoram, N/A", "Marjolaine, S/O"), "6880"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lemon Balm, N/A", "Mélisse-citronelle, S/O"), "6881"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Mint, N/A", "Menthe, S/O"), "6882"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lavender, N/A", "Lavande, S/O"), "6883"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Monarada, N/A", "Monarada, S/O"), "6884"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Oregano, N/A", "Origan, S/O"), "6886"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Parsley, N/A", "Persil, S/O"), "6888"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rocket, N/A", "Roquette, S/O"), "6890"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rosemary, N/A", "Romarin, S/O"), "6892"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Gingko Biloba, N/A", "Ginkgo, S/O"), "6893"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Sage, N/A", "Sauge, S/O"), "6894"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("St. Johns Wort, N/A", "Millepertuis, S/O"), "6896"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Stevia, N/A", "Stevia, S/O"), "6898"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Summer Savory, N/A", "Sarriette, S/O"), "6900"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tarragon, N/A", "Estragon, S/O"), "6902"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Thyme, N/A", "Thym, S/O"), "6903"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Water Cress, N/A", "Cresson, S/O"), "6904"))
            ' Kenaf and okra (6920, 6922) open a block of specialty items that runs through the
            ' 6930s before the flower and bean blocks.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Kenaf, N/A", "Kenaf, S/O"), "6920"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Okra, N/A", "Okra, S/O"), "6922"))
            ' Mushrooms are split by colour only, brown 6928 and white 6929. There is no general
            ' mushroom entry.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Mushrooms, Mushrooms, Brown", "Champignon, Champignons, bruns"), "6928"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Mushrooms, Mushrooms, White", "Champignon, Champignons, blancs"), "6929"))
            ' Maple syrup has a plain entry (6930) and a vacuum entry on the next odd code (6931).
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Maple Syrup, N/A", "Sirop, d'erable, S/O"), "6930"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Maple Syrup, Vacuum, N/A", "Sirop d’érable, emballage sous vide, S/O"), "6931"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Mustard Leaves, N/A", "Feuille de moutarde, S/O"), "6934"))
            ' Radish seed exists only in its fodder (6938) and organic (6940) forms, with no N/A
            ' base entry. That is why their labels carry a qualifier where most others end in N/A.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Radish Seed, Fodder", "Graine de radis, fourrager"), "6938"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Radish Seed, Organic", "Graine de radis, biologique"), "6940"))
            ' Greenhouse fresh-cut flowers take 6949, below the general fresh-cut code 6951. Here
            ' the qualified entry comes before the general one in the list.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Flowers, Fresh Cut, Greenhouse, N/A", "Fleur, coupée, serre, S/O"), "6949"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Flowers, Fresh Cut, N/A", "Fleur, coupée, S/O"), "6951"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Strawberry, Plants, N/A", "Fraise, plant, S/O"), "6956"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rasperry Plants (Canes), N/A", "Framboisier, tige, S/O"), "6957"))
            ' Beans run from 6970 to 6986. Fresh snap beans take 6983, the odd code after snap
            ' beans 6982. Each other bean type has a single even code.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Adzuki, N/A", "Haricot Adzuki, S/O"), "6970"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Broad, N/A", "Gourgane, S/O"), "6972"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Green, N/A", "Haricot vert, S/O"), "6974"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Jacob, N/A", "Haricot Jacob, S/O"), "6976"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Lima, N/A", "Haricot de Lima, S/O"), "6978"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Mung, N/A", "Haricot mungo, S/O"), "6980"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Snap, N/A", "Haricot mange-tout, S/O"), "6982"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Snap, Fresh", "Haricot mange-tout, frais"), "6983"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Soldier, N/A", "Haricot soldat, S/O"), "6984"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Wax, N/A", "Haricots jaunes, S/O"), "6986"))
            ' Seabuckthorn leaves (6988) are a separate commodity from seabuckthorn berries
            ' (5022), so the two are far apart in the list.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Seabuckthorn, Leaves, N/A", "Argousier, feuille, S/O"), "6988"))
            ' Potatoes are split by use: processing 6990, organic 6991, seed 6992, sweet 6994 and
            ' table 6996. Seed potatoes also have generation classes at 7200 to 7206, at the very
            ' end of the list.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Processing, N/A", "Pomme de terre, de transformation, S/O"), "6990"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Organic, N/A", "Pomme de terre, biologique, S/O"), "6991"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Seed, N/A", "Pomme de terre (semences), S/O"), "6992"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Sweet, N/A", "Patate, sucree, S/O"), "6994"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Table, N/A", "Pomme de terre (table), S/O"), "6996"))
            ' General vegetables run from 6998 to 7099, mostly on even codes. Organic or other
            ' variants take the odd code right after their base, e.g. lettuce 7048 then organic
            ' lettuce 7049, and spinach 7082 then 7083.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Asparagus, N/A", "Asperge, S/O"), "6998"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beets, N/A", "Bettrave, S/O"), "7000"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Bok Choi, N/A", "Pak-choi, S/O"), "7002"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Broccoflower, N/A", "Brocofleur, S/O"), "7004"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Broccoli, N/A", "Brocoli, S/O"), "7006"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Brussel Sprouts, N/A", "Chou de Bruxelles, S/O"), "7008"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cabbage, N/A", "Chou, S/O"), "7010"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cabbage, Chinese, N/A", "Pe-tsai, S/O"), "7012"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Carrots, N/A", "Carotte, S/O"), "7014"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Carrots, Organic, N/A", "Carotte, biologique, S/O"), "7015"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cauliflower, N/A", "Chou-fleur, S/O"), "7016"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Celery, N/A", "Celeri, S/O"), "7018"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Collards, N/A", "Chou rosette, S/O"), "7020"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Corn, Sweet, N/A", "Mais sucre, S/O"), "7022"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cucumbers, N/A", "Concombre, S/O"), "7024"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cucumbers, English, N/A", "Concombre, anglais, S/O"), "7026"))
            ' Cucumbers have three entries, general 7024, English 7026 and greenhouse 7028.
            ' Lettuce (7050), peppers (7066) and tomatoes (7090, 7092) likewise have greenhouse
            ' entries that are separate from their field entries.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cucumbers, Greenhouse, N/A", "Concombre, de serre, S/O"), "7028"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Egg Plant, N/A", "Aubergine, S/O"), "7030"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Endive, N/A", "Endive, S/O"), "7032"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fiddle Heads, N/A", "Fougere-de-terre, S/O"), "7034"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Edible Flowers, N/A", "Fleurs comestibles, S/O"), "7035"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Garlic, N/A", "Ail, S/O"), "7036"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Garlic, Organic", "Ail, biologique"), "7037"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Gherkins, N/A", "Concombre des Antilles, S/O"), "7038"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Hazelnuts, N/A", "Noisette, S/O"), "7039"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Horseradish, Condiment, N/A", "Raifort (condiment), S/O"), "7040"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Horseradish, Enzyme, N/A", "Raifort, enzyme, S/O"), "7042"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Kohlrabi, N/A", "Chou-rave, S/O"), "7044"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Leeks, N/A", "Poireau, S/O"), "7046"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Leeks, Organic", "Poireau, biologique"), "7047"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, N/A", "Laitue, S/O"), "7048"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, Organic", "Laitue, biologique"), "7049"))
            ' Greenhouse lettuce 7050 comes after organic lettuce 7049, so lettuce variants are
            ' ordered by code, not by kind of variant.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, Greenhouse, N/A", "Laitue, de serre, S/O"), "7050"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, Romaine, N/A", "Laitue romaine, S/O"), "7052"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Melons, N/A", "Melon, S/O"), "7054"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Onions, N/A", "Oignon, S/O"), "7056"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Onions, Organic", "Oignon, biologique"), "7057"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Parsnips, N/A", "Panais, S/O"), "7058"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peas, Green, Fresh, N/A", "Pois, vert, frais, S/O"), "7060"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peas, Sweet, N/A", "Pois de senteur, S/O"), "7062"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peppers, Green, N/A", "Poivron (vert), S/O"), "7064"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peppers, Greenhouse, N/A", "Poivron, de serre, S/O"), "7066"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Pumpkin, N/A", "Citrouille, S/O"), "7068"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Gourds, N/A", "Gourde, S/O"), "7069"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Radish, N/A", "Radis, S/O"), "7070"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rhubarb, N/A", "Rhubarbe, S/O"), "7072"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rhubarb Plants, N/A", "Rhubarbe, plant, S/O"), "7073"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rutabagas, N/A", "Rutabaga, S/O"), "7074"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Salsify, N/A", "Salsifis, S/O"), "7076"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Scorzonera, N/A", "Scorsonere, S/O"), "7078"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Shallots, N/A", "Echalote, S/O"), "7080"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Spinach, N/A", "Epinard, S/O"), "7082"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Spinach, Organic", "Epinard, biologique"), "7083"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Squash, N/A", "Courge, S/O"), "7084"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Swiss Chard, N/A", "Bette a carde, S/O"), "7086"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Swiss Chard, Organic", "Bette a carde, biologique"), "7087"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tomatoes, N/A", "Tomate, S/O"), "7088"))
            ' Cherry tomatoes appear only as a greenhouse entry (7090). Their French label leaves
            ' out the greenhouse qualifier, so only the code separates them from other tomato
            ' entries.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tomatoes, Cherry, Greenhouse, N/A", "Tomate-cerise, S/O"), "7090"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tomatoes, Greenhouse, N/A", "Tomate, de serre, S/O"), "7092"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Turnips, N/A", "Navet, S/O"), "7094"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Watermelon, N/A", "Melon d'eau, S/O"), "7096"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Zucchini, N/A", "Zucchini, S/O"), "7098"))
            ' Organic kale (7099) has no plain kale entry before it. It is the last vegetable code
            ' before the nursery stock that begins at 7101.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Kale, Organic", "Chou frisé, biologique"), "7099"))
            ' Nursery stock starts here: potted plants at 7101, then perennials and trees and
            ' shrubs graded by container size and growing setting.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Plants, Potted, N/A", "Plantes en pot, S/O"), "7101"))
            ' Perennials are graded by container (plugs/liners, 4 inch, 1 gallon, 2 gallon) and,
            ' for gallon sizes, by indoor or field/container growing. This gives 7102 to 7112 in
            ' even steps. The English labels here end in N/O while the French still end in S/O.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, Plugs/Liners, N/O", "Vivaces, mottes/plants repiqués, S/O"), "7102"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, 4 inch, N/O", "Vivaces, 4 po, S/O"), "7104"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, 1 gallon, Indoor, N/O", "Vivaces, 1 gallon, intérieur, S/O"), "7106"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, 2 gallon, Indoor, N/O", "Vivaces, 2 gallons, intérieur, S/O"), "7108"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, 1 gallon, Field/Container, N/O", "Vivaces, 1 gallon, plein champ/conteneur, S/O"), "7110"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, 2 gallon, Field/Container, N/O", "Vivaces, 2 gallons, plein champ/conteneur, S/O"), "7112"))
            ' Trees and shrubs follow the same container grading from 7114 to 7128, with a 5
            ' gallon size added. Two field-stock forms fill odd codes: ball and burlap at 7117 and
            ' caliper at 7129.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, Plugs/Liners, N/O", "Arbres et arbustes, mottes/plants repiqués, S/O"), "7114"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, 4 inch, N/O", "Arbres et arbustes, 4 po, S/O"), "7116"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, Ball and Burlap, Field Stock, N/O", "Arbre et arbuste, motte et jute, de champ, S/O"), "7117"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, 1 gallon, Indoor, N/O", "Arbres et arbustes, 1 gallon, intérieur, S/O"), "7118"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, 2 gallon, Indoor, N/O", "Arbres et arbustes, 2 gallons, intérieur, S/O"), "7120"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, 5 gallon, Indoor, N/O", "Arbres et arbustes, 5 gallons, intérieur, S/O"), "7122"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, 1 gallon, Field/Container, N/O", "Arbres et arbustes, 1 gallon, plein champ/conteneur, S/O"), "7124"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, 2 gallon, Field/Container, N/O", "Arbres et arbustes, 2 gallons, plein champ/conteneur, S/O"), "7126"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, 5 gallon, Field/Container, N/O", "Arbres et arbustes, 5 gallons, plein champ/conteneur, S/O"), "7128"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, Caliper, Field Stock, N/O", "Arbre et arbuste, calibre, de champ, S/O"), "7129"))
            ' Potted indoor perennials take 7130. This entry is separate from the 1 and 2 gallon
            ' indoor perennials at 7106 and 7108, and it closes the nursery block.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, Potted, Indoor, N/A", "Vivace, en pot, intérieur, S/O"), "7130"))
            ' Seed potato generation classes (mini-tuber, pre-elite, elite 1, elite 2) take 7200
            ' to 7206 in steps of two. They are the highest codes here, so any higher code would
            ' be added after 7206 to keep the ascending order.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Mini-tuber, N/A", "Pommes de terre, minitubercules, S/O"), "7200"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Pre-elite, N/A", "Pommes de terre, Pré-élite, S/O"), "7202"))
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Elite 1, N/A", "Pommes de terre, Élite 1, S/O"), "7204"))
            ' This final Add leaves the list 187 entries longer than it was on entry. The method
            ' then ends without returning anything; the caller reads the result from its own list.
            lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Elite 2, N/A", "Pommes de terre, Élite 2, S/O"), "7206"))

        End Sub

    End Class
End Namespace
