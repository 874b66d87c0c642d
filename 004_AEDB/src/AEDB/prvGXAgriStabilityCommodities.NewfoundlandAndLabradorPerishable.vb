' Builds a fixed catalogue of perishable commodities (berries, tree fruit, herbs, vegetables,
' nursery stock and seed-potato grades) by appending one clsGXAgriStabilityCommodities object per
' item to a list the caller supplies. Each object is built from three values: the same leading
' value 4, the result of utlCmn.Translate applied to an English and a French wording of the item,
' and a four-digit code held as a string. No state is kept between calls, because the only thing
' changed is the list passed in. The caller therefore decides when to create, clear or reuse that
' list. Entries go in exactly in the order written, which runs in strictly ascending code order
' from "5000" to "7206" with no code repeated.
Namespace AEDB
Partial Friend Class prvGXAgriStabilityCommodities

    ''' <summary>
    ''' Shared, so it is called on the class without an instance. Every line appends with lst.Add,
    ''' so lst must already exist; if it is Nothing, the first Add throws a NullReferenceException
    ''' and nothing is loaded. The list is never cleared. Starting from an empty list, one call
    ''' leaves Count at 182, and a second call on the same list leaves 364, with every code, for
    ''' example "5000", present twice. If Translate or a constructor throws partway through, the
    ''' entries appended before that point stay in the list.
    ''' </summary>
    Public Shared Sub LoadNewfoundlandAndLabradorPerishable(ByVal lst As List(Of clsGXAgriStabilityCommodities))
        ' Berry block, codes "5000" to "5024". Most fruits step by two, and a related item can
        ' take the odd code next to its base. Here "Blackberry Plants" takes "5001" right after
        ' Blackberries at "5000", and Haskap takes "5021" after Saskatoon Berries at "5020".
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blackberries, N/A", "Mure, S/O"), "5000"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blackberry Plants, N/A", "Mûre, plant, S/O"), "5001"))
        ' Highbush and lowbush blueberries are separate items with codes "5002" and "5004", so a
        ' grower's variety must be matched to the right code rather than to the shared French stem
        ' "Bleuet".
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blueberries, Highbush, N/A", "Bleuet, S/O"), "5002"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blueberries, Lowbush, N/A", "Bleuet nain, S/O"), "5004"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cranberries, N/A", "Canneberge, S/O"), "5006"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Currants, Black, N/A", "Groseille, noire, S/O"), "5007"))
        ' The French wording here, "Groseille, S/O", is the same text used for Gooseberries at
        ' "5012". The French label therefore does not identify a single entry, and only the code
        ' tells these two apart.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Currants, N/A", "Groseille, S/O"), "5008"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Currants, Red, N/A", "Groseille, rouge, S/O"), "5009"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Elderberries, N/A", "Baie de sureau, S/O"), "5010"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Currants, Bushes, N/A", "Groseille, arbrisseau, S/O"), "5011"))
        ' Shares its French text with Currants at "5008"; see that entry. Both Add calls still
        ' produce separate objects because their codes differ.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Gooseberries, N/A", "Groseille, S/O"), "5012"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Grapes, N/A", "Raisin, S/O"), "5014"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Loganberries, N/A", "Mure de Logan, S/O"), "5016"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Raspberries, N/A", "Framboise, S/O"), "5018"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Saskatoon Berries, N/A", "Saskatoon, S/O"), "5020"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Haskap, N/A", "Haskap, S/O"), "5021"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Seabuckthorn, Berries, N/A", "Argousier, baie, S/O"), "5022"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Strawberries, N/A", "Fraise, S/O"), "5024"))
        ' Tree and other fruit run from "5030" to "5058" in steps of two. The organic apple
        ' variant takes the odd code "5031" next to the base apple code "5030".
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
        ' A single seed item whose code "5603" sits between the fruit block ending at "5058" and
        ' the herb block starting at "6850". Writing it here keeps the whole list in ascending
        ' code order.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Alfalfa, Organic, Seed, N/A", "Luzerne, biologique, semence, S/O"), "5603"))
        ' Herb and specialty-crop block, codes "6850" to "6904". Most steps are two, but later
        ' additions fill odd gaps, such as "6881" Lemon Balm between "6880" and "6882", and "6893"
        ' Gingko Biloba between "6892" and "6894".
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Anise, N/A", "Anis, S/O"), "6850"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Basil, N/A", "Basilic, S/O"), "6852"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Borage, N/A", "Bourrache, S/O"), "6854"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Chives, N/A", "Ciboulette, S/O"), "6856"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cilantro, N/A", "Persil chinois, S/O"), "6858"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Comfrey, N/A", "Grande consoude, S/O"), "6860"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cumin, N/A", "Cumin, S/O"), "6864"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Dill, N/A", "Aneth, S/O"), "6866"))
        ' Echinacea has no general N/A entry. Instead it has two stage-specific codes, root
        ' harvested at "6867" and establishment at "6869", so the stage decides which code
        ' applies.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Echinacea, Root Harvested", "Echinacee, récolte des racines"), "6867"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Echinacea, Establishment", "Echinacee, établissement"), "6869"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Evening Primrose, N/A", "Primevere, S/O"), "6870"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fennel, N/A", "Fenouil, S/O"), "6872"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fenugreek, N/A", "Fenugrec, S/O"), "6874"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fireweed, N/A", "Epilobe a feuilles etroites, S/O"), "6876"))
        ' Ginseng follows the same two-stage pattern as Echinacea, with "6877" for root harvested
        ' and "6879" for the establishment stage. Neither label carries the N/A suffix.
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
        ' Miscellaneous block from "6920" to "6957", covering fibre and vegetable crops,
        ' mushrooms, maple syrup, radish seed, cut flowers and small fruit plants.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Kenaf, N/A", "Kenaf, S/O"), "6920"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Okra, N/A", "Okra, S/O"), "6922"))
        ' Mushrooms are split by colour into consecutive codes, "6928" for brown and "6929" for
        ' white, with no general mushroom entry.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Mushrooms, Mushrooms, Brown", "Champignon, Champignons, bruns"), "6928"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Mushrooms, Mushrooms, White", "Champignon, Champignons, blancs"), "6929"))
        ' Maple syrup and its vacuum variant take consecutive codes "6930" and "6931". Their
        ' French wordings differ in form, but each still pairs with a single code.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Maple Syrup, N/A", "Sirop, d'erable, S/O"), "6930"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Maple Syrup, Vacuum, N/A", "Sirop d’érable, emballage sous vide, S/O"), "6931"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Mustard Leaves, N/A", "Feuille de moutarde, S/O"), "6934"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Radish Seed, Fodder", "Graine de radis, fourrager"), "6938"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Radish Seed, Organic", "Graine de radis, biologique"), "6940"))
        ' Greenhouse and non-greenhouse fresh cut flowers are separate items, "6949" and "6951",
        ' so the growing method picks the code.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Flowers, Fresh Cut, Greenhouse, N/A", "Fleur, coupée, serre, S/O"), "6949"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Flowers, Fresh Cut, N/A", "Fleur, coupée, S/O"), "6951"))
        ' Strawberry plants at "6956" and raspberry canes at "6957" are kept apart from the fruit
        ' codes "5024" and "5018". The fruit and the plant stock are therefore distinct
        ' commodities.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Strawberry, Plants, N/A", "Fraise, plant, S/O"), "6956"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rasperry Plants (Canes), N/A", "Framboisier, tige, S/O"), "6957"))
        ' Bean block, codes "6970" to "6986". Snap beans have both an N/A entry at "6982" and a
        ' fresh variant on the adjacent odd code "6983".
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
        ' Seabuckthorn leaves at "6988" are a separate commodity from Seabuckthorn berries at
        ' "5022", even though both labels begin with the same word.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Seabuckthorn, Leaves, N/A", "Argousier, feuille, S/O"), "6988"))
        ' Potatoes by use occupy "6990" to "6996", with the organic variant on the odd code
        ' "6991". Sweet potatoes share this range at "6994". The seed-potato generation grades
        ' come separately at the end of the list, from "7200" onward.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Processing, N/A", "Pomme de terre, de transformation, S/O"), "6990"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Organic, N/A", "Pomme de terre, biologique, S/O"), "6991"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Seed, N/A", "Pomme de terre (semences), S/O"), "6992"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Sweet, N/A", "Patate, sucree, S/O"), "6994"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Table, N/A", "Pomme de terre (table), S/O"), "6996"))
        ' Main vegetable block, codes "6998" to "7099", mostly stepping by two in alphabetical
        ' order of the English name.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Asparagus, N/A", "Asperge, S/O"), "6998"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beets, N/A", "Bettrave, S/O"), "7000"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Bok Choi, N/A", "Pak-choi, S/O"), "7002"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Broccoflower, N/A", "Brocofleur, S/O"), "7004"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Broccoli, N/A", "Brocoli, S/O"), "7006"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Brussel Sprouts, N/A", "Chou de Bruxelles, S/O"), "7008"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cabbage, N/A", "Chou, S/O"), "7010"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cabbage, Chinese, N/A", "Pe-tsai, S/O"), "7012"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Carrots, N/A", "Carotte, S/O"), "7014"))
        ' Organic variants usually take the odd code just after their base item. Examples are
        ' Carrots "7014" to "7015", Garlic "7036" to "7037", Leeks "7046" to "7047", Onions "7056"
        ' to "7057", Spinach "7082" to "7083" and Swiss Chard "7086" to "7087".
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Carrots, Organic, N/A", "Carotte, biologique, S/O"), "7015"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cauliflower, N/A", "Chou-fleur, S/O"), "7016"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Celery, N/A", "Celeri, S/O"), "7018"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Collards, N/A", "Chou rosette, S/O"), "7020"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Corn, Sweet, N/A", "Mais sucre, S/O"), "7022"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cucumbers, N/A", "Concombre, S/O"), "7024"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cucumbers, English, N/A", "Concombre, anglais, S/O"), "7026"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cucumbers, Greenhouse, N/A", "Concombre, de serre, S/O"), "7028"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Egg Plant, N/A", "Aubergine, S/O"), "7030"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Endive, N/A", "Endive, S/O"), "7032"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fiddle Heads, N/A", "Fougere-de-terre, S/O"), "7034"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Edible Flowers, N/A", "Fleurs comestibles, S/O"), "7035"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Garlic, N/A", "Ail, S/O"), "7036"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Garlic, Organic", "Ail, biologique"), "7037"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Gherkins, N/A", "Concombre des Antilles, S/O"), "7038"))
        ' Hazelnuts fill the odd code "7039" inside the vegetable block, between Gherkins at
        ' "7038" and Horseradish at "7040", which keeps ascending order without renumbering its
        ' neighbours.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Hazelnuts, N/A", "Noisette, S/O"), "7039"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Horseradish, Condiment, N/A", "Raifort (condiment), S/O"), "7040"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Horseradish, Enzyme, N/A", "Raifort, enzyme, S/O"), "7042"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Kohlrabi, N/A", "Chou-rave, S/O"), "7044"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Leeks, N/A", "Poireau, S/O"), "7046"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Leeks, Organic", "Poireau, biologique"), "7047"))
        ' Lettuce spans four codes: plain at "7048", organic at "7049", greenhouse at "7050" and
        ' romaine at "7052". Growing method and type each select a different entry.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, N/A", "Laitue, S/O"), "7048"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, Organic", "Laitue, biologique"), "7049"))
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
        ' Gourds take "7069", squeezed between Pumpkin at "7068" and Radish at "7070", the same
        ' odd-code insertion used elsewhere in this list.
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
        ' Greenhouse tomatoes come in two entries, cherry at "7090" and regular at "7092", both
        ' separate from field tomatoes at "7088".
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tomatoes, Cherry, Greenhouse, N/A", "Tomate-cerise, S/O"), "7090"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tomatoes, Greenhouse, N/A", "Tomate, de serre, S/O"), "7092"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Turnips, N/A", "Navet, S/O"), "7094"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Watermelon, N/A", "Melon d'eau, S/O"), "7096"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Zucchini, N/A", "Zucchini, S/O"), "7098"))
        ' Organic kale takes "7099" with no plain kale entry before it, since "7098" is Zucchini.
        ' An odd code does not always mean a variant of the item just above.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Kale, Organic", "Chou frisé, biologique"), "7099"))
        ' Nursery stock block, codes "7101" to "7130", keyed by plant type, container size and
        ' indoor or field/container growing. From here the English labels end in "N/O" while the
        ' French ones still end in "S/O".
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Plants, Potted, N/A", "Plantes en pot, S/O"), "7101"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, Plugs/Liners, N/O", "Vivaces, mottes/plants repiqués, S/O"), "7102"))
        ' Perennials run in size order. Plugs/liners are at "7102" and 4 inch at "7104", then 1
        ' and 2 gallon indoor at "7106" and "7108", then 1 and 2 gallon field/container at "7110"
        ' and "7112".
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, 4 inch, N/O", "Vivaces, 4 po, S/O"), "7104"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, 1 gallon, Indoor, N/O", "Vivaces, 1 gallon, intérieur, S/O"), "7106"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, 2 gallon, Indoor, N/O", "Vivaces, 2 gallons, intérieur, S/O"), "7108"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, 1 gallon, Field/Container, N/O", "Vivaces, 1 gallon, plein champ/conteneur, S/O"), "7110"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, 2 gallon, Field/Container, N/O", "Vivaces, 2 gallons, plein champ/conteneur, S/O"), "7112"))
        ' Trees and shrubs use the same size and location scheme as perennials, adding 5 gallon
        ' sizes at "7122" and "7128". The field-stock entries take odd codes, "7117" for ball and
        ' burlap and "7129" for caliper.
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
        ' Potted indoor perennials at "7130" close the nursery block, separate from the general
        ' potted plants entry at "7101".
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, Potted, Indoor, N/A", "Vivace, en pot, intérieur, S/O"), "7130"))
        ' Seed-potato generation grades, codes "7200" to "7206", follow the nursery block in order
        ' from mini-tuber through pre-elite to elite 1 and elite 2. Every code in the list has
        ' four digits, so ordinal string comparison gives the same order as numeric comparison;
        ' for example, "7206" sorts after "7130" either way.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Mini-tuber, N/A", "Pommes de terre, minitubercules, S/O"), "7200"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Pre-elite, N/A", "Pommes de terre, Pré-élite, S/O"), "7202"))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Elite 1, N/A", "Pommes de terre, Élite 1, S/O"), "7204"))
        ' The final Add, carrying the highest code, "7206". After it the list holds 182 more
        ' entries than before the call.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Elite 2, N/A", "Pommes de terre, Élite 2, S/O"), "7206"))
    End Sub

End Class
End Namespace
