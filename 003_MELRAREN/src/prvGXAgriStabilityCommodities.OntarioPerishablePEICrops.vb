Partial Friend Class prvGXAgriStabilityCommodities

    ''' <summary>
    ''' Appends the perishable commodities to lst, 171 entries, each with category 4. lst must
    ''' already exist; if it is Nothing, the first Add fails. The list is not cleared first, so
    ''' calling this twice on the same list adds every entry twice. Entries are added in the
    ''' order written, and nothing here sorts them.
    ''' </summary>
    Public Shared Sub LoadOntarioPerishable(ByVal lst As List(Of clsGXAgriStabilityCommodities))
        ' Each English name reads "Commodity, Variant", and the French text follows the same
        ' pattern. Some names put an extra qualifier between the two, as in "Beans, Snap,
        ' Field fresh". "N/A" (French "S/O") takes the variant slot when there is none.
        ' Translate runs once per entry while this method runs, so each entry holds the text
        ' it returned at load time. Changing the language afterwards does not alter entries
        ' already in the list.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Apples, Fresh", "Pommes, frais"), ""))
        ' The arguments are evaluated left to right: Translate runs first, then the constructor,
        ' then Add. If any step throws partway through the method, the entries already appended
        ' stay in lst, because nothing here removes them on failure.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Apples, Processed", "Pommes, traité"), ""))
        ' The category 4 is a literal repeated on every line of this method, not a shared
        ' constant. Moving these commodities to another category means editing each Add.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Apricots, N/A", "Abricot, S/O"), ""))
        ' The qualifier is joined with a hyphen inside the commodity part, not set off by a comma.
        ' Splitting "Artichokes - field fresh, N/A" at its comma gives "Artichokes - field fresh"
        ' and "N/A", so the field-fresh wording lands in the commodity part and the variant is
        ' still N/A.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Artichokes - field fresh, N/A", "Artichaut / Topinambour (frais), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Asparagus - field fresh, N/A", "Asperge (fraîche), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Basil, N/A", "Basilic, S/O"), ""))
        ' Parenthesised qualifiers stay inside the commodity part. The French "Féverole" has no
        ' matching parenthesis, so the two languages do not line up word for word and one cannot
        ' be rebuilt from the other.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans (faba), N/A", "Féverole, S/O"), ""))
        ' The English text has three comma-separated parts but the French has two. Split at the
        ' last comma, the English gives "Beans, Adzuki" and "N/A" while the French gives "Haricot
        ' Adzuki" and "S/O". Split at the first comma, the English variant becomes "Adzuki, N/A".
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Adzuki, N/A", "Haricot Adzuki, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Broad, N/A", "Gourgane, S/O"), ""))
        ' The fresh and processing forms of one crop are separate entries. For example,
        ' "Beans, Snap" appears once as Field fresh and once as Field processing, so each is
        ' its own choice in a selection list.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Green, Field processing", "Haricot vert, Traitement préliminaire"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Jacob, N/A", "Haricots Jacob, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Lima, N/A", "Haricot de Lima, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Mung, N/A", "Haricots mungos, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Snap, Field fresh", "Haricot mange-tout, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Snap, Field processing", "Haricot mange-tout, Traitement préliminaire"), ""))
        ' Soldier beans have only a processing entry, with no fresh or N/A entry, so this list
        ' offers only the processing choice for them.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Soldier, Field processing", "Haricot soldat, Traitement préliminaire"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Wax, Field fresh", "Haricots jaunes, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beans, Wax, Field processing", "Haricots jaunes, Traitement préliminaire"), ""))
        ' Non-food items such as bedding plants share category 4 with the fruit and vegetables.
        ' Nothing in the entry marks them apart except the name.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Bedding Plants, N/A", "Plantes a massif, S/O"), ""))
        ' Capitalization of the variant varies between entries: "Field Fresh" here and "Field
        ' fresh" for Bok Choi below. A case-sensitive comparison of variant text treats them as
        ' different strings.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beets, Field Fresh", "Bettrave, Fraîche"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Beets, Field Processing", "Bettrave, Traitement préliminaire"), ""))
        ' The slash belongs to the name and is not a separator, so "Black/red currants" is one
        ' commodity part before the comma.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Black/red currants, N/A", "Groseilles (noires et rouges), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blackberries, N/A", "Mure, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Blueberries, N/A", "Bleuets, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Bok Choi, Field fresh", "Pak-choi, Frais"), ""))
        ' Borage has two entries, "Herb" and "N/A". Here Herb is a variant, although other herbs
        ' such as Basil carry only N/A.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Borage, Herb", "Bourrache, Herbe"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Borage, N/A", "Bourrache, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Broccoflower, Field fresh", "Brocofleur, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Broccoli, Field Fresh", "Brocoli, Frais"), ""))
        ' A crop can have both a specific variant and an "N/A" entry, as "Broccoli, Field
        ' Fresh" and "Broccoli, N/A" do. Both stay in the list as distinct entries.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Broccoli, N/A", "Brocoli, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Brussels Sprouts, Field Fresh", "Chou de Bruxelles, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Brussels Sprouts, N/A", "Chou de Bruxelles, S/O"), ""))
        ' Cabbage has five variants and none of them is N/A. The variants mix kind (Chinese,
        ' Regular) with use (Coleslaw, Field processing), so the variant slot does not hold one
        ' kind of distinction.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cabbage, Chinese", "Chou, Chinois"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cabbage, Coleslaw", "Chou, Pour salade seulement"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cabbage, Field Fresh", "Chou, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cabbage, Field processing", "Chou, Traitement préliminaire"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cabbage, Regular", "Chou, régulier"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cantaloupes, Field Fresh", "Cantaloup, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Carrots, Field Fresh", "Carotte, Fraîche"), ""))
        ' This entry is added before "Carrots, Field Processing" even though that name is a prefix
        ' of this one. An ordinal sort puts the shorter name first, so sorting the list would swap
        ' these two. The same happens with the Cucumbers and greenhouse Tomatoes pairs below.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Carrots, Field Processing - Baby", "Carotte, Naine - Traitement préliminaire"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Carrots, Field Processing", "Carotte, Traitement préliminaire"), ""))
        ' Cauliflower has three entries: fresh, processing and N/A. All three are distinct
        ' choices, the same as the broccoli pair.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cauliflower, Field Fresh", "Chou-fleur, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cauliflower, Field Processing", "Chou-fleur, Traitement préliminaire"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cauliflower, N/A", "Chou-fleur, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Celery, Field Fresh", "Celeri, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Celery, N/A", "Celeri, S/O"), ""))
        ' Sour and sweet cherries are separate entries, each with three English parts. The French
        ' puts the kind in parentheses instead, as "Cerise (sure)".
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cherries, Sour, N/A", "Cerise (sure), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cherries, Sweet, N/A", "Cerise (douce), S/O"), ""))
        ' "Chinese vegetables" is a group entry, while Bok Choi and Chinese cabbage have entries
        ' of their own. Nothing in the list ties the group to its members.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Chinese vegetables, Field fresh", "Légumes chinois, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Chives, N/A", "Ciboulette, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cilantro, N/A", "Persil chinois, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Collards, Field Fresh", "Chou rosette, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Comfrey, N/A", "Grande consoude, S/O"), ""))
        ' Sweet corn uses "Fresh" and "Processing" without the word "Field", unlike most entries
        ' here, so a text search for "Field" misses both.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Corn, Sweet, Fresh", "Mais sucre, frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Corn, Sweet, Processing", "Mais sucre, traitement"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cranberries, N/A", "Canneberge, S/O"), ""))
        ' "(English)" is part of the commodity name, not a language marker. Translate picks
        ' between the two strings as a whole and leaves this text alone.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cucumbers, Field, Fresh (English)", "Concombre, Champ, Frais (Anglais)"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cucumbers, Field, Fresh", "Concombre, Champ, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cucumbers, Field, Processing", "Concombre, Champ, Traitement"), ""))
        ' The English text has three parts and the French two, so the parts cannot be matched by
        ' position across languages for this entry.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Cucumbers, Greenhouse, N/A", "Concombre, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Dill, N/A", "Aneth, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Egg Plant, Field Fresh", "Aubergine, Fraîche"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Elderberries (tame), N/A", "Baies de sureau cultivées, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Endive, Field Fresh", "Endive, Fraîche"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Evening Primrose, N/A", "Primevere, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fennel, N/A", "Fenouil, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fenugreek, N/A", "Fenugrec, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fiddle Heads, Field Fresh", "Fougere-de-terre, Fraîche"), ""))
        ' Fish meal is not a crop, yet it is added with category 4 like the rest. The category
        ' alone does not separate plant products from others in this list.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fish meal, N/A", "Farine de poisson, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Flowers (edible), Field fresh", "Fleurs comestibles, Fraîche"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Flowers and ornamental foliage, N/A", "Fleurs et plantes ornementales, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fresh Herbs, N/A", "Fines herbes fraîches, S/O"), ""))
        ' The exclusion in parentheses is part of the commodity name, and the comma after it still
        ' separates the N/A variant.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fruit juice (except apple), N/A", "Jus de fruit (sauf de pomme), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Fruits and vegetables (non-edible), N/A", "Fruits et légumes (non comestibles), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Garlic, N/A", "Ail, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Gherkins, Field processing", "Cornichon à mariner, Traitement préliminaire"), ""))
        ' The commodity word reads the same in both languages, so for this entry only the variant,
        ' N/A against S/O, shows which language was picked.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Ginseng, N/A", "Ginseng, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Gooseberries, N/A", "Groseille, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Grapefruit, N/A", "Pamplemousse, S/O"), ""))
        ' Grapes have two named varieties and an N/A entry. The N/A entry sits between them
        ' because the list follows English alphabetical order of the whole name.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Grapes, Labrusca", "Raisin, Labrusca"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Grapes, N/A", "Raisin, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Grapes, Vinifera", "Raisin, Vinifera"), ""))
        ' This combined entry exists alongside the separate "Beans, Green" and "Beans, Wax"
        ' entries above. Nothing merges or links them, so the same beans can be chosen through
        ' either.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Green and Wax Beans, N/A", "Haricots verts ou jaunes, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Herbs (medicinal), N/A", "Herbes (médicinales), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Horseradish, Field fresh", "Raifort, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Kenaf, N/A", "Kenaf, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Kiwi Fruit, N/A", "Kiwi, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Kohlrabi, Field fresh", "Chou-rave, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Leeks, Field fresh", "Poireau, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lemons, N/A", "Citron, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, Field Fresh", "Laitue, Fraîche"), ""))
        ' Greenhouse variants sit in this list next to the field ones under the same category
        ' 4. No separate category keeps them apart.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, Greenhouse", "Laitue, Laitue de serre"), ""))
        ' Lettuce has five variants and no N/A entry. Head, leaf and romaine share the one variant
        ' slot with field fresh and greenhouse.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, Head", "Laitue, Tête"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, Leaf", "Laitue, Feuille"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Lettuce, Romaine", "Laitue, Romaine"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Loganberries, N/A", "Mure de Logan, S/O"), ""))
        ' The French text uses a typographic apostrophe (’), while "Melon d'eau" below uses a
        ' straight one ('). Strings are kept exactly as written, so a search typed with one
        ' apostrophe does not match the other.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Maple products, N/A", "Produits de l’érable, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Marjoram, N/A", "Marjolaine, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Melons, Field fresh", "Melon, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Mint, N/A", "Menthe, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Monarada, N/A", "Monarada, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Mushrooms (including spawn), N/A", "Champignons (y compris le blanc), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Nectarines, N/A", "Nectarine, S/O"), ""))
        ' Nuts is a single entry covering every kind of nut, with no variant.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Nuts, N/A", "Noix, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Okra, Field processing", "Okra, Traitement préliminaire"), ""))
        ' Three onion kinds put their qualifier in parentheses in the commodity part, while
        ' "Onions, Dry" and "Onions, Field Fresh" use the variant slot. Both layouts occur for the
        ' same crop.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Onions (sets), Field fresh", "Oignon repiqué, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Onions (Spanish), Field fresh", "Oignon espagnol, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Onions (yellow seeded), Field fresh", "Oignon (jaune de semence), Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Onions, Dry", "Oignon, sec"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Onions, Field Fresh", "Oignon, Frais"), ""))
        ' The green onion entry says it includes shallots, yet "Shallots, Field Fresh" is also
        ' added further down. Both entries stay in the list.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Onions, Green (includes Shallots)", "Oignon, verts (inclus échalotte)"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Oranges, N/A", "Orange, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Parsley, N/A", "Persil, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Parsnips, Field fresh", "Panais, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peaches, N/A", "Peche, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Pears, N/A", "Poire, S/O"), ""))
        ' Field peas take a hyphen qualifier with a use, Feed or Seed, as the variant. They come
        ' before "Peas, Green" because a space sorts before a comma in ordinal order.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peas - field, Feed", "Pois - sec, Aliments pour animaux"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peas - field, Seed", "Pois - sec, Semences"), ""))
        ' Green peas put a hyphen inside the variant part, as "Green - Processing" and "Sweet -
        ' Fresh". The text after the last comma carries both the kind and the use.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peas, Green, Green - Processing", "Pois, vert, Verts - Traitement"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peas, Green, Sweet - Fresh", "Pois, vert, Frais"), ""))
        ' Peppers mix colour, growing method and use in one variant slot and keep an N/A entry
        ' among them. Six entries cover the one crop.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peppers, Field Processing", "Poivron, Traitement préliminaire"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peppers, Green", "Poivron, Vert"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peppers, Greenhouse", "Poivron, Poivron de serre"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peppers, N/A", "Poivron, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peppers, Red", "Poivron, Rouge"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Peppers, Sweet", "Poivron, Doux"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Plums, N/A", "Prune, S/O"), ""))
        ' Seed potatoes have three variants including N/A, with Feed and Potato Chips as uses.
        ' Only seed potatoes and sweet potatoes appear in this method.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Seed, Feed", "Pomme de terre (semences), Aliments pour animaux"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Seed, N/A", "Pomme de terre (semences), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Seed, Potato Chips", "Pomme de terre (semences), Pour croustilles"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Potatoes, Sweet, Field Fresh", "Patate, sucree, Fraîches"), ""))
        ' Pumpkin has a fresh and a processing entry and no N/A entry, so one of the two forms
        ' must be picked.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Pumpkin, Field Fresh", "Citrouille, Fraîche"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Pumpkin, Field processing", "Citrouille, Traitement préliminaire"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Radish, Field Fresh", "Radis, Frais"), ""))
        ' "Radish, Field Fresh" and "Radishes, N/A" differ in spelling as well as variant.
        ' Code that matches entries by name will treat them as unrelated.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Radishes, N/A", "Radis, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Raspberries, N/A", "Framboise, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rhubarb, Field Fresh", "Rhubarbe, Fraîche"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rice (wild), N/A", "Riz sauvage, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rocket, Field Fresh", "Roquette, Fraîche"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rosemary, N/A", "Romarin, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Rutabagas, N/A", "Rutabaga, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Sage, N/A", "Sauge, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Salsify, N/A", "Salsifis, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Saskatoon Berries, N/A", "Saskatoon, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Scorzonera, N/A", "Scorsonere, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Shallots, Field Fresh", "Echalote, Fraîche"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Shrubs, N/A", "Arbustes, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Spinach, Field Fresh", "Epinard, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Squash, Field Fresh", "Courges,  Fraîche"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Squash, Field Processing", "Courges, Traitement préliminaire"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Stevia, N/A", "Stevia, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Strawberries, N/A", "Fraise, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Summer Savory, N/A", "Sarriette, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Swiss Chard, Field Fresh", "Bette a carde, Fraîche"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tarragon, N/A", "Estragon, S/O"), ""))
        ' Field tomatoes have four variants, two of them greenhouse ones, and a separate
        ' "Tomatoes, Greenhouse, N/A" entry follows. The word Greenhouse therefore appears in the
        ' middle part of one entry and in the variant part of others.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tomatoes, Field, Field processing", "Tomate, champ, Traitement préliminaire"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tomatoes, Field, Fresh", "Tomate, champ, Fraîches"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tomatoes, Field, Greenhouse - Cherry", "Tomate, champ, Tomates cerises de serre"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tomatoes, Field, Greenhouse", "Tomate, champ, Tomates de serre"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Tomatoes, Greenhouse, N/A", "Tomates, S/O"), ""))
        ' Christmas trees and fruit or ornamental trees are two entries under the same commodity
        ' word "Trees", each with N/A as its variant.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees, Cultivated Christmas, N/A", "Arbres (de Noel cultives), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Trees, Fruit and ornamental, N/A", "Arbres (Fruitiers et ornementaux), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Turnips, Field Fresh", "Navet, Frais"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Vegetable Marrow, Field Fresh", "Courge à la moelle, Fraîche"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Water Cress, N/A", "Cresson, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Watermelon, Field Fresh", "Melon d'eau, Fraîches"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Weeds (Edible), N/A", "Mauvaises herbes (comestibles), S/O"), ""))
        ' The English exclusion reads "except apple" while the French reads "sauf cidre". Each
        ' language's text is stored as typed, so the two need not match word for word.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Wine (except apple), N/A", "Vin (sauf cidre), S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Witloof Chicory, Field Fresh", "Chicorée de Bruxelles, Fraîche"), ""))
        ' Zucchini ends the alphabetical run. A new entry that should keep load order sorted
        ' belongs above this line, not after the coded entry that follows.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Zucchini, Field Fresh", "Zucchini, Fraîche"), ""))
        ' This is the only entry here that passes a commodity code; every other entry passes
        ' "". The code is a string, so its characters are kept exactly as written. It is added
        ' after the alphabetical run that ends with Zucchini, so anything that shows this list
        ' in load order will show it last. The same crop also appears earlier as "Garlic, N/A"
        ' without a code.
        lst.Add(New clsGXAgriStabilityCommodities(4, utlCmn.Translate("Garlic, Organic", "Ail, biologique"), "7037"))
    End Sub

    ''' <summary>
    ''' Appends the field-crop commodities to lst, 17 entries, each with category 1. The same
    ''' rules apply as for the perishable list. lst must not be Nothing, nothing is cleared
    ''' first, and a second call duplicates every entry. None of these entries passes a
    ''' commodity code.
    ''' </summary>
    Public Shared Sub LoadPrinceEdwardIslandCrops(ByVal lst As List(Of clsGXAgriStabilityCommodities))

        ' Names follow the same "Commodity, Variant" pattern, with "N/A" where there is no
        ' variant. The entries are in English alphabetical order, so adding new ones where
        ' they fit keeps any display in load order sorted.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Barley, Extruded", "Orge, Expulsé"), ""))
        ' Barley's N/A entry comes after its named variant because "Extruded" sorts before "N/A".
        ' N/A is placed by plain alphabetical order of the text and is not forced to the top.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Barley, N/A", "Orge, S/O"), ""))
        ' Corn appears here with category 1, while sweet corn is in the perishable list with
        ' category 4. The category number, not the word Corn, separates them.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Corn, N/A", "Mais, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hay, N/A", "Foin, S/O"), ""))
        ' Bale forms of hay, silage and straw are separate entries. Hay has both a general
        ' "N/A" entry and two bale entries, and the choice between them is left to whoever
        ' selects. Straw has only the two bale entries, with no "N/A" one.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hay, Round Bales", "Foin, Balles Rondes"), ""))
        ' In French the round and square bale entries differ in capitalization ("Balles Rondes"
        ' against "balles carrées"). French text compared case-sensitively does not follow one
        ' pattern.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hay, Square Bales", "Foin, balles carrées"), ""))
        ' Mixed Grain is a single N/A entry with no breakdown by grain. The Barley, Oats and Wheat
        ' entries are independent of it.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mixed Grain, N/A", "Grain melange, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Oats, N/A", "Avoine, S/O"), ""))
        ' Silage has an N/A entry and a round bale entry but no square bale entry, unlike hay and
        ' straw, which each have both bale forms.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Silage, N/A", "Ensilage, S/O"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Silage, Round Bales", "Ensilage, Balles Rondes"), ""))
        ' Soybeans appear in four processed forms and no "N/A" entry, so a selection must name
        ' one of the forms.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Soybeans, Extruded", "Soja, Expulsé"), ""))
        ' Extruded, Meal, Raw and Roasted are in English alphabetical order, so a new soybean form
        ' goes where its English name sorts.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Soybeans, Meal", "Soja, repas"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Soybeans, Raw", "Soja, cru"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Soybeans, Roasted", "Soja, Rôti"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Straw, Round Bales", "Paille, Balles Rondes"), ""))
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Straw, Square Bales", "Paille, balles carrées"), ""))
        ' Wheat has only a Feed entry and no N/A entry, so any wheat chosen from this list is the
        ' feed form.
        lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Wheat, Feed", "Blé, fourrager"), ""))

    End Sub

End Class
