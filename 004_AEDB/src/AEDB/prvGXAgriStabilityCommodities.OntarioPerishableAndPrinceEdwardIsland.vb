' Fills a list supplied by the caller with fixed entries of clsGXAgriStabilityCommodities, one
' public shared method per kind of list. Each method only appends to the list it is given: it
' never clears it, reads it or checks it for duplicates. The caller therefore owns the list and
' decides whether it starts empty, and calling a method twice adds every entry twice. Every entry
' is built from an integer passed first (4, 1 or 2 depending on the method), the result of
' Translate applied to an English label and a French label, and on some entries a third string.
' The methods share no state and need no call order, and entries land in the list exactly in the
' order written here.
Namespace AEDB
    Partial Class prvGXAgriStabilityCommodities

        ''' <summary>
        ''' Appends this method's entries to lst, passing 4 as the first constructor argument for
        ''' every one of them. Any items already in lst stay in front of the new ones. If lst is
        ''' Nothing, the first lst.Add call raises a NullReferenceException and nothing is added.
        ''' The method holds no state of its own, so each call builds fresh
        ''' clsGXAgriStabilityCommodities objects and pushes them in the fixed order below. A caller
        ''' who needs the list without repeats must start from an empty list or call the method only
        ''' once.
        ''' </summary>
        Public Shared Sub LoadOntarioPerishable(ByVal lst As List(Of clsGXAgriStabilityCommodities))
            ' Each entry passes Translate two strings, English first and French second, and stores
            ' whatever Translate returns as the entry's text. Labels follow the pattern "Item,
            ' Qualifier", and the English "N/A" is paired with the French "S/O". For example,
            ' "Apples, Fresh" and "Apples, Processed" are two separate entries that share the word
            ' Apples but differ in their qualifier.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Apples, Fresh", "Pommes, frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Apples, Processed", "Pommes, traité")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Apricots, N/A", "Abricot, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Artichokes - field fresh, N/A", "Artichaut / Topinambour (frais), S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Asparagus - field fresh, N/A", "Asperge (fraîche), S/O")))

            ' Blank lines split the calls into groups for reading only; they do not change the
            ' list. Within the method, the entries run in roughly alphabetical order by English
            ' label, so the list reaches the caller in that order unless the caller sorts it.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Basil, N/A", "Basilic, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans (faba), N/A", "Féverole, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Adzuki, N/A", "Haricot Adzuki, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Broad, N/A", "Gourgane, S/O")))
            ' Several bean entries share a leading crop name and differ only in their qualifier,
            ' such as "Field processing" against "Field fresh". Each call adds its own item, so
            ' Snap beans, for instance, give two list entries rather than one.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Green, Field processing", "Haricot vert, Traitement préliminaire")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Jacob, N/A", "Haricots Jacob, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Lima, N/A", "Haricot de Lima, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Mung, N/A", "Haricots mungos, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Snap, Field fresh", "Haricot mange-tout, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Snap, Field processing", "Haricot mange-tout, Traitement préliminaire")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Soldier, Field processing", "Haricot soldat, Traitement préliminaire")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Wax, Field fresh", "Haricots jaunes, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beans, Wax, Field processing", "Haricots jaunes, Traitement préliminaire")))

            ' "Bedding Plants" sits between the bean and beet groups because the entries are
            ' ordered by the full English label, and "Bed" sorts after "Bea" and before "Bee".
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Bedding Plants, N/A", "Plantes a massif, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beets, Field Fresh", "Bettrave, Fraîche")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Beets, Field Processing", "Bettrave, Traitement préliminaire")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Black/red currants, N/A", "Groseilles (noires et rouges), S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Blackberries, N/A", "Mure, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Blueberries, N/A", "Bleuets, S/O")))

            ' "Borage, Herb" and "Borage, N/A" below are both added, so the same plant appears
            ' twice with different qualifiers. The same happens with Broccoli and Brussels
            ' Sprouts, where a "Field Fresh" entry and an "N/A" entry both exist.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Bok Choi, Field fresh", "Pak-choi, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Borage, Herb", "Bourrache, Herbe")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Borage, N/A", "Bourrache, S/O")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Broccoflower, Field fresh", "Brocofleur, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Broccoli, Field Fresh", "Brocoli, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Broccoli, N/A", "Brocoli, S/O")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Brussels Sprouts, Field Fresh", "Chou de Bruxelles, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Brussels Sprouts, N/A", "Chou de Bruxelles, S/O")))

            ' Cabbage gets five entries, each with its own French qualifier. "Coleslaw", for
            ' example, becomes "Pour salade seulement", so the French text is not a word-for-word
            ' copy of the English.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cabbage, Chinese", "Chou, Chinois")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cabbage, Coleslaw", "Chou, Pour salade seulement")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cabbage, Field Fresh", "Chou, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cabbage, Field processing", "Chou, Traitement préliminaire")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cabbage, Regular", "Chou, régulier")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cantaloupes, Field Fresh", "Cantaloup, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Carrots, Field Fresh", "Carotte, Fraîche")))
            ' "Carrots, Field Processing - Baby" comes before plain "Carrots, Field Processing".
            ' The order here follows the written lines, not a strict string sort, because the
            ' longer label would sort after the shorter one.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Carrots, Field Processing - Baby", "Carotte, Naine - Traitement préliminaire")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Carrots, Field Processing", "Carotte, Traitement préliminaire")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cauliflower, Field Fresh", "Chou-fleur, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cauliflower, Field Processing", "Chou-fleur, Traitement préliminaire")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cauliflower, N/A", "Chou-fleur, S/O")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Celery, Field Fresh", "Celeri, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Celery, N/A", "Celeri, S/O")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cherries, Sour, N/A", "Cerise (sure), S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cherries, Sweet, N/A", "Cerise (douce), S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Chinese vegetables, Field fresh", "Légumes chinois, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Chives, N/A", "Ciboulette, S/O")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cilantro, N/A", "Persil chinois, S/O")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Collards, Field Fresh", "Chou rosette, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Comfrey, N/A", "Grande consoude, S/O")))

            ' The two sweet corn entries separate fresh from processing in their qualifier alone;
            ' their French labels keep the same split with "frais" and "traitement".
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Corn, Sweet, Fresh", "Mais sucre, frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Corn, Sweet, Processing", "Mais sucre, traitement")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cranberries, N/A", "Canneberge, S/O")))

            ' The word "(English)" in this label is part of the item's text and appears in French
            ' as "(Anglais)". It does not mark the language of the string, and Translate still
            ' receives the usual English and French pair.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cucumbers, Field, Fresh (English)", "Concombre, Champ, Frais (Anglais)")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cucumbers, Field, Fresh", "Concombre, Champ, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cucumbers, Field, Processing", "Concombre, Champ, Traitement")))
            ' The French label for greenhouse cucumbers is just "Concombre, S/O", while the
            ' English keeps "Greenhouse". The two languages therefore do not always carry the same
            ' qualifiers, and the French text alone cannot be mapped back to a single English
            ' label by its words.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Cucumbers, Greenhouse, N/A", "Concombre, S/O")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Dill, N/A", "Aneth, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Egg Plant, Field Fresh", "Aubergine, Fraîche")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Elderberries (tame), N/A", "Baies de sureau cultivées, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Endive, Field Fresh", "Endive, Fraîche")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Evening Primrose, N/A", "Primevere, S/O")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Fennel, N/A", "Fenouil, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Fenugreek, N/A", "Fenugrec, S/O")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Fiddle Heads, Field Fresh", "Fougere-de-terre, Fraîche")))
            ' Not every entry here is a fresh crop. Fish meal, flowers, fruit juice and non-edible
            ' produce are added through the same constructor with the same first argument 4.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Fish meal, N/A", "Farine de poisson, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Flowers (edible), Field fresh", "Fleurs comestibles, Fraîche")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Flowers and ornamental foliage, N/A", "Fleurs et plantes ornementales, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Fresh Herbs, N/A", "Fines herbes fraîches, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Fruit juice (except apple), N/A", "Jus de fruit (sauf de pomme), S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Fruits and vegetables (non-edible), N/A", "Fruits et légumes (non comestibles), S/O")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Garlic, N/A", "Ail, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Gherkins, Field processing", "Cornichon à mariner, Traitement préliminaire")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Ginseng, N/A", "Ginseng, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Gooseberries, N/A", "Groseille, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Grapefruit, N/A", "Pamplemousse, S/O")))
            ' Grapes get three entries: Labrusca, N/A and Vinifera. Each is a distinct item in the
            ' list.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Grapes, Labrusca", "Raisin, Labrusca")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Grapes, N/A", "Raisin, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Grapes, Vinifera", "Raisin, Vinifera")))
            ' "Green and Wax Beans, N/A" is added as its own entry, separate from the individual
            ' green and wax bean entries above. The list can therefore hold both a combined label
            ' and the specific ones.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Green and Wax Beans, N/A", "Haricots verts ou jaunes, S/O")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Herbs (medicinal), N/A", "Herbes (médicinales), S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Horseradish, Field fresh", "Raifort, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Kenaf, N/A", "Kenaf, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Kiwi Fruit, N/A", "Kiwi, S/O")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Kohlrabi, Field fresh", "Chou-rave, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Leeks, Field fresh", "Poireau, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lemons, N/A", "Citron, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lettuce, Field Fresh", "Laitue, Fraîche")))
            ' Lettuce gets six entries, from "Field Fresh" to "Romaine". The French "Greenhouse"
            ' qualifier repeats the noun as "Laitue de serre".
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lettuce, Greenhouse", "Laitue, Laitue de serre")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lettuce, Head", "Laitue, Tête")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lettuce, Leaf", "Laitue, Feuille")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Lettuce, Romaine", "Laitue, Romaine")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Loganberries, N/A", "Mure de Logan, S/O")))

            ' The French label here uses a typographic apostrophe in "l’érable", while "Melon
            ' d'eau" further down uses a plain one. Any code that compares these strings exactly
            ' has to use the same character.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Maple products, N/A", "Produits de l’érable, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Marjoram, N/A", "Marjolaine, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Melons, Field fresh", "Melon, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Mint, N/A", "Menthe, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Monarada, N/A", "Monarada, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Mushrooms (including spawn), N/A", "Champignons (y compris le blanc), S/O")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Nectarines, N/A", "Nectarine, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Nuts, N/A", "Noix, S/O")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Okra, Field processing", "Okra, Traitement préliminaire")))
            ' Onions are split into seven entries by variety and form: sets, Spanish, yellow
            ' seeded, dry, field fresh and green. The "Green" entry notes that it includes
            ' shallots, yet a separate "Shallots, Field Fresh" entry is still added further down.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Onions (sets), Field fresh", "Oignon repiqué, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Onions (Spanish), Field fresh", "Oignon espagnol, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Onions (yellow seeded), Field fresh", "Oignon (jaune de semence), Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Onions, Dry", "Oignon, sec")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Onions, Field Fresh", "Oignon, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Onions, Green (includes Shallots)", "Oignon, verts (inclus échalotte)")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Oranges, N/A", "Orange, S/O")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Parsley, N/A", "Persil, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Parsnips, Field fresh", "Panais, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Peaches, N/A", "Peche, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Pears, N/A", "Poire, S/O")))
            ' The peas entries mix field peas, with the qualifiers "Feed" and "Seed", and green
            ' peas, with processing and fresh. The French text uses "sec" for the field ones, so
            ' the English and French qualifiers differ in wording.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Peas - field, Feed", "Pois - sec, Aliments pour animaux")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Peas - field, Seed", "Pois - sec, Semences")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Peas, Green, Green - Processing", "Pois, vert, Verts - Traitement")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Peas, Green, Sweet - Fresh", "Pois, vert, Frais")))

            ' Peppers get six entries, each built the same way. The groups are kept apart only by
            ' their qualifier text: "Field Processing", "Green", "Greenhouse", "N/A", "Red" and
            ' "Sweet".
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Peppers, Field Processing", "Poivron, Traitement préliminaire")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Peppers, Green", "Poivron, Vert")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Peppers, Greenhouse", "Poivron, Poivron de serre")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Peppers, N/A", "Poivron, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Peppers, Red", "Poivron, Rouge")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Peppers, Sweet", "Poivron, Doux")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Plums, N/A", "Prune, S/O")))
            ' Seed potatoes carry a second qualifier after "Seed" ("Feed", "N/A" or "Potato
            ' Chips"), so the label has three comma-separated parts. The French renders this as
            ' "Pomme de terre (semences)" followed by one qualifier.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Potatoes, Seed, Feed", "Pomme de terre (semences), Aliments pour animaux")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Potatoes, Seed, N/A", "Pomme de terre (semences), S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Potatoes, Seed, Potato Chips", "Pomme de terre (semences), Pour croustilles")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Potatoes, Sweet, Field Fresh", "Patate, sucree, Fraîches")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Pumpkin, Field Fresh", "Citrouille, Fraîche")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Pumpkin, Field processing", "Citrouille, Traitement préliminaire")))
            ' "Radish, Field Fresh" and "Radishes, N/A" use different English spellings of the
            ' crop but share "Radis" in French. They are still added as two entries.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Radish, Field Fresh", "Radis, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Radishes, N/A", "Radis, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Raspberries, N/A", "Framboise, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Rhubarb, Field Fresh", "Rhubarbe, Fraîche")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Rice (wild), N/A", "Riz sauvage, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Rocket, Field Fresh", "Roquette, Fraîche")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Rosemary, N/A", "Romarin, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Rutabagas, N/A", "Rutabaga, S/O")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Sage, N/A", "Sauge, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Salsify, N/A", "Salsifis, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Saskatoon Berries, N/A", "Saskatoon, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Scorzonera, N/A", "Scorsonere, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Shallots, Field Fresh", "Echalote, Fraîche")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Shrubs, N/A", "Arbustes, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Spinach, Field Fresh", "Epinard, Frais")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Squash, Field Fresh", "Courges,  Fraîche")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Squash, Field Processing", "Courges, Traitement préliminaire")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Stevia, N/A", "Stevia, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Strawberries, N/A", "Fraise, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Summer Savory, N/A", "Sarriette, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Swiss Chard, Field Fresh", "Bette a carde, Fraîche")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Tarragon, N/A", "Estragon, S/O")))
            ' Tomatoes get five entries. The three-part labels start with "Tomatoes, Field" even
            ' for the greenhouse ones, and the separate "Tomatoes, Greenhouse, N/A" has the short
            ' French label "Tomates, S/O".
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Tomatoes, Field, Field processing", "Tomate, champ, Traitement préliminaire")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Tomatoes, Field, Fresh", "Tomate, champ, Fraîches")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Tomatoes, Field, Greenhouse - Cherry", "Tomate, champ, Tomates cerises de serre")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Tomatoes, Field, Greenhouse", "Tomate, champ, Tomates de serre")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Tomatoes, Greenhouse, N/A", "Tomates, S/O")))
            ' Trees and shrubs are added to this same perishable list with first argument 4,
            ' alongside the vegetables, fruit and herbs.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Trees, Cultivated Christmas, N/A", "Arbres (de Noel cultives), S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Trees, Fruit and ornamental, N/A", "Arbres (Fruitiers et ornementaux), S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Turnips, Field Fresh", "Navet, Frais")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Vegetable Marrow, Field Fresh", "Courge à la moelle, Fraîche")))

            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Water Cress, N/A", "Cresson, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Watermelon, Field Fresh", "Melon d'eau, Fraîches")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Weeds (Edible), N/A", "Mauvaises herbes (comestibles), S/O")))
            ' The wine entry excludes apple in both languages ("sauf cidre" in French), matching
            ' the fruit juice entry, which also excludes apple.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Wine (except apple), N/A", "Vin (sauf cidre), S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Witloof Chicory, Field Fresh", "Chicorée de Bruxelles, Fraîche")))
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Zucchini, Field Fresh", "Zucchini, Fraîche")))

            ' This is the only entry in the method that passes a third constructor argument,
            ' "7037"; every other entry uses the two-argument form. It is added last, after
            ' Zucchini, so it breaks the alphabetical run. It is also a separate item from
            ' "Garlic, N/A", so the list holds two garlic entries.
            lst.Add(New clsGXAgriStabilityCommodities(4, Translate("Garlic, Organic", "Ail, biologique"), "7037"))

        End Sub

        ''' <summary>
        ''' Appends this method's entries to lst, passing 1 as the first argument for every one of
        ''' them and never a third string. The append-only rules of the first method apply here too:
        ''' existing items are kept, repeated calls add duplicates, and a Nothing list fails on the
        ''' first Add.
        ''' </summary>
        Public Shared Sub LoadPrinceEdwardIslandCrops(ByVal lst As List(Of clsGXAgriStabilityCommodities))
            ' Barley, corn, hay, mixed grain, oats and silage each get one or more entries. Hay
            ' has "N/A", "Round Bales" and "Square Bales" variants, each added as a separate item.
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, Extruded", "Orge, Expulsé")))
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, N/A", "Orge, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Corn, N/A", "Mais, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Hay, N/A", "Foin, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Hay, Round Bales", "Foin, Balles Rondes")))
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Hay, Square Bales", "Foin, balles carrées")))
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mixed Grain, N/A", "Grain melange, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Oats, N/A", "Avoine, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Silage, N/A", "Ensilage, S/O")))
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Silage, Round Bales", "Ensilage, Balles Rondes")))
            ' Soybeans get four entries by form: extruded, meal, raw and roasted. The French
            ' labels translate each qualifier in its own way ("Expulsé", "repas", "cru", "Rôti").
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Soybeans, Extruded", "Soja, Expulsé")))
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Soybeans, Meal", "Soja, repas")))
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Soybeans, Raw", "Soja, cru")))
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Soybeans, Roasted", "Soja, Rôti")))

            ' Straw has only round and square bale entries, with no "N/A" entry, unlike hay and
            ' silage. "Wheat, Feed" then ends the list as its last item.
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Straw, Round Bales", "Paille, Balles Rondes")))
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Straw, Square Bales", "Paille, balles carrées")))
            lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, Feed", "Blé, fourrager")))
        End Sub

        ''' <summary>
        ''' Appends this method's entries to lst, passing 2 as the first argument, and every entry
        ''' here also passes a third string. The append-only rules still apply: existing items stay
        ''' in place, repeated calls add duplicates, and a Nothing list fails on the first Add.
        ''' </summary>
        Public Shared Sub LoadPrinceEdwardIslandInputs(ByVal lst As List(Of clsGXAgriStabilityCommodities))

            ' The first five entries each carry a different third string. Each value is stored on
            ' its entry exactly as written.
            lst.Add(New clsGXAgriStabilityCommodities(2, Translate("Twine and Fencing Supplies, N/A", "La ficelle et Fencing Fournissent, S/O"), "9661"))
            lst.Add(New clsGXAgriStabilityCommodities(2, Translate("Fertilizer and Lime, N/A", "Engrais et chaux, S/O"), "9662"))
            lst.Add(New clsGXAgriStabilityCommodities(2, Translate("Chemicals, N/A", "Produits chimiques, S/O"), "9663"))
            lst.Add(New clsGXAgriStabilityCommodities(2, Translate("Veterinary Supplies, N/A", "Provisions vétérinaires, S/O"), "9713"))
            lst.Add(New clsGXAgriStabilityCommodities(2, Translate("Minerals and Salts, N/A", "Minéraux et sel, S/O"), "9714"))
            ' Diesel, Gasoline, and Oil and Lubricants all pass the same third string "9764". That
            ' value alone does not tell these three entries apart; only their labels differ.
            lst.Add(New clsGXAgriStabilityCommodities(2, Translate("Diesel, N/A", "Diesel, S/O"), "9764"))
            lst.Add(New clsGXAgriStabilityCommodities(2, Translate("Gasoline, N/A", "Essence, S/O"), "9764"))
            lst.Add(New clsGXAgriStabilityCommodities(2, Translate("Oil and Lubricants, N/A", "Huiler de le et les Lubrifiants, S/O"), "9764"))

        End Sub

    End Class
End Namespace
