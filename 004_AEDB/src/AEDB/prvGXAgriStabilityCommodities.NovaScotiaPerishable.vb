Namespace AEDB
Partial Class prvGXAgriStabilityCommodities

    ''' <summary>
    ''' Appends to the caller's list without clearing it or checking for codes already there, so a
    ''' second call leaves every entry in it twice. A list of Nothing raises NullReferenceException
    ''' at the first Add. Every entry passes 4 as the first constructor argument and a four-digit
    ''' code string as the last. The name is passed already translated, as Translate returns it at
    ''' load time, with the English text always given first and the French second.
    ''' </summary>
    Public Shared Sub LoadNovaScotiaPerishable(ByVal lst As List(Of clsGXAgriStabilityCommodities))

        ' Cranberry stages take consecutive codes, from establishment at 4990 through one code per
        ' production year to four or more years at 4994. The plain cranberry entry is a separate
        ' code, 5006.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cranberries (establishment stage), N/A", "Canneberge (période d’établissement), S/O"), "4990"))
        ' Entries are added in ascending code order, from 4990 here up to 7206 at the end, and Add
        ' appends at the end, so the list keeps that order. Every code has four digits, so sorting
        ' these strings ordinally gives the same order as sorting them as numbers. A new entry
        ' placed by its code keeps the list sorted either way.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cranberries (1st year of production), N/A", "Canneberge, 1re année de production, S/O"), "4991"))
        ' Within a single call no code string is used twice, so any repeated code in the list
        ' comes only from calling the method again on the same list.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cranberries (2nd year of production), N/A", "Canneberge, 2e année de production, S/O"), "4992"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cranberries (3rd year of production), N/A", "Canneberge, 3e année de production, S/O"), "4993"))
        ' After 4994 the next code used is 5000, so 4995 to 4999 appear nowhere in this list.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cranberries (4+ years of production), N/A", "Canneberge, plus de 4 années de production, S/O"), "4994"))

        ' Small fruits run from 5000 to 5024, mostly in steps of two. The odd codes 5001, 5007,
        ' 5009, 5011 and 5021 sit between the even ones.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Blackberries, N/A", "Mure, S/O"), "5000"))
        ' The French text is "Mure" for 5000 but "Mûre" for 5001. A French text match on one
        ' spelling finds only one of the two, and loganberries (5016) use "Mure" as well.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Blackberry Plants, N/A", "Mûre, plant, S/O"), "5001"))
        ' The French text "Bleuet, S/O" is the same for 5002 and 5004, so in French only the code
        ' tells these two apart. The same holds for "Groseille, S/O" (5008 and 5012), "Concombre,
        ' S/O" (7024 and 7028) and "Laitue, S/O" (7048 and 7050).
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Blueberries, Highbush, N/A", "Bleuet, S/O"), "5002"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Blueberries, Lowbush, N/A", "Bleuet, S/O"), "5004"))
        ' The French name begins with "Canneberge", like the five stage names at 4990 to 4994. A
        ' French prefix search therefore returns six entries, and only the code marks this one as
        ' the plain crop.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cranberries, N/A", "Canneberge, S/O"), "5006"))
        ' Black currants 5007, plain currants 5008, red currants 5009 and currant bushes 5011 are
        ' not one unbroken run, because elderberries take 5010 between them.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Currants, Black, N/A", "Groseille, noire, S/O"), "5007"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Currants, N/A", "Groseille, S/O"), "5008"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Currants, Red, N/A", "Groseille, rouge, S/O"), "5009"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Elderberries, N/A", "Baie de sureau, S/O"), "5010"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Currants, Bushes, N/A", "Groseille, arbrisseau, S/O"), "5011"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Gooseberries, N/A", "Groseille, S/O"), "5012"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Grapes, N/A", "Raisin, S/O"), "5014"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Loganberries, N/A", "Mure de Logan, S/O"), "5016"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Raspberries, N/A", "Framboise, S/O"), "5018"))
        ' Saskatoon berries keep an even code and haskap takes the odd 5021 right after it. No
        ' other entry uses 5019 or 5023.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Saskatoon Berries, N/A", "Saskatoon, S/O"), "5020"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Haskap, N/A", "Haskap, S/O"), "5021"))
        ' Seabuckthorn is split across two ranges: berries here at 5022 and leaves at 6988 among
        ' the vegetable codes. An English prefix search on "Seabuckthorn" returns both.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Seabuckthorn, Berries, N/A", "Argousier, baie, S/O"), "5022"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Strawberries, N/A", "Fraise, S/O"), "5024"))

        ' Tree and other fruits run from 5030 to 5058 in steps of two. Organic apples at 5031 is
        ' the only odd code in this run.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Apples, N/A", "Pommes, S/O"), "5030"))
        ' An organic variant mostly takes the code one above its plain crop. For example, Apples
        ' 5030 and 5031, Carrots 7014 and 7015, Garlic 7036 and 7037, Onions 7056 and 7057. Kale
        ' appears only as organic, at 7099.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Apples, Organic, N/A", "Pommes, biologique, S/O"), "5031"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Apricots, N/A", "Abricot, S/O"), "5032"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Artichokes, N/A", "Artichaut, S/O"), "5034"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cantaloupes, N/A", "Cantaloup, S/O"), "5036"))
        ' Cherries have only sour (5038) and sweet (5040) entries, with no plain cherry code, so a
        ' cherry record has to choose one of the two.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cherries, Sour, N/A", "Cerise (sure), S/O"), "5038"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cherries, Sweet, N/A", "Cerise (douce), S/O"), "5040"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Grapefruit, N/A", "Pamplemousse, S/O"), "5042"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Kiwi Fruit, N/A", "Kiwi, S/O"), "5044"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lemons, N/A", "Citron, S/O"), "5046"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Nectarines, N/A", "Nectarine, S/O"), "5048"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Oranges, N/A", "Orange, S/O"), "5050"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Peaches, N/A", "Peche, S/O"), "5052"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Pears, N/A", "Poire, S/O"), "5054"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Plums, N/A", "Prune, S/O"), "5056"))
        ' Prunes at 5058 end the fruit run. The next code is 5095, so 5059 to 5094 are not used
        ' here.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Prunes, N/A", "Pruneau, S/O"), "5058"))

        ' The lowbush blueberry cycle runs over consecutive codes 5095 to 5099, from establishment
        ' through burn/sprout/mow. It is separate from the plain lowbush entry 5004 and the
        ' highbush entry 5002.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Blueberries, Low bush (establishment stage), N/A", "Bleuet, nain (période d’établissement), S/O"), "5095"))
        ' The stage names map harvest counts to codes. Harvests one and two fall in 5096 and
        ' harvests three and four in 5097. A field on its third harvest therefore takes 5097, and
        ' one past the fourth takes 5098.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Blueberries, Low bush (primary production-1st & 2nd harvest crop), N/A", "Bleuet nain (production primaire - 1re et 2e récoltes), S/O"), "5096"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Blueberries, Low bush (secondary production-3rd & 4th harvest crop), N/A", "Bleuet nain (production secondaire - 3e et 4e récoltes), S/O"), "5097"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Blueberries, Low bush (mature/full production), N/A", "Bleuet, nain (plant adulte/pleine production), S/O"), "5098"))
        ' Burn/sprout/mow at 5099 is the last code of this cycle. Alfalfa seed then jumps to 5603.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Blueberries, Low bush (burn/sprout/mow), N/A", "Bleuet, nain (brûlage/croissance/fauchage), S/O"), "5099"))

        ' Alfalfa seed, 5603, is the only entry between the fruit codes that end at 5099 and the
        ' herb codes that start at 6850.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Alfalfa, Organic, Seed, N/A", "Luzerne, biologique, semence, S/O"), "5603"))

        ' Herbs and specialty crops run from 6850 to 6922, mostly in steps of two. Odd codes such
        ' as 6881, 6883, 6893 and 6903 sit between these even codes.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Anise, N/A", "Anis, S/O"), "6850"))
        ' The herb codes keep the English names in alphabetical order from anise to water cress,
        ' 6850 to 6904, with exceptions such as lemon balm 6881, lavender 6883, gingko 6893 and
        ' thyme 6903, which were given the odd codes between.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Basil, N/A", "Basilic, S/O"), "6852"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Borage, N/A", "Bourrache, S/O"), "6854"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Chives, N/A", "Ciboulette, S/O"), "6856"))
        ' The French name for cilantro, "Persil chinois", starts with the same word as parsley,
        ' "Persil" at 6888. A French search on "Persil" therefore returns both entries.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cilantro, N/A", "Persil chinois, S/O"), "6858"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Comfrey, N/A", "Grande consoude, S/O"), "6860"))
        ' Cumin follows comfrey (6860) at 6864, so no entry here uses 6862.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cumin, N/A", "Cumin, S/O"), "6864"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Dill, N/A", "Aneth, S/O"), "6866"))
        ' For echinacea, root harvested is 6867 and establishment is 6869. Ginseng uses the same
        ' last digits, 6877 and 6879. Both establishment codes are odd numbers placed between the
        ' even herb codes.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Echinacea, Root Harvested", "Echinacee, récolte des racines"), "6867"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Echinacea, Establishment", "Echinacee, établissement"), "6869"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Evening Primrose, N/A", "Primevere, S/O"), "6870"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Fennel, N/A", "Fenouil, S/O"), "6872"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Fenugreek, N/A", "Fenugrec, S/O"), "6874"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Fireweed, N/A", "Epilobe a feuilles etroites, S/O"), "6876"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Ginseng, Root Harvested", "Ginseng, récolte des racines"), "6877"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Ginseng, Establishment Stage", "Ginseng, en période d’établissement"), "6879"))
        ' Marjoram through Monarada, 6880 to 6884, run in steps of one, with the odd codes going
        ' to lemon balm and lavender.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Marjoram, N/A", "Marjolaine, S/O"), "6880"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lemon Balm, N/A", "Mélisse-citronelle, S/O"), "6881"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Mint, N/A", "Menthe, S/O"), "6882"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lavender, N/A", "Lavande, S/O"), "6883"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Monarada, N/A", "Monarada, S/O"), "6884"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Oregano, N/A", "Origan, S/O"), "6886"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Parsley, N/A", "Persil, S/O"), "6888"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Rocket, N/A", "Roquette, S/O"), "6890"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Rosemary, N/A", "Romarin, S/O"), "6892"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Gingko Biloba, N/A", "Ginkgo, S/O"), "6893"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Sage, N/A", "Sauge, S/O"), "6894"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("St. Johns Wort, N/A", "Millepertuis, S/O"), "6896"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Stevia, N/A", "Stevia, S/O"), "6898"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Summer Savory, N/A", "Sarriette, S/O"), "6900"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Tarragon, N/A", "Estragon, S/O"), "6902"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Thyme, N/A", "Thym, S/O"), "6903"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Water Cress, N/A", "Cresson, S/O"), "6904"))
        ' Kenaf jumps from water cress (6904) to 6920, so 6905 to 6919 are unused, and okra
        ' follows two higher at 6922.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Kenaf, N/A", "Kenaf, S/O"), "6920"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Okra, N/A", "Okra, S/O"), "6922"))

        ' Mushrooms, maple syrup, mustard leaves and radish seed use codes 6928 to 6940. Brown and
        ' white mushrooms and plain and vacuum maple syrup each take adjacent codes.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Mushrooms, Mushrooms, Brown", "Champignon, Champignons, bruns"), "6928"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Mushrooms, Mushrooms, White", "Champignon, Champignons, blancs"), "6929"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Maple Syrup, N/A", "Sirop, d'erable, S/O"), "6930"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Maple Syrup, Vacuum, N/A", "Sirop d’érable, emballage sous vide, S/O"), "6931"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Mustard Leaves, N/A", "Feuille de moutarde, S/O"), "6934"))
        ' The two radish seed entries are two codes apart, fodder 6938 and organic 6940. That
        ' breaks the usual pattern of an organic code one above its plain crop.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Radish Seed, Fodder", "Graine de radis, fourrager"), "6938"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Radish Seed, Organic", "Graine de radis, biologique"), "6940"))

        ' Cut flowers have two codes: greenhouse at 6949 and the general entry at 6951.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Flowers, Fresh Cut, Greenhouse, N/A", "Fleur, coupée, serre, S/O"), "6949"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Flowers, Fresh Cut, N/A", "Fleur, coupée, S/O"), "6951"))

        ' Plant stock is not kept in one range. Strawberry and raspberry plants sit here at 6956
        ' and 6957, while blackberry plants (5001) and rhubarb plants (7073) sit next to their
        ' crops.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Strawberry, Plants, N/A", "Fraise, plant, S/O"), "6956"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Rasperry Plants (Canes), N/A", "Usines De Framboise (Cannes), S/O"), "6957"))

        ' Beans run from 6970 to 6986. The fresh snap bean code, 6983, is one above the general
        ' snap bean code, 6982.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Adzuki, N/A", "Haricot Adzuki, S/O"), "6970"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Broad, N/A", "Gourgane, S/O"), "6972"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Green, N/A", "Haricot vert, S/O"), "6974"))
        ' The English name is "Jacob, N/A" without the "Beans," prefix the other bean entries
        ' have. An English search on "Beans," misses 6976, while the French "Haricot" finds it.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Jacob, N/A", "Haricot Jacob, S/O"), "6976"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Lima, N/A", "Haricot de Lima, S/O"), "6978"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Mung, N/A", "Haricot mungo, S/O"), "6980"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Snap, N/A", "Haricot mange-tout, S/O"), "6982"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Snap, Fresh", "Haricot mange-tout, frais"), "6983"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Soldier, N/A", "Haricot soldat, S/O"), "6984"))
        ' Wax beans close the bean run at 6986. Its French text is plural, "Haricots jaunes",
        ' unlike the singular "Haricot" of the other beans.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Wax, N/A", "Haricots jaunes, S/O"), "6986"))

        ' Seabuckthorn leaves at 6988 pair with seabuckthorn berries at 5022. They are two
        ' separate codes for the same plant.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Seabuckthorn, Leaves, N/A", "Argousier, feuille, S/O"), "6988"))
        ' These potato codes, 6990 to 6996, cover processing, organic, seed, sweet and table
        ' potatoes. "Potatoes, Seed" at 6992 is a different code from the seed potato generations
        ' at 7200 to 7206.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Potatoes, Processing, N/A", "Pomme de terre, de transformation, S/O"), "6990"))
        ' Organic potatoes take 6991, one above processing potatoes (6990) rather than above table
        ' potatoes (6996), because 6996 + 1 falls in the next crop's range.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Potatoes, Organic, N/A", "Pomme de terre, biologique, S/O"), "6991"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Potatoes, Seed, N/A", "Pomme de terre (semences), S/O"), "6992"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Potatoes, Sweet, N/A", "Patate, sucree, S/O"), "6994"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Potatoes, Table, N/A", "Pomme de terre (table), S/O"), "6996"))
        ' Field vegetables run from 6998 to 7099, mostly in steps of two. Odd codes go to organic
        ' variants and to a few crops of their own, such as edible flowers 7035, hazelnuts 7039,
        ' gourds 7069 and rhubarb plants 7073.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Asparagus, N/A", "Asperge, S/O"), "6998"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beets, N/A", "Bettrave, S/O"), "7000"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Bok Choi, N/A", "Pak-choi, S/O"), "7002"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Broccoflower, N/A", "Brocofleur, S/O"), "7004"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Broccoli, N/A", "Brocoli, S/O"), "7006"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Brussel Sprouts, N/A", "Chou de Bruxelles, S/O"), "7008"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cabbage, N/A", "Chou, S/O"), "7010"))
        ' The French name for Chinese cabbage, "Pe-tsai", does not contain "Chou". A French search
        ' on "Chou" finds Brussels sprouts, cabbage, cauliflower, collards, kohlrabi and kale, but
        ' not 7012.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cabbage, Chinese, N/A", "Pe-tsai, S/O"), "7012"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Carrots, N/A", "Carotte, S/O"), "7014"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Carrots, Organic, N/A", "Carotte, biologique, S/O"), "7015"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cauliflower, N/A", "Chou-fleur, S/O"), "7016"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Celery, N/A", "Celeri, S/O"), "7018"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Collards, N/A", "Chou rosette, S/O"), "7020"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Corn, Sweet, N/A", "Mais sucre, S/O"), "7022"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cucumbers, N/A", "Concombre, S/O"), "7024"))
        ' English cucumbers sit at 7026, between plain cucumbers 7024 and greenhouse cucumbers
        ' 7028. Only this one of the three has a distinct French name.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cucumbers, English, N/A", "Concombre, anglais, S/O"), "7026"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cucumbers, Greenhouse, N/A", "Concombre, S/O"), "7028"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Egg Plant, N/A", "Aubergine, S/O"), "7030"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Endive, N/A", "Endive, S/O"), "7032"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Fiddle Heads, N/A", "Fougere-de-terre, S/O"), "7034"))
        ' Edible flowers at 7035 are a separate code from the cut flower codes 6949 and 6951. An
        ' English prefix search on "Flowers" does not reach this entry.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Edible Flowers, N/A", "Fleurs comestibles, S/O"), "7035"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Garlic, N/A", "Ail, S/O"), "7036"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Garlic, Organic", "Ail, biologique"), "7037"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Gherkins, N/A", "Concombre des Antilles, S/O"), "7038"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Hazelnuts, N/A", "Noisette, S/O"), "7039"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Horseradish, Condiment, N/A", "Raifort (condiment), S/O"), "7040"))
        ' Horseradish has two codes by use, condiment 7040 and enzyme 7042, with no plain
        ' horseradish entry.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Horseradish, Enzyme, N/A", "Raifort, enzyme, S/O"), "7042"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Kohlrabi, N/A", "Chou-rave, S/O"), "7044"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Leeks, N/A", "Poireau, S/O"), "7046"))
        ' Leeks follow the organic pattern, 7046 and 7047, as do lettuce 7048 and 7049, spinach
        ' 7082 and 7083, and swiss chard 7086 and 7087.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Leeks, Organic", "Poireau, biologique"), "7047"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lettuce, N/A", "Laitue, S/O"), "7048"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lettuce, Organic", "Laitue, biologique"), "7049"))
        ' Greenhouse lettuce takes 7050, two above plain lettuce, because organic lettuce already
        ' holds 7049.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lettuce, Greenhouse, N/A", "Laitue, S/O"), "7050"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lettuce, Romaine, N/A", "Laitue romaine, S/O"), "7052"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Melons, N/A", "Melon, S/O"), "7054"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Onions, N/A", "Oignon, S/O"), "7056"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Onions, Organic", "Oignon, biologique"), "7057"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Parsnips, N/A", "Panais, S/O"), "7058"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Peas, Green, Fresh, N/A", "Pois, vert, frais, S/O"), "7060"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Peas, Sweet, N/A", "Pois de senteur, S/O"), "7062"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Peppers, Green, N/A", "Poivron (vert), S/O"), "7064"))
        ' Greenhouse peppers at 7066 have the French text "Poivron, S/O", while green peppers at
        ' 7064 have "Poivron (vert), S/O". The two are told apart in French only by the qualifier.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Peppers, Greenhouse, N/A", "Poivron, S/O"), "7066"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Pumpkin, N/A", "Citrouille, S/O"), "7068"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Gourds, N/A", "Gourde, S/O"), "7069"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Radish, N/A", "Radis, S/O"), "7070"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Rhubarb, N/A", "Rhubarbe, S/O"), "7072"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Rhubarb Plants, N/A", "Rhubarbe, plant, S/O"), "7073"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Rutabagas, N/A", "Rutabaga, S/O"), "7074"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Salsify, N/A", "Salsifis, S/O"), "7076"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Scorzonera, N/A", "Scorsonere, S/O"), "7078"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Shallots, N/A", "Echalote, S/O"), "7080"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Spinach, N/A", "Epinard, S/O"), "7082"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Spinach, Organic", "Epinard, biologique"), "7083"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Squash, N/A", "Courge, S/O"), "7084"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Swiss Chard, N/A", "Bette a carde, S/O"), "7086"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Swiss Chard, Organic", "Bette a carde, biologique"), "7087"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Tomatoes, N/A", "Tomate, S/O"), "7088"))
        ' Tomatoes have plain 7088, cherry greenhouse 7090 and greenhouse 7092. No field cherry
        ' tomato entry exists, so cherry tomatoes always map to the greenhouse code.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Tomatoes, Cherry, Greenhouse, N/A", "Tomate-cerise, S/O"), "7090"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Tomatoes, Greenhouse, N/A", "Tomate, de serre, S/O"), "7092"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Turnips, N/A", "Navet, S/O"), "7094"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Watermelon, N/A", "Melon d'eau, S/O"), "7096"))
        ' Zucchini at 7098 is the last even vegetable code, and organic kale at 7099 closes the
        ' range.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Zucchini, N/A", "Zucchini, S/O"), "7098"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Kale, Organic", "Chou frisé, biologique"), "7099"))

        ' Nursery stock runs from 7101 to 7130, with one code for each plant group and container
        ' size. Field stock sold as ball and burlap (7117) or by caliper (7129) takes odd codes
        ' between the even container sizes.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Plants, Potted, N/A", "Plantes en pot, S/O"), "7101"))
        ' Perennial container codes run 7102 to 7112 in steps of two: plugs, 4 inch, then 1 and 2
        ' gallon indoor, then 1 and 2 gallon field/container.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Perennials, Plugs/Liners, N/O", "Vivaces, mottes/plants repiqués, S/O"), "7102"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Perennials, 4 inch, N/O", "Vivaces, 4 po, S/O"), "7104"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Perennials, 1 gallon, Indoor, N/O", "Vivaces, 1 gallon, intérieur, S/O"), "7106"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Perennials, 2 gallon, Indoor, N/O", "Vivaces, 2 gallons, intérieur, S/O"), "7108"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Perennials, 1 gallon, Field/Container, N/O", "Vivaces, 1 gallon, plein champ/conteneur, S/O"), "7110"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Perennials, 2 gallon, Field/Container, N/O", "Vivaces, 2 gallons, plein champ/conteneur, S/O"), "7112"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Trees and Shrubs, Plugs/Liners, N/O", "Arbres et arbustes, mottes/plants repiqués, S/O"), "7114"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Trees and Shrubs, 4 inch, N/O", "Arbres et arbustes, 4 po, S/O"), "7116"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Trees and Shrubs, Ball and Burlap, Field Stock, N/O", "Arbre et arbuste, motte et jute, de champ, S/O"), "7117"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Trees and Shrubs, 1 gallon, Indoor, N/O", "Arbres et arbustes, 1 gallon, intérieur, S/O"), "7118"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Trees and Shrubs, 2 gallon, Indoor, N/O", "Arbres et arbustes, 2 gallons, intérieur, S/O"), "7120"))
        ' Trees and shrubs add a 5 gallon size, 7122 indoor and 7128 field/container, that the
        ' perennial codes do not have.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Trees and Shrubs, 5 gallon, Indoor, N/O", "Arbres et arbustes, 5 gallons, intérieur, S/O"), "7122"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Trees and Shrubs, 1 gallon, Field/Container, N/O", "Arbres et arbustes, 1 gallon, plein champ/conteneur, S/O"), "7124"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Trees and Shrubs, 2 gallon, Field/Container, N/O", "Arbres et arbustes, 2 gallons, plein champ/conteneur, S/O"), "7126"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Trees and Shrubs, 5 gallon, Field/Container, N/O", "Arbres et arbustes, 5 gallons, plein champ/conteneur, S/O"), "7128"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Trees and Shrubs, Caliper, Field Stock, N/O", "Arbre et arbuste, calibre, de champ, S/O"), "7129"))
        ' Potted indoor perennials take 7130, after the tree and shrub codes, rather than sitting
        ' in the perennial run at 7102 to 7112. This is a separate code from general potted plants
        ' at 7101.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Perennials, Potted, Indoor, N/A", "Vivace, en pot, intérieur, S/O"), "7130"))

        ' Seed potato generations are listed in order (mini-tuber 7200, pre-elite 7202, Elite 1
        ' 7204, Elite 2 7206) with codes in steps of two.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Potatoes, Mini-tuber, N/A", "Pommes de terre, minitubercules, S/O"), "7200"))
        ' The French text here is plural, "Pommes de terre". A French search for the singular
        ' "Pomme de terre" used at 6990 to 6996 matches none of 7200 to 7206.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Potatoes, Pre-elite, N/A", "Pommes de terre, Pré-élite, S/O"), "7202"))
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Potatoes, Elite 1, N/A", "Pommes de terre, Élite 1, S/O"), "7204"))
        ' Elite 2 at 7206 is the highest code added, so every code this method appends lies
        ' between 4990 and 7206.
        lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Potatoes, Elite 2, N/A", "Pommes de terre, Élite 2, S/O"), "7206"))


    End Sub

End Class
End Namespace
