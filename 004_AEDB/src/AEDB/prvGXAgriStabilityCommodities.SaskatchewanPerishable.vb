' Fills a list passed in by the caller with fixed commodity entries. Each entry is built from the
' type value 4, an English and French description pair passed through utlCmn.Translate, and a
' four-digit code held as a string. The one shared loader only appends, so anything already in the
' list stays, and calling it twice stores every entry twice. Entries go in in ascending code order
' from 5000 to 7206. The trailing table comments on each line have no effect when the code runs.
' Declaring the class Partial lets this loader sit in its own file as one member of the wider
' class.
Namespace AEDB
Partial Friend Class prvGXAgriStabilityCommodities

#Region "Loading"

    ''' <summary>
    ''' Passing the list ByVal passes the reference, so all 186 entries land in the caller's own
    ''' list and nothing is returned. No check is made on lst, so a Nothing argument fails with a
    ''' NullReferenceException at the first Add, before any entry is stored. The list is never
    ''' cleared or searched, so neither entries already present nor repeated calls are detected.
    ''' Being Shared, the method needs no instance of the class and keeps no state of its own
    ''' between calls.
    ''' </summary>
    Public Shared Sub LoadSaskatchewanPerishable(ByVal lst As List(Of clsGXAgriStabilityCommodities))

        'Page 15/16

        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blackberries, N/A", "Mure, S/O"), "5000")) 'Table 11
        ' Codes do not run one after another. Here they go 5000, 5001, 5002 and then 5004, so a
        ' missing number does not mean a lost entry. Every code has four digits, so ordering the
        ' codes as strings gives the same result as ordering them as numbers. For example, "5099"
        ' comes before "5603" either way. A code with a different length would break that match.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blackberry Plants, N/A", "Mûre, plant, S/O"), "5001")) 'Table 11
        ' This entry and the one below carry both a 'Table 3 and a 'Table 11 mark, while most
        ' lines carry only 'Table 11. These trailing comments are the only record in the code of
        ' which table an entry belongs to, so keep them in step when an entry is edited or moved.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blueberries, Highbush, N/A", "Bleuet, S/O"), "5002")) 'Table 3 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blueberries, Lowbush, N/A", "Bleuet nain, S/O"), "5004")) 'Table 3 'Table 11
        ' utlCmn.Translate is called once for each entry, at the moment this line runs. The object
        ' receives whatever that call returns then, and this method does not call it again for
        ' that entry.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cranberries, N/A", "Canneberge, S/O"), "5006")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Currants, Black, N/A", "Groseille, noire, S/O"), "5007")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Currants, N/A", "Groseille, S/O"), "5008")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Currants, Red, N/A", "Groseille, rouge, S/O"), "5009")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Elderberries, N/A", "Baie de sureau, S/O"), "5010")) 'Table 11
        ' Code 5011 comes after 5010 Elderberries even though its description groups with the
        ' currants above. The list follows code order, not name order, so place any new entry by
        ' its code.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Currants, Bushes, N/A", "Groseille, arbrisseau, S/O"), "5011")) 'Table 11
        ' The French text here is the same as for 5008 Currants. Two entries therefore share one
        ' French description, and only the code tells them apart. Any lookup or grouping by French
        ' text would merge them.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Gooseberries, N/A", "Groseille, S/O"), "5012")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Grapes, N/A", "Raisin, S/O"), "5014")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Loganberries, N/A", "Mure de Logan, S/O"), "5016")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Raspberries, N/A", "Framboise, S/O"), "5018")) 'Table 11
        ' The berry group uses both odd and even codes. Saskatoon 5020 and Haskap 5021 sit side by
        ' side, while 5022 Seabuckthorn berries has its leaf counterpart much further down at
        ' 6988.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Saskatoon Berries, N/A", "Saskatoon, S/O"), "5020")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Haskap, N/A", "Haskap, S/O"), "5021")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Seabuckthorn, Berries, N/A", "Argousier, baie, S/O"), "5022")) 'Table 11
        ' This is the last of the low berry codes before the jump to 5030. It also carries the
        ' extra 'Table 3 mark.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Strawberries, N/A", "Fraise, S/O"), "5024")) 'Table 3 'Table 11
        ' The fruit group starts at 5030. Several organic variants take the code right after their
        ' plain entry: here 5030 and 5031, and later 7014 and 7015, 7036 and 7037, 7046 and 7047,
        ' 7048 and 7049, 7056 and 7057, and 7082 and 7083. The organic entry is always listed
        ' second.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Apples, N/A", "Pommes, S/O"), "5030")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Apples, Organic, N/A", "Pommes, biologique, S/O"), "5031")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Apricots, N/A", "Abricot, S/O"), "5032")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Artichokes, N/A", "Artichaut, S/O"), "5034")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cantaloupes, N/A", "Cantaloup, S/O"), "5036")) 'Table 11
        ' Sour cherries carry the 'Table 3 mark but sweet cherries at 5040 do not. Keep this in
        ' mind before treating the two cherry lines as interchangeable when editing.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cherries, Sour, N/A", "Cerise (sure), S/O"), "5038")) 'Table 3 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cherries, Sweet, N/A", "Cerise (douce), S/O"), "5040")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Grapefruit, N/A", "Pamplemousse, S/O"), "5042")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Kiwi Fruit, N/A", "Kiwi, S/O"), "5044")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lemons, N/A", "Citron, S/O"), "5046")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Nectarines, N/A", "Nectarine, S/O"), "5048")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Oranges, N/A", "Orange, S/O"), "5050")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peaches, N/A", "Peche, S/O"), "5052")) 'Table 11
        ' From 5030 to 5058 the fruit codes mostly rise by two. That leaves odd numbers free
        ' between them, as 5030 and 5031 already show.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Pears, N/A", "Poire, S/O"), "5054")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Plums, N/A", "Prune, S/O"), "5056")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Prunes, N/A", "Pruneau, S/O"), "5058")) 'Table 11
        ' Lowbush blueberries by production stage use their own block, 5095 to 5099. These coexist
        ' with the plain lowbush entry at 5004 rather than replacing it, so one crop can appear
        ' under six codes in all.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blueberries, Low bush (establishment stage), N/A", "Bleuet, nain (période d’établissement), S/O"), "5095")) 'Table 3 'Table 11
        ' 5096 and 5097 carry only 'Table 11. The staged entries on either side, 5095, 5098 and
        ' 5099, also carry 'Table 3.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blueberries, Low bush (primary production-1st & 2nd harvest crop), N/A", "Bleuet nain (production primaire - 1re et 2e récoltes), S/O"), "5096")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blueberries, Low bush (secondary production-3rd & 4th harvest crop), N/A", "Bleuet nain (production secondaire - 3e et 4e récoltes), S/O"), "5097")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blueberries, Low bush (mature/full production), N/A", "Bleuet, nain (plant adulte/pleine production), S/O"), "5098")) 'Table 3 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blueberries, Low bush (burn/sprout/mow), N/A", "Bleuet, nain (brûlage/croissance/fauchage), S/O"), "5099")) 'Table 3 'Table 11
        ' 5603 is the only entry between 5099 and 6850. Its placement here keeps the whole list in
        ' ascending code order.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Alfalfa, Organic, Seed, N/A", "Luzerne, biologique, semence, S/O"), "5603")) 'Table 11
        ' The herb and specialty group starts at 6850 and mostly steps by two. Later odd codes,
        ' such as 6881 and 6883, fill the gaps between the even ones.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Anise, N/A", "Anis, S/O"), "6850")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Basil, N/A", "Basilic, S/O"), "6852")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Borage, N/A", "Bourrache, S/O"), "6854")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Chives, N/A", "Ciboulette, S/O"), "6856")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cilantro, N/A", "Persil chinois, S/O"), "6858")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Comfrey, N/A", "Grande consoude, S/O"), "6860")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cumin, N/A", "Cumin, S/O"), "6864")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Dill, N/A", "Aneth, S/O"), "6866")) 'Table 11
        ' Most descriptions end with "N/A" in English and "S/O" in French. This entry and 6869 put
        ' a growth stage in that last part instead. The two stages of one crop take codes 6867 and
        ' 6869, and 6868 is not used in this list.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Echinacea, Root Harvested", "Echinacee, récolte des racines"), "6867")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Echinacea, Establishment", "Echinacee, établissement"), "6869")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Evening Primrose, N/A", "Primevere, S/O"), "6870")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fennel, N/A", "Fenouil, S/O"), "6872")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fenugreek, N/A", "Fenugrec, S/O"), "6874")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fireweed, N/A", "Epilobe a feuilles etroites, S/O"), "6876")) 'Table 11
        ' Ginseng follows the same two-stage pattern as Echinacea, using 6877 for roots harvested
        ' and 6879 for establishment.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Ginseng, Root Harvested", "Ginseng, récolte des racines"), "6877")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Ginseng, Establishment Stage", "Ginseng, en période d’établissement"), "6879")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Marjoram, N/A", "Marjolaine, S/O"), "6880")) 'Table 11
        ' Lemon Balm 6881 sits between Marjoram 6880 and Mint 6882 because of its code, not its
        ' name. Lavender 6883 and Gingko 6893 are placed the same way.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lemon Balm, N/A", "Mélisse-citronelle, S/O"), "6881")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Mint, N/A", "Menthe, S/O"), "6882")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lavender, N/A", "Lavande, S/O"), "6883")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Monarada, N/A", "Monarada, S/O"), "6884")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Oregano, N/A", "Origan, S/O"), "6886")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Parsley, N/A", "Persil, S/O"), "6888")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rocket, N/A", "Roquette, S/O"), "6890")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rosemary, N/A", "Romarin, S/O"), "6892")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Gingko Biloba, N/A", "Ginkgo, S/O"), "6893")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Sage, N/A", "Sauge, S/O"), "6894")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("St. Johns Wort, N/A", "Millepertuis, S/O"), "6896")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Stevia, N/A", "Stevia, S/O"), "6898")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Summer Savory, N/A", "Sarriette, S/O"), "6900")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tarragon, N/A", "Estragon, S/O"), "6902")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Thyme, N/A", "Thym, S/O"), "6903")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Water Cress, N/A", "Cresson, S/O"), "6904")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Kenaf, N/A", "Kenaf, S/O"), "6920")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Okra, N/A", "Okra, S/O"), "6922")) 'Table 11
        ' The mushroom entries repeat the crop word in both languages, and colour is the only part
        ' that differs. Codes 6928 and 6929 are the only way to tell the two apart apart from that
        ' last word.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Mushrooms, Mushrooms, Brown", "Champignon, Champignons, bruns"), "6928")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Mushrooms, Mushrooms, White", "Champignon, Champignons, blancs"), "6929")) 'Table 11
        ' The apostrophe inside "Sirop, d'erable" is part of the double-quoted string literal, so
        ' it does not start a Visual Basic comment. The same holds for the typographic apostrophe
        ' in the next entry and in the blueberry stage entries.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Maple Syrup, N/A", "Sirop, d'erable, S/O"), "6930")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Maple Syrup, Vacuum, N/A", "Sirop d’érable, emballage sous vide, S/O"), "6931")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Mustard Leaves, N/A", "Feuille de moutarde, S/O"), "6934")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Radish Seed, Fodder", "Graine de radis, fourrager"), "6938")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Radish Seed, Organic", "Graine de radis, biologique"), "6940")) 'Table 11
        ' The greenhouse cut-flower entry 6949 is listed before the plain one at 6951, again
        ' following code order. Greenhouse variants elsewhere also take their own codes, for
        ' example 7028, 7050, 7066 and 7092.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Flowers, Fresh Cut, Greenhouse, N/A", "Fleur, coupée, serre, S/O"), "6949")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Flowers, Fresh Cut, N/A", "Fleur, coupée, S/O"), "6951")) 'Table 11
        ' Plant and cane stock for strawberries and raspberries use 6956 and 6957. These are
        ' separate from the fruit entries 5024 and 5018, just as 5001 blackberry plants is
        ' separate from 5000.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Strawberry, Plants, N/A", "Fraise, plant, S/O"), "6956")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rasperry Plants (Canes), N/A", "Framboisier, tige, S/O"), "6957")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Adzuki, N/A", "Haricot Adzuki, S/O"), "6970")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Broad, N/A", "Gourgane, S/O"), "6972")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Green, N/A", "Haricot vert, S/O"), "6974")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Jacob, N/A", "Haricot Jacob, S/O"), "6976")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Lima, N/A", "Haricot de Lima, S/O"), "6978")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Mung, N/A", "Haricot mungo, S/O"), "6980")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Snap, N/A", "Haricot mange-tout, S/O"), "6982")) 'Table 11
        ' 6983 uses "Fresh" in place of "N/A" and sits beside the plain snap-bean code 6982. It is
        ' a separate entry, not a replacement.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Snap, Fresh", "Haricot mange-tout, frais"), "6983")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Soldier, N/A", "Haricot soldat, S/O"), "6984")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Wax, N/A", "Haricots jaunes, S/O"), "6986")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Seabuckthorn, Leaves, N/A", "Argousier, feuille, S/O"), "6988")) 'Table 11
        ' This potato block runs 6990, 6991, 6992, 6994, 6996. The seed-potato grades further
        ' down, from 7200, are separate entries from 6992 "Potatoes, Seed".
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Processing, N/A", "Pomme de terre, de transformation, S/O"), "6990")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Organic, N/A", "Pomme de terre, biologique, S/O"), "6991")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Seed, N/A", "Pomme de terre (semences), S/O"), "6992")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Sweet, N/A", "Patate, sucree, S/O"), "6994")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Table, N/A", "Pomme de terre (table), S/O"), "6996")) 'Table 11
        ' The vegetable group runs from 6998 up to 7099. It mostly steps by two, with odd codes
        ' used for the organic and other added variants.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Asparagus, N/A", "Asperge, S/O"), "6998")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beets, N/A", "Bettrave, S/O"), "7000")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Bok Choi, N/A", "Pak-choi, S/O"), "7002")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Broccoflower, N/A", "Brocofleur, S/O"), "7004")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Broccoli, N/A", "Brocoli, S/O"), "7006")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Brussel Sprouts, N/A", "Chou de Bruxelles, S/O"), "7008")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cabbage, N/A", "Chou, S/O"), "7010")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cabbage, Chinese, N/A", "Pe-tsai, S/O"), "7012")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Carrots, N/A", "Carotte, S/O"), "7014")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Carrots, Organic, N/A", "Carotte, biologique, S/O"), "7015")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cauliflower, N/A", "Chou-fleur, S/O"), "7016")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Celery, N/A", "Celeri, S/O"), "7018")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Collards, N/A", "Chou rosette, S/O"), "7020")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Corn, Sweet, N/A", "Mais sucre, S/O"), "7022")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cucumbers, N/A", "Concombre, S/O"), "7024")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cucumbers, English, N/A", "Concombre, anglais, S/O"), "7026")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cucumbers, Greenhouse, N/A", "Concombre, de serre, S/O"), "7028")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Egg Plant, N/A", "Aubergine, S/O"), "7030")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Endive, N/A", "Endive, S/O"), "7032")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fiddle Heads, N/A", "Fougere-de-terre, S/O"), "7034")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Edible Flowers, N/A", "Fleurs comestibles, S/O"), "7035")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Garlic, N/A", "Ail, S/O"), "7036")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Garlic, Organic", "Ail, biologique"), "7037")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Gherkins, N/A", "Concombre des Antilles, S/O"), "7038")) 'Table 11
        ' Hazelnuts at 7039 sit among the vegetables because the list is kept in code order
        ' whatever the kind of crop. Do not count on items of one kind being next to each other.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Hazelnuts, N/A", "Noisette, S/O"), "7039")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Horseradish, Condiment, N/A", "Raifort (condiment), S/O"), "7040")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Horseradish, Enzyme, N/A", "Raifort, enzyme, S/O"), "7042")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Kohlrabi, N/A", "Chou-rave, S/O"), "7044")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Leeks, N/A", "Poireau, S/O"), "7046")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Leeks, Organic", "Poireau, biologique"), "7047")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, N/A", "Laitue, S/O"), "7048")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, Organic", "Laitue, biologique"), "7049")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, Greenhouse, N/A", "Laitue, de serre, S/O"), "7050")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, Romaine, N/A", "Laitue romaine, S/O"), "7052")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Melons, N/A", "Melon, S/O"), "7054")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Onions, N/A", "Oignon, S/O"), "7056")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Onions, Organic", "Oignon, biologique"), "7057")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Parsnips, N/A", "Panais, S/O"), "7058")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peas, Green, Fresh, N/A", "Pois, vert, frais, S/O"), "7060")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peas, Sweet, N/A", "Pois de senteur, S/O"), "7062")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peppers, Green, N/A", "Poivron (vert), S/O"), "7064")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peppers, Greenhouse, N/A", "Poivron, de serre, S/O"), "7066")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Pumpkin, N/A", "Citrouille, S/O"), "7068")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Gourds, N/A", "Gourde, S/O"), "7069")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Radish, N/A", "Radis, S/O"), "7070")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rhubarb, N/A", "Rhubarbe, S/O"), "7072")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rhubarb Plants, N/A", "Rhubarbe, plant, S/O"), "7073")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rutabagas, N/A", "Rutabaga, S/O"), "7074")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Salsify, N/A", "Salsifis, S/O"), "7076")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Scorzonera, N/A", "Scorsonere, S/O"), "7078")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Shallots, N/A", "Echalote, S/O"), "7080")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Spinach, N/A", "Epinard, S/O"), "7082")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Spinach, Organic", "Epinard, biologique"), "7083")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Squash, N/A", "Courge, S/O"), "7084")) 'Table 11
        ' This list has an organic Swiss chard entry at 7087 but no plain Swiss chard entry. Kale
        ' at 7099 is the same, appearing only in its organic form.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Swiss Chard, Organic", "Bette a carde, biologique"), "7087")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tomatoes, N/A", "Tomate, S/O"), "7088")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tomatoes, Cherry, Greenhouse, N/A", "Tomate-cerise, S/O"), "7090")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tomatoes, Greenhouse, N/A", "Tomate, de serre, S/O"), "7092")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Turnips, N/A", "Navet, S/O"), "7094")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Watermelon, N/A", "Melon d'eau, S/O"), "7096")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Zucchini, N/A", "Zucchini, S/O"), "7098")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Kale, Organic", "Chou frisé, biologique"), "7099")) 'Table 11
        ' Nursery stock starts at 7101. For these entries the container size and whether the stock
        ' is grown indoors or in the field/container are written into the description, and each
        ' combination has its own code.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Plants, Potted, N/A", "Plantes en pot, S/O"), "7101")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, Plugs/Liners, N/O", "Vivaces, mottes/plants repiqués, S/O"), "7102")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, 4 inch, N/O", "Vivaces, 4 po, S/O"), "7104")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, 1 gallon, Indoor, N/O", "Vivaces, 1 gallon, intérieur, S/O"), "7106")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, 2 gallon, Indoor, N/O", "Vivaces, 2 gallons, intérieur, S/O"), "7108")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, 1 gallon, Field/Container, N/O", "Vivaces, 1 gallon, plein champ/conteneur, S/O"), "7110")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, 2 gallon, Field/Container, N/O", "Vivaces, 2 gallons, plein champ/conteneur, S/O"), "7112")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, Plugs/Liners, N/O", "Arbres et arbustes, mottes/plants repiqués, S/O"), "7114")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, 4 inch, N/O", "Arbres et arbustes, 4 po, S/O"), "7116")) 'Table 11
        ' 7117 "Ball and Burlap" comes between the 4 inch entry at 7116 and the 1 gallon entry at
        ' 7118, again following code order. The caliper stock at 7129 is placed the same way after
        ' 7128.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, Ball and Burlap, Field Stock, N/O", "Arbre et arbuste, motte et jute, de champ, S/O"), "7117")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, 1 gallon, Indoor, N/O", "Arbres et arbustes, 1 gallon, intérieur, S/O"), "7118")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, 2 gallon, Indoor, N/O", "Arbres et arbustes, 2 gallons, intérieur, S/O"), "7120")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, 5 gallon, Indoor, N/O", "Arbres et arbustes, 5 gallons, intérieur, S/O"), "7122")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, 1 gallon, Field/Container, N/O", "Arbres et arbustes, 1 gallon, plein champ/conteneur, S/O"), "7124")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, 2 gallon, Field/Container, N/O", "Arbres et arbustes, 2 gallons, plein champ/conteneur, S/O"), "7126")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, 5 gallon, Field/Container, N/O", "Arbres et arbustes, 5 gallons, plein champ/conteneur, S/O"), "7128")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees and Shrubs, Caliper, Field Stock, N/O", "Arbre et arbuste, calibre, de champ, S/O"), "7129")) 'Table 11
        ' 7130 closes the nursery range before the jump to the seed-potato grades at 7200.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Perennials, Potted, Indoor, N/A", "Vivace, en pot, intérieur, S/O"), "7130")) 'Table 11
        ' The seed-potato grades take 7200, 7202, 7204 and 7206, stepping by two. They are
        ' appended in that order, so they stay the highest codes and the last entries in the list.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Mini-tuber, N/A", "Pommes de terre, minitubercules, S/O"), "7200")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Pre-elite, N/A", "Pommes de terre, Pré-élite, S/O"), "7202")) 'Table 11
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Elite 1, N/A", "Pommes de terre, Élite 1, S/O"), "7204")) 'Table 11
        ' This is the final Add, so after the call the list has grown by exactly 186 entries. A
        ' caller that needs a different order has to sort the list itself, because this method
        ' only appends.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Elite 2, N/A", "Pommes de terre, Élite 2, S/O"), "7206")) 'Table 11

    End Sub


#End Region

End Class
End Namespace
