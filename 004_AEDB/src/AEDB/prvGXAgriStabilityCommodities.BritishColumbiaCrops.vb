Namespace AEDB
Partial Class prvGXAgriStabilityCommodities

    ''' <summary>
    ''' Appends this province's commodities to lst, and every entry passes 1 as its first argument.
    ''' Codes go in strictly ascending order from "4990" to "7206", and no code appears twice.
    ''' Nothing is cleared first, so entries already in lst stay ahead of these, and a second call
    ''' on the same list adds every entry again. lst must not be Nothing, or the first Add throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Shared Sub LoadBritishColumbiaCrops(ByVal lst As List(Of clsGXAgriStabilityCommodities))

        'Fruit farm
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Cranberries (establishment stage)", "Canneberge (période d’établissement)"), "4990"))
        ' Each code here has exactly four digits, so comparing codes as strings or as numbers
        ' gives the same order: "4998" comes before "5000" either way. A three-digit code such as
        ' "998" would sort after "5000" as a string.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Cranberries (1st year of production)", "Canneberge, 1ère année de production"), "4991"))
        ' Translate runs once per entry while the list is built, with the English text first and
        ' the French text second.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Cranberries (2nd year of production)", "Canneberge, 2e année de production"), "4992"))
        ' Cranberries get one code per stage: 4990 for establishment, then 4991 to 4993 for
        ' production years 1 to 3. Year 4 and every later year share 4994, so a bed in its 6th
        ' production year takes 4994.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Cranberries (3rd year of production)", "Canneberge, 3e année de production"), "4993"))
        ' The cranberry run ends at 4994 and the grape run starts at 4995 with no free number
        ' between them. Telling the two crops apart by range means using 4990–4994 and 4995–4998
        ' exactly.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Cranberries (4+ years of production)", "Canneberge, plus de 4 années de production"), "4994"))
        ' Grapes follow the same staging: 4995 for the planting year, 4996 for a non-bearing year,
        ' 4997 for production year 1 and 4998 for year 2 on. A vineyard in production year 5 takes
        ' 4998.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grapes (Planting Year)", "Raisins (année de plantation)"), "4995"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grapes (Non-Bearing Year)", "Raisins (année sans récolte)"), "4996"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grapes (Year 1 of production)", "Raisins (année de production 1)"), "4997"))
        ' No entry here uses 4999, so blackberries at 5000 follow grape year 2+ (4998) directly.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grapes (Year 2+ of production)", "Raisins (année de production 2+)"), "4998"))

        ' Codes are not contiguous. 5002 and 5003 are absent, for instance, so a number inside the
        ' range is not necessarily an entry.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Blackberries", "Mûre"), "5000"))
        ' Fruit and plants are separate commodities. Blackberry and blueberry plants sit next to
        ' their fruit at 5001 and 5005, but strawberry and raspberry plants sit far away at 6956
        ' and 6957, away from 5024 and 5018.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Blackberry Plants", "Mûres, plants"), "5001"))
        ' Lowbush blueberries have one unstaged code. Highbush blueberries at 5059 to 5064 are
        ' split by stage, and the two kinds do not share codes.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Blueberries, Lowbush", "Bleuet nain"), "5004"))
        ' Blueberry plants have one code, 5005, for all blueberries. The fruit is split into
        ' lowbush at 5004 and highbush at 5059–5064.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Blueberry Plants", "Bleuets, plants"), "5005"))
        ' Black currants (5007) and red currants (5009) are separate fruit codes. Currant bushes
        ' take 5011, after elderberries at 5010, so the fruit and the bushes are not neighbours.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Currants, Black", "Groseille, noir"), "5007"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Currants, Red", "Groseille, rouge"), "5009"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Elderberries", "Baie de sureau"), "5010"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Currants, Bushes", "Groseillier"), "5011"))
        ' The French texts for black and red currants ("Groseille, noir", "Groseille, rouge"),
        ' currant bushes ("Groseillier") and gooseberries ("Groseille") all begin with
        ' "Groseille". A French prefix search on that word returns four entries: 5007, 5009, 5011
        ' and 5012.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Gooseberries", "Groseille"), "5012"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Loganberries", "Mûre de Logan"), "5016"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Raspberries", "Framboise"), "5018"))
        ' Saskatoon berries, haskap and seabuckthorn berries take three consecutive codes, 5020 to
        ' 5022, unlike the steps of two just before (5016, 5018) and after (5024).
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Saskatoon Berries", "Saskatoon"), "5020"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Haskap", "Haskap"), "5021"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Seabuckthorn, Berries", "Argousier, baie"), "5022"))
        ' Strawberries at 5024 close the berry block. The next code in the list is 5030, where the
        ' tree fruit and other fruit crops begin.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Strawberries", "Fraise"), "5024"))
        ' From apples (5030) to prunes (5058) the codes rise by exactly two, fifteen entries in
        ' all. An entry's place in this run is (code − 5030) / 2, so pears at 5054 are position 12
        ' counting from zero, the 13th entry.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Apples", "Pommes"), "5030"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Apricots", "Abricot"), "5032"))
        ' Artichokes (5034) and cantaloupes (5036) sit inside this fruit run. Cantaloupes are a
        ' separate code from melons at 7054 and watermelon at 7096.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Artichokes", "Artichaut"), "5034"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Cantaloupes", "Cantaloup"), "5036"))
        ' "Cherries, Sour" and "Cherries, Sweet" both begin with "Cherries,", so an English prefix
        ' search on that word returns both 5038 and 5040.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Cherries, Sour", "Cerise (sûre)"), "5038"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Cherries, Sweet", "Cerise (douce)"), "5040"))
        ' Grapefruit, lemons and oranges take 5042, 5046 and 5050. None has an organic or staged
        ' variant in this list.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grapefruit", "Pamplemousse"), "5042"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Kiwi Fruit", "Kiwi"), "5044"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lemons", "Citron"), "5046"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Nectarines", "Nectarine"), "5048"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Oranges", "Orange"), "5050"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Peaches", "Pêche"), "5052"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Pears", "Poire"), "5054"))
        ' Plums (5056) carry the French text "Prune" and prunes (5058) carry "Pruneau". So the
        ' French word "Prune" names the plum entry, while the English "Prunes" names the other
        ' one.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Plums", "Prune"), "5056"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Prunes", "Pruneau"), "5058"))
        ' Highbush stages: 5059 for planting, 5060 for non-bearing, 5061 for production years 1–2,
        ' 5062 for 3–6, 5063 for 7–9 and 5064 for 10 on. A field in production year 8 takes 5063;
        ' one in year 12 takes 5064.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Blueberries, High bush (Planting Year)", "Bleuets en corymbes (année de plantation)"), "5059"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Blueberries, High bush (Non-Bearing Year)", "Bleuets en corymbes (année sans récolte)"), "5060"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Blueberries, High bush (Years 1 to 2 of Production)", "Bleuets en corymbes (années de production 1 et 2)"), "5061"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Blueberries, High bush (Years 3 to 6 of Production)", "Bleuets en corymbes (années de production 3 à 6)"), "5062"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Blueberries, High bush (Years 7 to 9 of Production)", "Bleuets en corymbes (années de production 7 à 9)"), "5063"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Blueberries, High bush (Years 10+ of Production)", "Bleuets en corymbes (années de production 10+)"), "5064"))

        ' Wine is split into bottled (5066) and bulk or pre-bottled (5067); 5065 is not used.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wine (Bottled)", "Vin (embouteillé)"), "5066"))
        ' Bulk wine at 5067 is the last fruit farm entry and cereals begin at 5070, so 5068 and
        ' 5069 have no entry here.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wine (Bulk/pre-bottled)", "Vin (en vrac / préembouteillé)"), "5067"))

        'Cereal Crops
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Kamut", "Kamut"), "5070"))
        ' Kamut, quinoa, spelt, canary seed, caraway, grain corn, camelina, sunola and triticale
        ' each use the same triad: plain, Organic at plain + 2 and Pedigreed Seed at plain + 4.
        ' Quinoa at 5076 gives 5078 and 5080.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Kamut, Organic", "Kamut, biologique"), "5072"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Kamut, Pedigreed Seed", "Kamut, de semences contrôlées"), "5074"))

        ' Each of the first three triads starts two above the previous one's Pedigreed Seed code:
        ' kamut ends at 5074 and quinoa starts at 5076; quinoa ends at 5080 and spelt starts at
        ' 5082.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Quinoa", "Quinoa"), "5076"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Quinoa, Organic", "Quinoa, biologique"), "5078"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Quinoa, Pedigreed Seed", "Quinoa, de semences contrôlées"), "5080"))

        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Spelt", "Épeautre"), "5082"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Spelt, Organic", "Épeautre, biologique"), "5084"))
        ' Spelt, Pedigreed Seed at 5086 ends this group. The list has nothing from 5087 to 5099,
        ' and barley opens at 5100.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Spelt, Pedigreed Seed", "Épeautre, de semences contrôlées"), "5086"))

        ' Barley has a general code, 5100, and two grade series that read alike but differ: the
        ' "CWB" series 5105–5175 and the plain "CW" series 5227–5237. For example, "Barley CWB,
        ' CW, No. 1" is 5105 while "Barley, CW No. 1" is 5227.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley", "Orge"), "5100"))
        ' The CWB barley codes rise in steps of five, but 5140 and 5160 to 5170 are skipped. So
        ' the step from 5135 to 5145 is ten, and from 5155 to 5175 it is twenty.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley CWB, CW, No. 1", "Orge, OC, no 1, CCB"), "5105"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley CWB, CW, No. 2", "Orge, OC, no 2, CCB"), "5110"))
        ' The Food Sel. and Sample Select entries come as six-row then two-row, with six-row on
        ' the lower code: 5115 before 5120, and 5125 before 5130.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley CWB, Food Sel. CW Six-Row", "Orge à six rangs OC extra spéciale, CCB"), "5115"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barely CWB, Food Sel. CW Two-Row", "Orge à deux rangs OC extra spéciale, CCB"), "5120"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, CWB, Sample Select CW Six-Row acct. Fusarium", "Orge à six rangs OC spéciale, échan, fusarié, CCB"), "5125"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, CWB, Sample Select CW Two-Row acct.Fusarium", "Orge à deux rangs OC spéciale, échan, fusarié, CCB"), "5130"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley CWB, Sel. CW Six-Row", "Orge à six rangs OC extra, CCB"), "5135"))
        ' Each Sel. hulless entry directly follows its own row type: six-row 5135 then hulless
        ' 5145, and two-row 5150 then hulless 5155.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley CWB, Sel. CW Six-Row Hulless", "Orge à six rangs à grains nus OC extra, CCB"), "5145"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley CWB, Sel. CW Two-Row", "Orge à deux rangs OC extra, CCB"), "5150"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley CWB, Sel. CW Two-Row Hulless", "Orge à deux rangs à grains nus OC extra, CCB"), "5155"))
        ' 5175 is the only standard-grade entry in the CWB barley series, and its English text
        ' names hulless barley only.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, CWB, Std. CW Hulless", "Orge à grains nus OC standard, CCB"), "5175"))
        ' Feed barley marked off board has its own code, 5195, outside both grade series.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, Feed (Off Board)", "Orge fourragère, hors CCB"), "5195"))
        ' Organic barley: 5200 general, 5204 feed, 5205 six-row, 5210 two-row. Each organic
        ' pedigreed variant takes the code right after its parent: 5206 after 5205 and 5211 after
        ' 5210.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, Organic", "Orge, biologique"), "5200"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, Organic, Feed", "Orge, biologique, fourragère"), "5204"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, Organic Six-Row", "Orge à six rangs, biologique"), "5205"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, Organic Six-Row, Pedigreed", "Orge à six rangs, biologique, de semences contrôlées"), "5206"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, Organic Two-Row", "Orge à deux rangs, biologique"), "5210"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, Organic Two-Row, Pedigreed", "Orge à deux rangs, biologique, de semences contrôlées"), "5211"))
        ' Pedigreed barley steps by five: general 5215, six-row 5220 and two-row 5225. These are
        ' separate from the organic pedigreed codes 5206 and 5211.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, Pedigreed Seed", "Orge, de semences contrôlées"), "5215"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, Pedigreed Seed Six-Row", "Orge à six rangs, de semences contrôlées"), "5220"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, Pedigreed Seed Two-Row", "Orge à deux rangs, de semences contrôlées"), "5225"))
        ' No. 1 and No. 2 in the plain CW series take consecutive codes, 5227 and 5228, unlike the
        ' five-step CWB grades at 5105 and 5110.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, CW No. 1", "Orge, OC, no 1"), "5227"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, CW No. 2", "Orge, OC, no 2"), "5228"))
        ' Here hulless barley is folded into each row type's code, as the English text says,
        ' whereas the CWB series gave hulless its own codes, 5145 and 5155. Each plain row type
        ' has a food code two above it: 5230 to 5232 and 5235 to 5237.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, CW Six-Row (incl Hulless)", "Orge à six rangs OC (y compris à grains nus)"), "5230"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, CW Six-Row Food", "Orge à six rangs OC, alimentaire"), "5232"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, CW Two-Row (incl Hulless)", "Orge à deux rangs OC (y compris à grains nus)"), "5235"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Barley, CW Two-Row Food", "Orge à deux rangs OC, alimentaire"), "5237"))

        ' Buckwheat runs grades No. 1 to No. 3, then Organic and Pedigreed Seed, with codes two
        ' apart.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Buckwheat, No. 1", "Sarrasin, no 1"), "5240"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Buckwheat, No. 2", "Sarrasin, no 2"), "5242"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Buckwheat, No. 3", "Sarrasin, no 3"), "5244"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Buckwheat, Organic", "Sarrasin, biologique"), "5246"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Buckwheat, Pedigreed Seed", "Sarrasin, de semences contrôlées"), "5248"))

        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canary Seed", "Graine de canaris"), "5250"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canary Seed, Organic", "Graine à canaris, biologique"), "5252"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canary Seed, Pedigreed Seed", "Graine à canaris, de semences contrôlées"), "5254"))

        ' High erucic acid rapeseed is a commodity apart from canola, placed just below the canola
        ' range at 5259.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rapeseed, High Erucic Acid", "Colza, teneur élevée en acide érucique"), "5259"))

        ' Argentine canola (5260–5272) and Polish canola (5274–5286) share one layout, two apart:
        ' general, No. 1 to No. 3, Organic, Pedigreed Seed, Sample. No. 2 is the general code plus
        ' 4: 5264 for Argentine and 5278 for Polish.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canola, Argentine", "Canola, argentin"), "5260"))
        ' Canola codes can be worked out from the class's general code: No. n is start + 2n,
        ' Organic is start + 8, Pedigreed Seed is start + 10 and Sample is start + 12. For Polish
        ' canola, 5274 + 12 gives the sample code 5286.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canola, Argentine, No. 1", "Canola, argentin, no 1"), "5262"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canola, Argentine, No. 2", "Canola, argentin, no 2"), "5264"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canola, Argentine, No. 3", "Canola, argentin, no 3"), "5266"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canola, Argentine, Organic", "Canola, argentin, biologique"), "5268"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canola, Argentine, Pedigreed Seed", "Canola, argentin, de semences contrôlées"), "5270"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canola, Argentine, Sample", "Canola, argentin, échantillon"), "5272"))

        ' The Polish run starts at 5274, directly after the Argentine sample code 5272, so the two
        ' classes leave no free even number between them.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canola, Polish", "Canola, polonais"), "5274"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canola, Polish, No. 1", "Canola, polonais, no 1"), "5276"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canola, Polish, No. 2", "Canola, polonais, no 2"), "5278"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canola, Polish, No. 3", "Canola, polonais, no 3"), "5280"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canola, Polish, Organic", "Canola, polonais, biologique"), "5282"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canola, Polish, Pedigreed Seed", "Canola, polonais, de semences contrôlées"), "5284"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Canola, Polish, Sample", "Canola, polonais, échantillon"), "5286"))

        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Caraway Seed", "Graine de carvi"), "5290"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Caraway Seed, Organic", "Graine de carvi, biologique"), "5292"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Caraway Seed, Pedigreed Seed", "Graine de carvi, de semences contrôlées"), "5294"))

        ' Chickpeas come in three types, Desi, Large Kabuli and Small Kabuli. Each type has No. 1
        ' to No. 3, Organic and Pedigreed Seed codes.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickpeas, Desi, No. 1", "Pois chiche, Desi, no 1"), "5300"))
        ' Grade steps within Desi are uneven. No. 1 to No. 2 rises by two (5300 to 5302), but No.
        ' 2 to No. 3 rises by one (5302 to 5303). Organic then follows at 5304.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickpeas, Desi, No. 2", "Pois chiche, Desi, no 2"), "5302"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickpeas, Desi, No. 3", "Pois chiche, Desi, no 3"), "5303"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickpeas, Desi, Organic", "Pois chiche, Desi, biologique"), "5304"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickpeas, Desi, Pedigreed Seed", "Pois chiche, Desi, de semences contrôlées"), "5306"))

        ' Large Kabuli keeps a uniform step of two across all five codes, 5310 to 5318, so it does
        ' not share Desi's one-step No. 3.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickpeas, Large Kabuli (Average), No. 1", "Pois chiche, gros Kabuli, no 1"), "5310"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickpeas, Large Kabuli (Average), No. 2", "Pois chiche, gros Kabuli, no 2"), "5312"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickpeas, Large Kabuli (Average), No. 3", "Pois chiche, gros Kabuli, no 3"), "5314"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickpeas, Large Kabuli, Organic", "Pois chiche, gros Kabuli, biologique"), "5316"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickpeas, Large Kabuli, Pedigreed Seed", "Pois chiche, gros Kabuli, de semences contrôlées"), "5318"))

        ' Small Kabuli begins at 5322, leaving 5320 without an entry. It repeats Desi's pattern,
        ' with No. 3 one above No. 2: 5324 then 5325.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickpeas, Small Kabuli, No. 1", "Pois chiche, petit Kabuli (moyen) no 1"), "5322"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickpeas, Small Kabuli, No. 2", "Pois chiche, petit Kabuli (moyen) no 2"), "5324"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickpeas, Small Kabuli, No. 3", "Pois chiche, petit Kabuli, (moyen) no 3"), "5325"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickpeas, Small Kabuli, Organic", "Pois chiche, petit Kabuli, biologique"), "5326"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickpeas, Small Kabuli, Pedigreed Seed", "Pois chiche, petit Kabuli, de semences contrôlées"), "5328"))

        ' Feed chickpeas take one code, 5330, whatever the type.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickpeas, Feed", "Pois chiche, petit Kabuli, fourrager"), "5330"))

        ' Grain corn is 5340–5344. Sweet corn (7022) and corn silage (5583) are separate
        ' commodities.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Corn, Grain", "Maïs, grain"), "5340"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Corn, Grain, Organic", "Maïs, grain, biologique"), "5342"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Corn, Grain, Pedigreed Seed", "Maïs, grain, de semences contrôlées"), "5344"))

        ' Fababeans use five codes two apart, No. 1 at 5350 through Pedigreed Seed at 5358, then a
        ' sixth code, 5360, for feed.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fababeans, No. 1", "Féverole, no 1"), "5350"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fababeans, No. 2", "Féverole, no 2"), "5352"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fababeans, No. 3", "Féverole, no 3"), "5354"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fababeans, Organic", "Féverole, biologique"), "5356"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fababeans, Pedigreed Seed", "Féverole, de semences contrôlées"), "5358"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fababeans, Feed", "Féverole, échantillon"), "5360"))
        ' Dry beans are grouped by class, each with No. 1 to No. 3, Organic and Pedigreed Seed.
        ' Black beans put their Organic code (5369) before No. 1 (5370), while the other classes
        ' list Organic after No. 3.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Black, Organic", "Haricot, noir, biologique"), "5369"))
        ' Black beans pack into 5369 to 5375 with uneven steps. No. 1 to No. 3 go by two, but
        ' Pedigreed Seed at 5375 is only one above No. 3 at 5374.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Black, No. 1", "Haricot, noir, no 1"), "5370"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Black, No. 2", "Haricot, noir, no 2"), "5372"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Black, No. 3", "Haricot, noir, no 3"), "5374"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Black, Pedigreed Seed", "Haricots, noir, des semences contrôlées"), "5375"))
        ' From brown to pinto, each class fills five even codes and starts ten above the previous
        ' class: 5376, 5386, 5396, 5406, 5416, 5426 and 5436. Within a class, No. n is start + 2(n
        ' − 1), Organic is start + 6 and Pedigreed Seed is start + 8. For pink beans, No. 3 is
        ' 5426 + 4 = 5430.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Brown, No. 1", "Haricot, brun, no 1"), "5376"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Brown, No. 2", "Haricot, brun, no 2"), "5378"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Brown, No. 3", "Haricot, brun, no 3"), "5380"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Brown, Organic", "Haricot, brun, biologique"), "5382"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Brown, Pedigreed Seed", "Haricot, brun, de semences contrôlées"), "5384"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Cranberry, No. 1", "Haricot, canneberge, no 1"), "5386"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Cranberry, No. 2", "Haricot, canneberge, no 2"), "5388"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Cranberry, No. 3", "Haricot, canneberge, no 3"), "5390"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Cranberry, Organic", "Haricot, canneberge, biologique"), "5392"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Cranberry, Pedigreed Seed", "Haricot, canneberge, de semences contrôlées"), "5394"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Great Northern, No. 1", "Haricot, Great Northern, no 1"), "5396"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Great Northern, No. 2", "Haricot, Great Northern, no 2"), "5398"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Great Northern, No. 3", "Haricot, Great Northern, no 3"), "5400"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Great Northern, Organic", "Haricot, Great Northern, biologique"), "5402"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Great Northern, Pedigreed Seed", "Haricot, Great Northern, de semences contrôlées"), "5404"))
        ' Kidney beans are two classes, dark red at 5406 and light red at 5416, each with its own
        ' five codes. Both English texts begin with "Beans, Kidney,", so that prefix matches ten
        ' entries.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Kidney, Dark Red, No. 1", "Haricot, commun, rouge foncé, no 1"), "5406"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Kidney, Dark Red, No. 2", "Haricot, commun, rouge foncé, no 2"), "5408"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Kidney, Dark Red, No. 3", "Haricot, commun, rouge foncé, no 3"), "5410"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Kidney, Dark Red, Organic", "Haricot, commun, rouge foncé, biologique"), "5412"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Kidney, Dark Red, Pedigreed Seed", "Haricot, commun, rouge foncé, de semences contrôlées"), "5414"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Kidney, Light Red, No. 1", "Haricot, commun, rouge pâle, no 1"), "5416"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Kidney, Light Red, No. 2", "Haricot, commun, rouge pâle, no 2"), "5418"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Kidney, Light Red, No. 3", "Haricot, commun, rouge pâle, no 3"), "5420"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Kidney, Light Red, Organic", "Haricot, commun, rouge pâle, biologique"), "5422"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Kidney, Light Red, Pedigreed Seed", "Haricot, commun, rouge pâle, de semences contrôlées"), "5424"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Pink, No. 1", "Haricot, rose, no 1"), "5426"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Pink, No. 2", "Haricot, rose, no 2"), "5428"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Pink, No. 3", "Haricot, rose, no 3"), "5430"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Pink, Organic", "Haricot, rose, biologique"), "5432"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Pink, Pedigreed Seed", "Haricot, rose, de semences contrôlées"), "5434"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Pinto, No, 1", "Haricot, Pinto, no 1"), "5436"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Pinto, No. 2", "Haricot, Pinto, no 2"), "5438"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Pinto, No. 3", "Haricot, Pinto, no 3"), "5440"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Pinto, Organic", "Haricot, Pinto, biologique"), "5442"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Pinto, Pedigreed Seed", "Haricot, Pinto, de semences contrôlées"), "5444"))
        ' "Beans, Feed" is a single code, 5446, for every class. It sits between the pinto and
        ' small red runs.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Feed", "Haricot, fourrager"), "5446"))
        ' Because the single feed code takes 5446, small red starts at 5448 instead. That shifts
        ' small red and navy two above the ten-step rhythm, so small red No. 3 is 5448 + 4 = 5452.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Small Red, No. 1", "Haricot, petit rouge, no 1"), "5448"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Small Red, No. 2", "Haricot, petit rouge, no 2"), "5450"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Small Red, No. 3", "Haricot, petit rouge, no 3"), "5452"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Small Red, Organic", "Haricot, petit rouge, biologique"), "5454"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Small Red, Pedigreed Seed", "Haricot, petit rouge, de semences contrôlées"), "5456"))
        ' Navy beans end the graded dry bean run at 5466. Only the single yellow eye code, 5468,
        ' follows before peas begin at 5500.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, White Pea (Navy), No. 1", "Haricot, petit rond blanc (Navy), no 1"), "5458"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, White Pea (Navy), No. 2", "Haricot, petit rond blanc (Navy), no 2"), "5460"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, White Pea (Navy), No. 3", "Haricot, petit rond blanc (Navy), no 3"), "5462"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, White Peas (Navy), Organic", "Haricot, petit rond blanc (Navy), biologique"), "5464"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, White Peas (Navy), Pedigreed Seed", "Haricot, petit rond blanc (Navy), de semences contrôlées"), "5466"))

        ' Dry yellow eye beans have one code with no grade split.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Dry, Yellow Eye", "Haricots, jaunes, secs"), "5468"))

        'Peas
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Peas, Dry, Feed", "Pois secs fourragers"), "5500"))
        ' Feed peas have a plain code and an organic code, 5500 and 5502, with no grade split.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Peas, Dry, Feed, Organic", "Pois, sec, fourrager, biologique"), "5502"))
        ' Green and yellow food peas each have only No. 1, No. 2 and Organic, three codes two
        ' apart: green at 5504 to 5508 and yellow at 5510 to 5514. Dry peas have no No. 3, unlike
        ' dry beans.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Peas, Dry, Food, Green, No. 1", "Pois, sec, alimentaire, vert, no 1"), "5504"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Peas, Dry, Food, Green, No. 2", "Pois, sec, alimentaire, vert, no 2"), "5506"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Peas, Dry, Food, Green, Organic", "Pois, sec, alimentaire, vert, biologique"), "5508"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Peas, Dry, Food, Yellow, No. 1", "Pois, sec, alimentaire, jaune, no 1"), "5510"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Peas, Dry, Food, Yellow, No. 2", "Pois, sec, alimentaire, jaune, no 2"), "5512"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Peas, Dry, Food, Yellow, Organic", "Pois, sec, alimentaire, jaune, biologique"), "5514"))
        ' Maple peas (5516) and marrowfat peas (5518) each take one code, with no grades and no
        ' organic variant.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Peas, Dry, Maple", "Pois, Secs, Perdrix"), "5516"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Peas, Dry, Marrowfat", "Pois, Secs, Ridés"), "5518"))
        ' 5520 is one pedigreed seed code for all dry peas, not split by colour. Fresh green peas
        ' (7060) and sweet peas (7062) are separate vegetable entries.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Peas, Dry, Pedigreed Seed", "Pois, sec, de semences contrôlées"), "5520"))

        'Oilseeds
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Camelina", "Caméline"), "5540"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Camelina, Organic", "Caméline, biologique"), "5542"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Camelina, Pedigreed Seed", "Caméline semences contrôlées"), "5544"))

        'Flax
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Flax", "Graine de lin"), "5550"))
        ' Flax places organic pedigreed seed at 5553, between organic at 5552 and pedigreed at
        ' 5554. Oats repeat this layout at 5902, 5903 and 5904.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Flax, Organic", "Lin, biologique"), "5552"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Flax, Organic, Pedigreed Seed", "Lin, biologique de semences contrôlées"), "5553"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Flax, Pedigreed Seed", "Lin, semences sélectionnées"), "5554"))
        ' Flax sample (5556) is the fifth flax code. Linola (5830 to 5836) follows the same plain,
        ' Organic, Pedigreed Seed and Sample layout but has no organic pedigreed code.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Flax, Sample", "Graines de lin – échantillon"), "5556"))

        'Forage Crops
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Alfalfa", "Luzerne, déshydratée"), "5560"))
        ' Greenfeed (5562) sits between the two alfalfa forage entries: plain alfalfa at 5560 and
        ' alfalfa hay at 5564.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Greenfeed", "Fourrage vert"), "5562"))
        ' Plain alfalfa (5560) and alfalfa hay (5564) are separate codes. Their French texts
        ' differ only by "déshydratée" on 5560.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Hay, Alfalfa", "Luzerne"), "5564"))
        ' Alfalfa is the only hay with an organic code here, 5566.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Hay, Alfalfa, Organic", "Foin, Luzerne, Biologique"), "5566"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Hay, Alfalfa/Brome", "Luzerne/brome"), "5568"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Hay, Alfalfa/Grass", "Foin, luzerne/graminée"), "5570"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Hay, Clover", "Foin, trèfle"), "5572"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Hay, Grass", "Foin de graminées"), "5574"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Hay, Other", "Autre foin"), "5576"))
        ' The phrase "spartine pectinée" in slough hay's French text also appears in native
        ' prairie cordgrass at 5689, "Indigène, spartine pectinée".
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Hay, Slough", "Foin, spartine pectinée"), "5578"))
        ' Timothy hay takes the odd code 5579. Timothy seed is listed separately at 5720 and 5722.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Hay, Timothy", "Foin, phléole des prés"), "5579"))
        ' Haylage (5580) is its own code, apart from the two silage entries at 5583 and 5584.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Haylage", "Ensilage mi-fané"), "5580"))
        ' Forage millet (5582) is a different commodity from millet seed (5700 and 5702).
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Millet", "Millet"), "5582"))
        ' Corn silage (5583) and general silage (5584) are consecutive but separate codes.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Silage, Corn", "Ensilage, Maïs"), "5583"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Silage", "Ensilage"), "5584"))
        ' Straw (5586) and swath grazing (5588) close the forage crops, and the seed codes start
        ' at 5592.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Straw", "Paille"), "5586"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Swath grazing", "Pâturage en andain"), "5588"))

        'Seeds
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Wheat, Crested, Common Seed", "L’herbe, le blé, agropyre à crête, de semences communes"), "5592"))
        ' Crested, intermediate, slender and pubescent common seed take 5592 to 5595, and the
        ' pedigreed codes repeat that order at 5596 to 5599. So pedigreed = common + 4: slender is
        ' 5594 and 5598.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Wheat, Intermediate Common Seed", "L’herbe, le blé, intermédiaire, de semences communes"), "5593"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Wheat, Slender Common Seed", "L’herbe, le blé, maigre, de semences communes"), "5594"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Wheat, Pubescent Common Seed", "L’herbe, le blé, pubescent, de semences communes"), "5595"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Wheat, Crested, Pedigreed Seed", "L’herbe, le blé, agropyre à crête, de semences contrôlées"), "5596"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Wheat, Intermediate Pedigreed Seed", "L’herbe, le blé, de semences contrôlées intermédiaire"), "5597"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Wheat, Slender Pedigreed Seed", "L’herbe, le blé, de semences contrôlées maigre"), "5598"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Wheat, Pubescent Pedigreed Seed", "L’herbe, le blé, de semences contrôlées pubescent"), "5599"))
        ' Alfalfa seed takes Common, Pedigreed and Organic codes at 5600, 5602 and 5603.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Alfalfa, Common Seed", "Luzerne, de semences communes"), "5600"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Alfalfa, Pedigreed Seed", "Luzerne, de semences contrôlées"), "5602"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Alfalfa, Organic, Seed", "Luzerne, de semences biologiques"), "5603"))
        ' From bentgrass on, most forage seeds come as a common and pedigreed pair two apart:
        ' bentgrass 5604 and 5606, birdsfoot trefoil 5608 and 5610, and blue grama 5612 and 5614.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Bentgrass, Common Seed", "Agrostide, de semences communes"), "5604"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Bentgrass, Pedigreed Seed", "Agrostide, de semences contrôlées"), "5606"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Birdsfoot Trefoil, Common Seed", "Lotier corniculé, de semences communes"), "5608"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Birdsfoot Trefoil, Pedigreed Seed", "Lotier corniculé, de semences contrôlées"), "5610"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Blue Grama, Common Seed", "Boutelou gracieux, de semences communes"), "5612"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Blue Grama, Pedigreed Seed", "Boutelou gracieux, de semences contrôlées"), "5614"))
        ' "Native" entries take odd codes wedged between common and pedigreed pairs: 5615, 5659,
        ' 5683, 5685, 5687, 5689, 5691, 5693 and 5695. So a pair is not always adjacent; Switch
        ' grass common is 5684 and pedigreed is 5686, with 5685 between them.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Native, Sideoats Grama", "Indigène, boutelou unilatéral"), "5615"))
        ' Organic clover seed is one code, 5619, for all clovers. Red clover is not in this run;
        ' it sits at 5731–5734.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Clover, Organic, Seed", "Trèfle, biologique, de semences"), "5619"))
        ' Alsike clover (5620 and 5622) and kura clover (5624 and 5626) keep the two-apart
        ' pairing.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Clover, Alsike, Common Seed", "Trèfle hybride, de semences communes"), "5620"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Clover, Alsike, Pedigreed Seed", "Trèfle hybride, de semences contrôlées"), "5622"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Clover, Kura, Common Seed", "Trèfle kura, de semences communes"), "5624"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Clover, Kura, Pedigreed Seed", "Trèfle kura, de semences contrôlées"), "5626"))
        ' "Clover, Other", "Fescues, Other" (5652) and "Grass, Other" (5676) have a Common Seed
        ' code but no Pedigreed Seed code.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Clover, Other, Common Seed", "Trèfle, autre, de semences communes"), "5628"))
        ' Sweet clover starts at 5636, and this list has no entries between 5628 and 5636.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Clover, Sweet, Common Seed", "Mélilot, de semences communes"), "5636"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Clover, Sweet, Pedigreed Seed", "Mélilot, de semences contrôlées"), "5638"))
        ' Tall fescue is split by use into forage (5644 and 5646) and turf (5648 and 5650), each
        ' with its own common and pedigreed pair, beside meadow fescue at 5640 and 5642.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fescue, Meadow, Common Seed", "Fétuque des prés, de semences communes"), "5640"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fescue, Meadow, Pedigreed Seed", "Fétuque des prés, de semences contrôlées"), "5642"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fescue, Tall, Forage, Common Seed", "Fétuque, élevée, fourragère, de semences communes"), "5644"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fescue, Tall, Forage, Pedigreed Seed", "Fétuque, élevée, fourragère, de semences contrôlées"), "5646"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fescue, Tall, Turf, Common Seed", "Fétuque, élevée, de placage, de semences communes"), "5648"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fescue, Tall, Turf, Pedigreed Seed", "Fétuque, élevée, de placage, de semences contrôlées"), "5650"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fescues, Other, Common Seed", "Fétuque, autre, de semences communes"), "5652"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Green Needle, Common Seed", "Stipe verte, de semences communes"), "5656"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Green Needle, Pedigreed Seed", "Stipe verte, de semences contrôlées"), "5658"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Native, Needle and Thread", "Indigène, stipe chevelue"), "5659"))
        ' Indian, June and Kentucky blue grass keep the two-apart pairs 5660 and 5662, 5664 and
        ' 5666, and 5668 and 5670.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Indian, Common Seed", "Faux-sorgho penché, de semences communes"), "5660"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Indian, Pedigreed Seed", "Faux-sorgho penché, de semences contrôlées"), "5662"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, June, Common Seed", "Danthonie à épi, de semences communes"), "5664"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, June, Pedigreed Seed", "Danthonie à épi, de semences contrôlées"), "5666"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Kentucky Blue, Common Seed", "Pâturin des prés, de semences communes"), "5668"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Kentucky Blue, Pedigreed Seed", "Pâturin des prés, de semences contrôlées"), "5670"))
        ' Fowl blue grass (5671) has no common or pedigreed split.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Fowl Blue", "Pâturin palustre"), "5671"))

        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Orchard, Common Seed", "Dactyle aggloméré, de semences communes"), "5672"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Orchard, Pedigreed Seed", "Dactyle aggloméré, de semences contrôlées"), "5674"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Other, Common Seed", "Graminée, autre, de semences communes"), "5676"))
        ' Reed canary grass seed (5680 and 5682) is a separate commodity from canary seed at 5250
        ' to 5254.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Reed Canary, Common Seed", "Alpiste roseau, de semences communes"), "5680"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Reed Canary, Pedigreed Seed", "Alpiste roseau, de semences contrôlées"), "5682"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Native, Bluestem, Big", "Indigène, barbon de Gérard"), "5683"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Switch, Common Seed", "Panic raide, de semences communes"), "5684"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Native, Bluestem, Little", "Indigène, schizachryrium à balais"), "5685"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Switch, Pedigreed Seed", "Panic raide, de semences contrôlées"), "5686"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Native, Prairie Sandreed", "Indigène, Calamovilfa longifolia"), "5687"))
        ' Tufted hair grass is another pair split by a native entry: common at 5688, native
        ' prairie cordgrass at 5689 and pedigreed at 5690.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Tufted Hair, Common Seed", "Deschampie cespiteuse, de semences communes"), "5688"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Native, Prairie Cordgrass", "Indigène, spartine pectinée"), "5689"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Grass, Tufted Hair, Pedigreed Seed", "Deschampie cespiteuse, de semences contrôlées"), "5690"))
        ' The three native wheatgrasses take 5691, 5693 and 5695, skipping the even numbers
        ' between them. They are separate from the common and pedigreed wheatgrass seed at 5592 to
        ' 5599.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Native Wheatgrass, Western", "Indigène, agropyre de l’Ouest"), "5691"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Native Wheatgrass, Northern", "Indigène, agropyre du Nord"), "5693"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Native Wheatgrass, Streambank", "Indigène, agropyre des berges"), "5695"))
        ' Milkvetch common (5696) and pedigreed (5698) bracket Canada milkvetch (5697), and
        ' American milkvetch follows at 5699.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Milkvetch, Common Seed", "Astragale ascendant, de semences communes"), "5696"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Milkvetch, Canada", "Astragale du Canada"), "5697"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Milkvetch, Pedigreed Seed", "Astragale ascendant, de semences contrôlées"), "5698"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Milkvetch, American", "Astragale d’Amérique"), "5699"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Millet, Common Seed", "Millet, de semences communes"), "5700"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Millet, Pedigreed Seed", "Millet, de semences contrôlées"), "5702"))
        ' Annual ryegrass is a regular two-apart pair at 5704 and 5706.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rye Grass, Annual, Common Seed", "Ray-grass annuel, de semences communes"), "5704"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rye Grass, Annual, Pedigreed Seed", "Ray-grass annuel, de semences contrôlées"), "5706"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rye Grass, Perennial, Common Seed", "Ray-grass vivace, de semences communes"), "5708"))
        ' Canadian wild rye (5709) sits between perennial ryegrass common (5708) and pedigreed
        ' (5714).
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rye Grass, Native, Canadian Wild", "Ray-grass, natale, Canadienne sauvage"), "5709"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rye, Grass, Perennial, Pedigreed Seed", "Ray-grass vivace, de semences contrôlées"), "5714"))
        ' Sainfoin (5716 and 5718) and timothy (5720 and 5722) return to the two-apart pairing
        ' after the ryegrass entries.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sainfoin, Common Seed", "Sainfoin, de semences communes"), "5716"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sainfoin, Pedigreed Seed", "Sainfoin, de semences contrôlées"), "5718"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Timothy, Common Seed", "Phléole des prés, de semences communes"), "5720"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Timothy, Pedigreed Seed", "Phléole des prés, de semences contrôlées"), "5722"))
        ' Smooth and meadow bromes interleave: both common codes come first (5723, 5724), then
        ' both pedigreed codes (5725, 5726). Each pedigreed code is its common code plus 2.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Bromes, Smooth, Common Seed", "Bromes, lisse, de semences communes"), "5723"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Bromes, Meadow, Common Seed", "Bromes, prairie, de semences communes"), "5724"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Bromes, Smooth, Pedigreed Seed", "Bromes, lisse, de semences contrôlées"), "5725"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Bromes, Meadow, Pedigreed Seed", "Bromes, prairie, de semences contrôlées"), "5726"))
        ' Creeping red fescue takes a one-apart pair, 5727 and 5728, unlike the other fescue
        ' pairs, which sit two apart between 5640 and 5650.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fescue, Red, Creeping, Common Seed", "Graines de fétuque rouge rampante, de semences communes"), "5727"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fescue, Red, Creeping, Pedigreed Seed", "Graines de fétuque rouge rampante, de semences contrôlées"), "5728"))
        ' Chickling vetch seed (5729) and American sloughgrass (5730) are single codes with no
        ' common or pedigreed split.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chickling Vetch, Seed", "Semences de gesse"), "5729"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sloughgrass, American", "Beckmannie à écailles unies"), "5730"))

        ' Red clover is split by cut count and by seed class: 5731 for single cut common, 5732 for
        ' double cut common, 5733 for single cut pedigreed and 5734 for double cut pedigreed.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Clover, Red, Common Seed, Single Cut", "Trèfle, rouge à une coupe, de semences communes"), "5731"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Clover, Red, Common Seed, Double Cut", "Trèfle, rouge à deux coupes, de semences communes"), "5732"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Clover, Red, Pedigreed Seed, Single Cut", "Trèfle, rouge à une coupe, de semences contrôlées"), "5733"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Clover, Red, Pedigreed Seed, Double Cut", "Trèfle, rouge à deux coupes, de semences contrôlées"), "5734"))

        ' Black medic has a single code, 5736, with no seed class split.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Black Medic", "Luzerne lupuline"), "5736"))

        'Nyger
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Niger Thistle", "Guizotie"), "5742"))

        ' Hemp is split by product: fiber (5750), grain (5752) and pedigreed seed (5754).
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Hemp, Fiber", "Chanvre – fibre"), "5750"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Hemp, Grain", "Chanvre – graine"), "5752"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Hemp, Pedigreed Seed", "Chanvre, de semences contrôlées"), "5754"))

        'Lentils
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Dark Green Speckled, Extra No. 3", "Lentille, tachetée, vert foncé, extra no 3"), "5760"))
        ' The five lentil classes each take six even codes, in the order Extra No. 3, No. 1, No.
        ' 2, No. 3, Organic and Pedigreed, and each class starts twelve above the previous one:
        ' 5760, 5772, 5784, 5796 and 5808. Red No. 2 is 5796 + 4 = 5800.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Dark Green Speckled, No. 1", "Lentille, tachetée, vert foncé, no 1"), "5762"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Dark Green Speckled, No. 2", "Lentille, tachetée, vert foncé, no 2"), "5764"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Dark Green Speckled, No. 3", "Lentille, tachetée, vert foncé, no 3"), "5766"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Dark Green Speckled, Organic", "Lentille, tachetée, vert foncé, biologique"), "5768"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Dark Green Speckled, Pedigreed", "Lentille, tachetée, vert foncé, de semences contrôlées"), "5770"))
        ' Extra No. 3 is listed before No. 1 in every class, so the codes here do not rise with
        ' the grade number.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Large Green, Extra No. 3", "Lentille, grosse, verte, extra, no 3"), "5772"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Large Green, No. 1", "Lentille, grosse, verte, no 1"), "5774"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Large Green, No. 2", "Lentille, grosse, verte, no 2"), "5776"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Large Green, No. 3", "Lentille, grosse, verte, no 3"), "5778"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Large Green, Organic", "Lentille, grosse, verte, biologique"), "5780"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Large Green, Pedigreed Seed", "Lentille, grosse, verte, de semences contrôlées"), "5782"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Medium Green, Extra No. 3", "Lentille, moyenne, verte, extra no 3"), "5784"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Medium Green, No. 1", "Lentille, moyenne, verte, no 1"), "5786"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Medium Green, No. 2", "Lentille, moyenne, verte, no 2"), "5788"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Medium Green, No. 3", "Lentille, moyenne, verte, no 3"), "5790"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Medium Green, Organic", "Lentille, moyenne, verte, biologique"), "5792"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Medium Green, Pedigreed Seed", "Lentille, moyenne, verte, de semences contrôlées"), "5794"))
        ' The classes run in English alphabetical order (dark green speckled, large green, medium
        ' green, red, small green), so red (5796) falls between medium green and small green.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Red, Extra No. 3", "Lentille, rouge, extra no 3"), "5796"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Red, No. 1", "Lentille, rouge, no 1"), "5798"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Red, No. 2", "Lentille, rouge, no 2"), "5800"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Red, No. 3", "Lentille, rouge, no 3"), "5802"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Red, Organic", "Lentille, rouge, biologique"), "5804"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Red, Pedigreed Seed", "Lentille, rouge, de semences contrôlées"), "5806"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Small Green, Extra No. 3", "Lentille, petite, verte, extra no 3"), "5808"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Small Green, No. 1", "Lentille, petite, verte, no 1"), "5810"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Small Green, No. 2", "Lentille, petite, verte, no 2"), "5812"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Small Green, No. 3", "Lentille, petite, verte, no 3"), "5814"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Small Green, Organic", "Lentille, petite, verte, biologique"), "5816"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Small Green, Pedigreed Seed", "Lentille, petite, verte, de semences contrôlées"), "5818"))
        ' Feed lentils (5820), organic pedigreed lentils (5821) and organic black lentils (5822)
        ' come after the five classes and are not split by class.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Feed", "Lentille, fourragère"), "5820"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Organic, Pedigreed Seed", "Lentille, biologique, de semences contrôlées"), "5821"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lentils, Black, Organic", "Lentille, noir, biologique"), "5822"))

        'Linseed
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Linola", "Linola"), "5830"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Linola, Organic", "Linola, biologique"), "5832"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Linola, Pedigreed Seed", "Linola, de semences contrôlées"), "5834"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Linola, Sample", "Linola, échantillon"), "5836"))
        ' Mixed grain has a plain code (5840) and an organic code (5841), one apart.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mixed Grain", "Grain mélangé"), "5840"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mixed Grain, Organic", "Grain mélangé, biologique"), "5841"))

        'Mustard
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Brown, No. 1", "Moutarde, brune, no 1"), "5850"))
        ' Each mustard class takes six even codes, No. 1 to No. 4, Organic and Pedigreed Seed:
        ' brown at 5850 to 5860, oriental at 5862 to 5872 and yellow at 5876 to 5886. Oriental No.
        ' 3 is 5862 + 4 = 5866.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Brown, No. 2", "Moutarde, brune, no 2"), "5852"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Brown, No. 3", "Moutarde, brune, no 3"), "5854"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Brown, No. 4", "Moutarde, brune, no 4"), "5856"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Brown, Organic", "Moutarde brune, biologique"), "5858"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Brown, Pedigreed Seed", "Moutarde brune, de semences contrôlées"), "5860"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Oriental, No. 1", "Moutarde, chinoise, no 1"), "5862"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Oriental, No. 2", "Moutarde, chinoise, no 2"), "5864"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Oriental, No. 3", "Moutarde, chinoise, no 3"), "5866"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Oriental, No. 4", "Moutarde, chinoise, no 4"), "5868"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Oriental, Organic", "Moutarde, chinoise, biologique"), "5870"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Oriental, Pedigreed Seed", "Moutarde, chinoise, de semences contrôlées"), "5872"))
        ' One sample code, 5874, covers every mustard class. It sits between oriental and yellow,
        ' so yellow starts at 5876 instead of 5874.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Sample", "Moutarde – échantillon"), "5874"))
        ' Yellow mustard carries the French text "Moutarde, blanche", so the colour words differ
        ' between the English and French texts for this class.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Yellow, No. 1", "Moutarde, blanche, no 1"), "5876"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Yellow, No. 2", "Moutarde, blanche, no 2"), "5878"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Yellow, No. 3", "Moutarde, blanche, no 3"), "5880"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Yellow, No. 4", "Moutarde, blanche, no 4"), "5882"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Yellow, Organic", "Moutarde, blanche, biologique"), "5884"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard, Yellow, Pedigreed Seed", "Moutarde blanche, de semences contrôlées"), "5886"))

        'Oats
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Oats", "Avoine"), "5900"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Oats, Organic", "Avoine, biologique"), "5902"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Oats, Organic, Pedigreed Seed", "Avoine, biologique, de semences contrôlées"), "5903"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Oats, Pedigreed Seed", "Avoine, de semences contrôlées"), "5904"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Oats, Sample", "Avoine, échantillon"), "5906"))
        ' Screenings (5907, and 5908 for organic) cover all crops even though they sit among the
        ' oats codes.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Screenings, All Crops", "Criblures, toutes les cultures"), "5907"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Screenings, All Crops, Organic", "Criblures, biologique, toutes les cultures"), "5908"))
        ' Fall rye and spring rye each take their own plain, Organic and Pedigreed Seed triad.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rye, Fall", "Seigle, d’automne"), "5910"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rye, Fall, Organic", "Seigle, d’automne, biologique"), "5912"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rye, Fall, Pedigreed Seed", "Seigle, d’automne, de semences contrôlées"), "5914"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rye, Spring", "Seigle, de printemps"), "5916"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rye, Spring, Organic", "Seigle, de printemps, biologique"), "5918"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rye, Spring, Pedigreed Seed", "Seigle, de printemps, de semences contrôlées"), "5920"))

        'Safflower
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Safflower, No. 1", "Carthame, no 1"), "5930"))
        ' Safflower has only one grade, No. 1 (5930), followed by Organic, Pedigreed Seed and
        ' Sample at 5932, 5934 and 5936.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Safflower, Organic", "Carthame, biologique"), "5932"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Safflower, Pedigreed Seed", "Carthame, de semences contrôlées"), "5934"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Safflower, Sample", "Carthame, échantillon"), "5936"))

        ' Soybeans follow the plain, Organic, Pedigreed Seed and Sample layout, two apart from
        ' 5940 to 5946, like linola.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Soybeans", "Soya"), "5940"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Soybeans, Organic", "Soja, biologique"), "5942"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Soybeans, Pedigreed Seed", "Soja, de semences contrôlées"), "5944"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Soybeans, Sample", "Graines de soya – échantillon"), "5946"))

        'Sunflower
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sunflower, Confectionary, Birdseed", "Tournesol, confiserie, graine d’oiseau"), "5950"))
        ' Confectionary sunflower has birdseed, No. 1 and No. 2 at 5950 to 5954. Oilseed sunflower
        ' has only No. 1 and No. 2, at 5960 and 5962.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sunflower, Confectionary, No. 1", "Tournesol, confiserie, no 1"), "5952"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sunflower, Confectionary, No. 2", "Tournesol, confiserie, no 2"), "5954"))
        ' Feed (5956), pedigreed seed (5958) and organic (5964) are single codes for sunflower as
        ' a whole, not split between confectionary and oilseed.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sunflower, Feed", "Tournesol, fourrager"), "5956"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sunflower, Pedigreed Seed", "Tournesol, de semences contrôlées"), "5958"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sunflowers, Oilseed, No. 1", "Tournesol, huile, no 1"), "5960"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sunflowers, Oilseed, No. 2", "Tournesol, huile, no 2"), "5962"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sunflower, Organic", "Tournesol, biologique"), "5964"))

        ' Niger seed (5968) and niger thistle (5742) are separate codes, even though both carry
        ' "Niger" in their English text.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Niger Seed", "Graines de Niger"), "5968"))

        ' Sunola has its own triad, apart from sunflower.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sunola", "Sunola"), "5970"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sunola, Organic", "Sunola, biologique"), "5972"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sunola, Pedigreed Seed", "Sunola, de semences contrôlées"), "5974"))

        ' Triticale ends this block at 5984. Wheat starts at 6000, and this list has no entry from
        ' 5985 to 5999.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Triticale", "Triticale"), "5980"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Triticale, Organic", "Triticale, biologique"), "5982"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Triticale, Pedigreed Seed", "Triticale, de semences contrôlées"), "5984"))
        'Wheat
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat", "Blé"), "6000"))
        ' Feed wheat is split by test weight: 58 lb/bu or more takes 6001, and 52 to 57 lb/bu
        ' takes 6002. A 55 lb/bu lot takes 6002.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, Feed (> = 58 lbs./bu.)", "Blé, fourrager (plus de/équivalent 58 lb/boisseau)"), "6001"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, Feed (52 lbs./bu. to 57 lbs./bu.)", "Blé, fourrager (52 lb/boisseau à 57 lb/boisseau)"), "6002"))
        ' Two wheat series run side by side. Codes 6005–6170 and 6315–6723 carry "CWB" in their
        ' English text, except 6495 and 6500. The plain class codes are 6200–6285 and 6725–6825,
        ' so the same class and grade can appear in both series under different codes.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CPS Red, No. 1", "Blé, CPS roux, no 1, CCB"), "6005"))
        ' CWB CPS wheat is split into red and white, each with No. 1 and No. 2, five apart from
        ' 6005 to 6020. The plain series gives CPS a single code, 6200.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CPS Red No. 2", "Blé, CPS roux, no 2 CCB"), "6010"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CPS White, No. 1", "Blé, CPS blanc, no 1 CCB"), "6015"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CPS White, No. 2", "Blé, CPS blanc, no 2, CCB"), "6020"))
        ' Feed, mixed grain and the two sample entries take 6025 to 6040, five apart, and no wheat
        ' class is named in their English text.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CW Feed", "Blé, CCB, fourrager OC"), "6025"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWB, CW, Mixed Grain", "Blé, CCB, grain mélangé OC"), "6030"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWB, CW Sample acct Fusarium", "Blé, CCB, échantillon OC, fusarié"), "6035"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWB, CW Sample acct Light Weight", "Blé, CCB, échantillon OC, léger"), "6040"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWAD, No. 1", "Blé, CWAD no 1, CCB"), "6045"))
        ' A CWB grade has a general code, then one code per listed protein figure, ten apart. CWAD
        ' No. 1 is 6045, with 11.0 at 6050 up to 15.0 at 6090. CWAD No. 2 is 6100, with 11.0 at
        ' 6105 up to 15.0 at 6145.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWAD, No. 1 (11.0)", "Blé, CWAD no 1 (11,0), CCB"), "6050"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWAD, No. 1 (12.0)", "Blé, CWAD no 1 (12,0), CCB"), "6060"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWAD, No. 1 (13.0)", "Blé, CWAD no 1 (13,0), CCB"), "6070"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWAD, No. 1 (14.0)", "Blé, CWAD no 1 (14,0), CCB"), "6080"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWAD, No. 1 (15.0)", "Blé, CWAD no 1 (15,0), CCB"), "6090"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWAD, No. 2", "Blé, CWAD no 2, CCB"), "6100"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWAD, No. 2 (11.0)", "Blé, CWAD no 2 (11,0), CCB"), "6105"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWAD, No. 2 (12.0)", "Blé, CWAD no 2 (12,0), CCB"), "6115"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWAD, No. 2 (13.0)", "Blé, CWAD no 2 (13,0), CCB"), "6125"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWAD, No. 2 (14.0)", "Blé, CWAD no 2 (14,0), CCB"), "6135"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWAD, No. 2 (15.0)", "Blé, CWAD no 2 (15,0), CCB"), "6145"))
        ' CWAD No. 3 lists one protein figure, 13.0 at 6160, and No. 4 (6165) and No. 5 (6170)
        ' have none. Only No. 1 and No. 2 follow the full ten-apart protein layout.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWAD, No. 3", "Blé, CWAD no 3, CCB"), "6155"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWAD, No. 3 (13.0)", "Blé, CWAD no 3 (13,0), CCB"), "6160"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWAD, No. 4", "Blé, CWAD no 4, CCB"), "6165"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWAD, No. 5", "Blé, CWAD no 5, CCB"), "6170"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CPS", "Blé, CPS"), "6200"))
        ' Plain CWAD grades No. 1 to No. 4 take 6210, 6212, 6215 and 6217, with steps of two and
        ' three in turn. Plain CWAD has no No. 5, unlike CWB CWAD at 6170.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWAD, No. 1", "Blé, CWAD no 1"), "6210"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWAD, No. 2", "Blé, CWAD no 2"), "6212"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWAD, No. 3", "Blé, CWAD no 3"), "6215"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWAD, No. 4", "Blé, CWAD no 4"), "6217"))
        ' Plain CWES has one code, 6225, with no grades. The CWB series splits it into four codes
        ' at 6315 to 6330.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWES", "Blé, CWES"), "6225"))
        ' Plain CWHWS and CWRS grades split protein into three bands, listed as under 12.5, over
        ' 14, then 12.6 to 13.9. Codes ascend in that listing order, so the middle band has the
        ' highest code: CWRS No. 1 is 6250, 6252 and 6255.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWHWS, No. 1 (<12.5)", "Blé, CWHWS no 1 (<12,5)"), "6230"))
        ' Within each plain CWHWS and CWRS run the codes rise by two, then three, then two, and so
        ' on: 6230, 6232, 6235, 6237. The pattern breaks between the two classes, with a step of
        ' five from 6245 to 6250.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWHWS, No. 1 (>14.0)", "Blé, CWHWS no 1 (>14,0)"), "6232"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWHWS, No. 1 (12.6 – 13.9)", "Blé, CWHWS no 1 (12,6-13,9)"), "6235"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWHWS, No. 2 (<12.5)", "Blé, CWHWS no 2 (<12,5)"), "6237"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWHWS, No. 2 (>14.0)", "Blé, CWHWS no 2 (>14,0)"), "6240"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWHWS, No. 2 (12.6 – 13.9)", "Blé, CWHWS no 2 (12,6-13,9)"), "6242"))
        ' Plain CWHWS No. 3 (6245) has no protein split, whereas CWRS carries the split through
        ' No. 3.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWHWS, No. 3", "Blé, CWHWS no 3"), "6245"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRS, No. 1 (<12.5)", "Blé, CWRS no 1 (<12,5)"), "6250"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRS, No. 1 (>14)", "Blé, CWRS no 1 (>14)"), "6252"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRS, No. 1 (12.6 – 13.9)", "Blé, CWRS no 1 (12,6-13,9)"), "6255"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRS, No. 2 (<12.5)", "Blé, CWRS no 2 (<12,5)"), "6257"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRS, No. 2 (>14)", "Blé, CWRS no 2 (>14)"), "6260"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRS, No. 2 (12.6 – 13.9)", "Blé, CWRS no 2 (12,6-13,9)"), "6262"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRS, No. 3 (<12.5)", "Blé, CWRS no 3 (<12,5)"), "6265"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRS, No. 3 (>14)", "Blé, CWRS no 3 (>14)"), "6267"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRS, No. 3 (12.6 – 13.9)", "Blé, CWRS no 3 (12,6-13,9)"), "6270"))
        ' CWRS No. 4 (6272) has no protein split.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRS, No. 4", "Blé, CWRS no 4"), "6272"))
        ' CWRW, CWRWS and CWSWS each have one plain code, five apart from 6275 to 6285. The next
        ' entry is CWB CWES at 6315.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRW", "Blé, CWRW"), "6275"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRWS", "Blé, CWRWS"), "6280"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWSWS", "Blé, CWSWS"), "6285"))
        ' CWB CWES lists only a 12.5 protein figure, placed five above each grade's general code:
        ' No. 1 at 6315 and 6320, No. 2 at 6325 and 6330.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWES, No. 1", "Blé, CWES no 1, CCB"), "6315"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWES, No. 1 (12.5)", "Blé, CWES no 1 (12,5), CCB"), "6320"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWES, No. 2", "Blé, CWES no 2, CCB"), "6325"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWES, No. 2 (12.5)", "Blé, CWES no 2 (12,5), CCB"), "6330"))
        ' CWB CWRS uses the same ten-apart protein layout as CWAD: 6340–6380 for No. 1 and
        ' 6395–6435 for No. 2. No. 3 has only 12.0, 13.0 and 14.0, at 6448, 6450 and 6460.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No. 1", "Blé, CWRS no 1, CCB"), "6335"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No. 1 (11.0)", "Blé, CWRS no 1 (11,0), CCB"), "6340"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No. 1 (12.0)", "Blé, CWRS, no1 (12,0), CCB"), "6350"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No. 1 (13.0)", "Blé, CWRS no 1 (13,0), CCB"), "6360"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No. 1 (14.0)", "Blé, CWRS no 1 (14,0), CCB"), "6370"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No. 1 (15.0)", "Blé, CWRS no 1 (15,0), CCB"), "6380"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No. 2", "Blé, CWRS no 2, CCB"), "6390"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No. 2 (11.0)", "Blé, CWRS no 2 (11,0), CCB"), "6395"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No. 2 (12.0)", "Blé, CWRS no 2 (12,0), CCB"), "6405"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No. 2 (13.0)", "Blé, CWRS no 2 (13,0), CCB"), "6415"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No. 2 (14.0)", "Blé, CWRS no 2 (14,0), CCB"), "6425"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No. 2 (15.0)", "Blé, CWRS no 2 (15,0), CCB"), "6435"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No. 3", "Blé, CWRS no 3, CCB"), "6445"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No. 3 (12.0)", "Blé, CWRS no 3 (12,0), CCB"), "6448"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No. 3 (13.0)", "Blé, CWRS no 3 (13,0), CCB"), "6450"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No 3 (14.0)", "Blé, CWRS no 3 (14,0), CCB"), "6460"))
        ' CWB CWRS No. 4 (6470) has no protein figures, and CWB CWRW follows at 6475.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRS, No. 4", "Blé, CWRS no 4, CCB"), "6470"))
        ' CWB CWRW lists only an 11.5 protein figure, for No. 1 (6480) and No. 2 (6490).
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRW, No. 1", "Blé, CWRW no 1, CCB"), "6475"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRW, No. 1 (11.5)", "Blé, CWRW no 1 (11,5), CCB"), "6480"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRW, No. 2", "Blé, CWRW no 2, CCB"), "6485"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRW, No. 2 (11.5)", "Blé, CWRW no 2 (11,5), CCB"), "6490"))
        ' The English text of 6495 and 6500 has no "CWB", even though both codes sit inside the
        ' CWB range.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRW, Organic", "Blé, CWRW, biologique"), "6495"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRW, Pedigreed Seed", "Blé, CWRW, de semences contrôlées"), "6500"))
        ' CWB CWRWS has no general code per grade. Both grades are listed only by protein figure,
        ' 12.0 to 14.0, ten apart, at 6510 to 6530 and 6540 to 6560.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRWS, No. 1 (12.0)", "Blé, CWRWS no 1 (12,0), CCB"), "6510"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRWS, No. 1 (13.0)", "Blé, CWRWS no 1 (13,0), CCB"), "6520"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRWS, No. 1 (14.0)", "Blé, CWRWS no 1 (14,0), CCB"), "6530"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRWS, No. 2 (12.0)", "Blé, CWRWS no 2 (12,0), CCB"), "6540"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRWS, No. 2 (13.0)", "Blé, CWRWS no 2 (13,0), CCB"), "6550"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWRWS, No. 2 (14.0)", "Blé, CWRWS no 2 (14,0), CCB"), "6560"))
        ' CWB CWSWS No. 1 and No. 2 are marked over 10.8. The "Sel." grades split into under 9.9
        ' and 9.9 to 10.8, so a Sel. No. 1 lot at 10.2 takes 6583.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWSWS, No. 1 (>10.8)", "Blé, CWSWS no 1, (>10.8), CCB"), "6567"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWSWS, No. 2 (>10.8)", "Blé, CWSWS no 2, (>10.8), CCB"), "6572"))
        ' CWB CWSWS No. 3 (6575) has no protein band, unlike No. 1 and No. 2 above it.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWSWS, No. 3", "Blé, CWSWS no 3, CCB"), "6575"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWSWS, Sel. No. 1 (<9.9)", "Blé, CWSWS, Sél. no 1 (<9.9), CCB"), "6582"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWSWS, Sel. No. 1 (9.9-10.8)", "Blé, CWSWS, Sél. no 1 (9.9-10.8), CCB"), "6583"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWSWS, Sel. No. 2 (<9.9)", "Blé, CWSWS, Sél. no 2, (<9.9), CCB"), "6587"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWSWS, Sel. No. 2 (9.9-10.8)", "Blé, CWSWS, Sél. no 2, (9.9-10.8), CCB"), "6588"))
        ' CWB CWHWS repeats the CWB CWRS shape: a general code per grade, then protein figures ten
        ' apart, 6595 to 6635 for No. 1 and 6650 to 6690 for No. 2. No. 2 (13.0) is 6650 + 20 =
        ' 6670.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 1", "Blé, CWHWS no 1, CCB"), "6590"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 1 (11.0)", "Blé, CWHWS no 1 (11,0), CCB"), "6595"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 1 (12.0)", "Blé, CWHWS no 1 (12,0), CCB"), "6605"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 1 (13.0)", "Blé, CWHWS no 1 (13,0), CCB"), "6615"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 1 (14.0)", "Blé, CWHWS no 1 (14,0), CCB"), "6625"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 1 (15.0)", "Blé, CWHWS no 1 (15,0), CCB"), "6635"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 2", "Blé, CWHWS no 2, CCB"), "6645"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 2 (11.0)", "Blé, CWHWS no 2 (11,0), CCB"), "6650"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 2 (12.0)", "Blé, CWHWS no 2 (12,0), CCB"), "6660"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 2 (13.0)", "Blé, CWHWS no 2 (13,0), CCB"), "6670"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 2 (14.0)", "Blé, CWHWS no 2 (14,0), CCB"), "6680"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 2 (15.0)", "Blé, CWHWS no 2, (15,0), CCB"), "6690"))
        ' CWB CWHWS No. 3 has only 12.0, 13.0 and 14.0, at 6703, 6705 and 6715, and No. 4 (6723)
        ' has none.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 3", "Blé, CWHWS no 3, CCB"), "6700"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 3 (12.0)", "Blé, CWHWS no 3 (12,0), CCB"), "6703"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 3 (13.0)", "Blé, CWHWS no 3 (13,0), CCB"), "6705"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 3 (14.0)", "Blé, CWHWS no 3 (14,0), CCB"), "6715"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat CWB, CWHWS, No. 4", "Blé, CWHWS no 4, CCB"), "6723"))
        ' Non-CWB feed wheat (6725) is its own code, distinct from feed by test weight (6001,
        ' 6002) and from CWB CW feed (6025).
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, Non-CWB, Feed", "Blé, hors CCB, fourrager"), "6725"))
        ' Organic feed wheat (6726) takes the code right after non-CWB feed wheat (6725).
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, Feed, Organic", "Blé, biologique, fourrager"), "6726"))
        ' Organic and pedigreed wheat get one code pair per class, mostly five apart. CWRS organic
        ' pedigreed seed (6782) sits between its organic code (6780) and its pedigreed code
        ' (6785).
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CPS Red, Organic", "Blé, CPS roux, biologique"), "6730"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CPS Red, Pedigreed Seed", "Blé, CPS roux, de semences contrôlées"), "6735"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CPS White, Organic", "Blé, CPS blanc, biologique"), "6740"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CPS White, Pedigreed Seed", "Blé, CPS blanc, de semences contrôlées"), "6745"))
        ' After CWAD's pair (6750 and 6755), the next pair starts with CWES at 6770, so this list
        ' has no 6760 or 6765.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWAD, Organic", "Blé, CWAD, biologique"), "6750"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWAD, Pedigreed Seed", "Blé, CWAD, de semences contrôlées"), "6755"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWES, Organic", "Blé, CWES, biologique"), "6770"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWES, Pedigreed Seed", "Blé, CWES, de semences contrôlées"), "6775"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRS, Organic", "Blé, CWRS, biologiques"), "6780"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRS, Organic, Pedigreed Seed", "Blé, CWRS, biologiques, de semences contrôlées"), "6782"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRS, Pedigreed Seed", "Blé, CWRS, de semences contrôlées"), "6785"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRWS, Organic", "Blé, CWRWS, biologique"), "6790"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWRWS, Pedigreed Seed", "Blé, CWRWS, de semences contrôlées"), "6795"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWSWS, Organic", "Blé, CWSWS, biologique"), "6800"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWSWS, Pedigreed Seed", "Blé, CWSWS, de semences contrôlées"), "6805"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWHWS, Organic", "Blé, CWHWS, biologique"), "6810"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, CWHWS, Pedigreed Seed", "Blé, CWHWS, de semences contrôlées"), "6815"))
        ' 6820 and 6825 are organic and pedigreed wheat with no class named. They are the last
        ' wheat codes before 6826.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, Organic", "Blé, biologique"), "6820"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Wheat, Pedigreed Seed", "Blé, de semences contrôlées"), "6825"))
        ' Harvest Discount Allowance is an entry in this list like any commodity, at the top of
        ' the wheat range (6826).
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Harvest Discount Allowance", "Indemnité pour décote des récoltes"), "6826"))

        'Herbs
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Anise", "Anis"), "6850"))
        ' The even herb codes run in English alphabetical order, from anise (6850) to water cress
        ' (6904). The odd codes fill free numbers, so arugula (6851), lemon balm (6881), lavender
        ' (6883) and gingko (6893) break that order, and sorting by code gives a different result
        ' from sorting by English name.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Arugula", "Roquette"), "6851"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Basil", "Basilic"), "6852"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Borage", "Bourrache"), "6854"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chervil", "Cerfeuil"), "6855"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Chives", "Ciboulette"), "6856"))
        ' Cilantro (6858) and Coriander (6862) are separate codes.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Cilantro", "Persil chinois"), "6858"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Comfrey", "Grande consoude"), "6860"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Coriander", "Coriandre"), "6862"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Cumin", "Cumin"), "6864"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Dill", "Aneth"), "6866"))
        ' Echinacea and ginseng are each split into root harvested and establishment stage, with
        ' the root harvested code first: 6867 and 6869, then 6877 and 6879.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Echinacea, Root Harvested", "Échinacée, récolte de racines"), "6867"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Echinacea, Establishment", "Échinacée, établissement"), "6869"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Evening Primrose", "Primevère"), "6870"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fennel", "Fenouil"), "6872"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fenugreek", "Fenugrec"), "6874"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fireweed", "Épilobe à feuilles étroites"), "6876"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Ginseng, Root Harvested", "Ginseng, récolte des racines"), "6877"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Ginseng, Establishment Stage", "Ginseng, en période d’établissement"), "6879"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Marjoram", "Marjolaine"), "6880"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lemon Balm", "Mélisse-citronelle"), "6881"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mint", "Menthe"), "6882"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lavender", "Lavande"), "6883"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Monarada", "Monarada"), "6884"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Oregano", "Origan"), "6886"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Parsley", "Persil"), "6888"))
        ' Rocket (6890) and Arugula (6851) share the French text "Roquette", so the French name
        ' alone does not single out one entry.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rocket", "Roquette"), "6890"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rosemary", "Romarin"), "6892"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Gingko Biloba", "Gingko biloba"), "6893"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sage", "Sauge"), "6894"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("St. Johns Wort", "Millepertuis"), "6896"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Stevia", "Stevia"), "6898"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Summer Savory", "Sarriette"), "6900"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Tarragon", "Estragon"), "6902"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Thyme", "Thym"), "6903"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Water Cress", "Cresson"), "6904"))

        'Okra
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Kenaf", "Kenaf"), "6920"))
        ' Kenaf (6920) and okra (6922) are listed together under the okra heading as separate
        ' codes.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Okra", "Okra"), "6922"))

        'Mushrooms
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mushrooms, Brown", "Champignons, bruns"), "6928"))
        ' Brown mushrooms (6928) and white mushrooms (6929) take consecutive codes.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mushrooms, White", "Champignons, blancs"), "6929"))

        'Maple
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Maple Syrup", "Sirop, d’érable"), "6930"))
        ' Vacuum maple syrup (6931) is a separate code from plain maple syrup (6930).
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Maple Syrup, Vacuum", "Sirop d’érable, emballage sous vide"), "6931"))

        ' Wild rice (6933) is listed here, well away from the cereal grains at 5070 to 5984.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rice, Wild", "Riz, sauvage"), "6933"))
        ' Mustard leaves (6934) are separate from the mustard seed codes at 5850 to 5886.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Mustard Leaves", "Feuille de moutarde"), "6934"))
        ' Oilseed radish (6936) is distinct from the radish seed codes (6938 and 6940) and from
        ' the radish vegetable (7070).
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Oilseed, Radish", "Radis oléifère"), "6936"))

        ' Coastal region harvested sod (6937) is a code apart from harvested sod in general
        ' (6945). Seeded (6941) and growing (6943) sod take their own codes, and radish seed codes
        ' (6938, 6940) sit among them.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sod, acres harvested (BC Coastal Regions)", "Motte, acres moissonné (Régions côtière de la CB)"), "6937"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Radish Seed, Fodder", "Semences de radis fourrager"), "6938"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Radish Seed, Organic", "Graine de radis, biologique"), "6940"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sod, Acres Seeded", "Motte, acres ensemencé"), "6941"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sod, Acres Growing", "Motte, acres grandissant"), "6943"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sod, Acres Harvested", "Motte, acres récoltée"), "6945"))

        ' Sugar beets (6946) and table beets (7000) are separate codes.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Sugar Beets", "Betterave à sucre"), "6946"))

        'Tobaccos
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Tobacco", "Tabac"), "6948"))

        ' Greenhouse fresh cut flowers (6949) and other fresh cut flowers (6951) are separate
        ' commodities.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Flowers, Fresh Cut, Greenhouse", "Fleur, coupée, serre"), "6949"))

        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Flowers, Fresh Cut", "Fleur, coupée"), "6951"))

        'Strawberry and raspberry
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Strawberry, Plants", "Fraise, plant"), "6956"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Raspberry Plants (Canes)", "Framboisier, tige"), "6957"))

        'Bedding Plants
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Bedding Plants", "Plantes à massif"), "6959"))

        ' Christmas trees are staged: 6960 for establishment, 6961 for years 1–2, 6962 for years
        ' 3–5, 6963 for years 6–9 and 6964 for years 9 on. A 4th-year stand takes 6962. Natural
        ' stands take 6965 before harvest and 6966 once harvested.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Christmas Trees, (Establishment)", "Arbres de noël, (implantation)"), "6960"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Christmas Trees, (1st to 2nd years)", "Arbres de noël (années 1 et 2)"), "6961"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Christmas Trees, (3rd to 5th years)", "Arbres de noël, (années 3 à 5)"), "6962"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Christmas Trees, (6th to 9th years)", "Arbres de noël, (années 6 à 9)"), "6963"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Christmas Trees, (9+ years)", "Arbres de noël, (années 9+)"), "6964"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Christmas Trees, Natural Stand, Pre-harvest", "Arbres de Noël, Peuplement naturel aménagé, Avant la récolte"), "6965"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Christmas Trees, Natural Stand, harvested", "Arbres de Noël, Peuplement naturel aménagé, Récoltés"), "6966"))

        'Beans
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Adzuki", "Haricot Adzuki"), "6970"))
        ' These bean codes, 6970 to 6986, are separate from the graded dry bean classes at 5369 to
        ' 5466. Most step by two, with green organic (6975) and fresh snap (6983) on the odd
        ' number after their plain entries.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Broad", "Gourgane"), "6972"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Green", "Haricot vert"), "6974"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Green, Organic", "Haricot, vert, biologique"), "6975"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Jacob", "Haricot Jacob"), "6976"))
        ' Broad beans (6972, French "Gourgane") and fababeans (5350 to 5360, French "Féverole")
        ' are listed as different commodities.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Bean, Lima", "Haricot de Lima"), "6978"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Bean, Mung", "Haricot mungo"), "6980"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Snap", "Haricot mange-tout"), "6982"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Snap, Fresh", "Haricot mange-tout, frais"), "6983"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Soldier", "Haricot soldat"), "6984"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beans, Wax", "Haricots jaunes"), "6986"))
        ' Seabuckthorn leaves (6988) are a different commodity from seabuckthorn berries (5022).
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Seabuckthorn, Leaves", "Argousier, feuille"), "6988"))

        'Potatoes
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Potatoes, Processing", "Pomme de terre, de transformation"), "6990"))
        ' The potato codes step by one at first (processing 6990, organic 6991, seed 6992), then
        ' by two to sweet (6994) and table (6996). Seed potato classes get their own codes at 7200
        ' to 7206.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Potatoes, Organic", "Pomme de terre, biologique"), "6991"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Potatoes, Seed", "Pomme de terre (semences)"), "6992"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Potatoes, Sweet", "Patate, sucrée"), "6994"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Potatoes, Table", "Pomme de terre (table)"), "6996"))

        'Veg
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Asparagus", "Asperge"), "6998"))
        ' The even vegetable codes run in English alphabetical order from asparagus (6998) to
        ' zucchini (7098). The odd codes fill free numbers out of that order, for example edible
        ' flowers (7035), hazelnuts (7039), gourds (7069) and organic kale (7099).
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Beets", "Betterave"), "7000"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Bok Choi", "Pak-choï"), "7002"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Broccoflower", "Brocofleur"), "7004"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Broccoli", "Brocoli"), "7006"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Brussel Sprouts", "Chou de Bruxelles"), "7008"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Cabbage", "Chou"), "7010"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Cabbage, Chinese", "Pé-tsai"), "7012"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Carrots", "Carotte"), "7014"))
        ' Organic vegetable variants take the base code + 1: carrots 7014 and 7015, garlic 7036
        ' and 7037, leeks 7046 and 7047, lettuce 7048 and 7049, onions 7056 and 7057, spinach 7082
        ' and 7083, and Swiss chard 7086 and 7087.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Carrots, Organic", "Carotte, biologique"), "7015"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Cauliflower", "Chou-fleur"), "7016"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Celery", "Céleri"), "7018"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Collards", "Chou rosette"), "7020"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Corn, Sweet", "Maïs sucré"), "7022"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Cucumbers", "Concombre"), "7024"))
        ' Cucumbers have three codes two apart: plain at 7024, English at 7026 and greenhouse at
        ' 7028. Gherkins (7038) are a separate entry.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Cucumber, English", "Concombre, anglais"), "7026"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Cucumbers, Greenhouse", "Concombre, de serre"), "7028"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Egg Plant", "Aubergine"), "7030"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Endive", "Endive"), "7032"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Fiddle Heads", "Fougère-de-terre"), "7034"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Edible Flowers", "Fleurs comestibles"), "7035"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Garlic", "Ail"), "7036"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Garlic, Organic", "Ail, biologique"), "7037"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Gherkins", "Concombre des Antilles"), "7038"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Hazelnuts", "Noisette"), "7039"))
        ' Horseradish is split by use: condiment (7040) and enzyme (7042).
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Horseradish, Condiment", "Raifort (condiment)"), "7040"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Horseradish, Enzyme", "Raifort, enzyme"), "7042"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Kohlrabi", "Chou-rave"), "7044"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Leeks", "Poireau"), "7046"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Leeks, Organic", "Poireau, biologique"), "7047"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lettuce", "Laitue"), "7048"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lettuce, Organic", "Laitue, biologique"), "7049"))
        ' Lettuce runs plain 7048, organic 7049, greenhouse 7050 and romaine 7052. The greenhouse
        ' code is base + 2 here, as greenhouse peppers (7066) are after green peppers (7064).
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lettuce, Greenhouse", "Laitue, de serre"), "7050"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Lettuce, Romaine", "Laitue romaine"), "7052"))
        ' Melons (7054), watermelon (7096) and cantaloupes (5036) are three separate codes.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Melons", "Melon"), "7054"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Onions", "Oignon"), "7056"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Onions, Organic", "Oignon, biologique"), "7057"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Parsnips", "Panais"), "7058"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Peas, Green, Fresh", "Pois, vert, frais"), "7060"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Peas, Sweet", "Pois de senteur"), "7062"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Peppers, Green", "Poivron (vert)"), "7064"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Peppers, Greenhouse", "Poivron, de serre"), "7066"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Pumpkin", "Citrouille"), "7068"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Gourds", "Gourde"), "7069"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Radish", "Radis"), "7070"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rhubarb", "Rhubarbe"), "7072"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rhubarb Plants", "Rhubarbe, plant"), "7073"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Rutabagas", "Rutabaga"), "7074"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Salsify", "Salsifis"), "7076"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Scorzonera", "Scorsonère"), "7078"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Shallots", "Échalote"), "7080"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Spinach", "Épinard"), "7082"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Spinach, Organic", "Épinard, biologique"), "7083"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Squash", "Courge"), "7084"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Swiss Chard", "Bette à carde"), "7086"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Swiss Chard, Organic", "Bette à carde, biologique"), "7087"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Tomatoes", "Tomate"), "7088"))
        ' Tomatoes take three codes two apart: plain at 7088, greenhouse cherry at 7090 and
        ' greenhouse at 7092.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Tomatoes, Cherry, Greenhouse", "Tomate-cerise"), "7090"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Tomatoes, Greenhouse", "Tomate, de serre"), "7092"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Turnips", "Navet"), "7094"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Watermelon", "Melon d’eau"), "7096"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Zucchini", "Zucchini"), "7098"))
        ' Organic kale (7099) has no plain kale entry in this list and takes the odd code after
        ' zucchini.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Kale, Organic", "Chou frisé, biologique"), "7099"))

        'Grc-tree
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Plants, Potted", "Plantes en pot"), "7101"))
        ' Potted plants (7101) come before the perennial sizes, which step by two from
        ' plugs/liners (7102) through 4 inch and 1 and 2 gallon indoor to 1 and 2 gallon field or
        ' container (7112).
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Perennials, Plugs/Liners", "Vivaces, mottes/plants repiqués"), "7102"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Perennials, 4 inch", "Vivaces, 4 po"), "7104"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Perennials, 1 gallon, Indoor", "Vivaces, 1 gallon, intérieur"), "7106"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Perennials, 2 gallon, Indoor", "Vivaces, 2 gallons, intérieur"), "7108"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Perennials, 1 gallon, Field/Container", "Vivaces, 1 gallon, plein champ/conteneur"), "7110"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Perennials, 2 gallon, Field/Container", "Vivaces, 2 gallons, plein champ/conteneur"), "7112"))

        'Trees and shrubs
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Trees and Shrubs, Plugs/Liners", "Arbres et arbustes, mottes/plants repiqués"), "7114"))
        ' Trees and shrubs follow the perennial size list but add a 5 gallon size, indoor (7122)
        ' and field (7128). The odd codes 7115, 7117 and 7129 hold the ball-and-burlap and caliper
        ' field stock entries.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Trees and Shrubs, high value ball and burlap, field stock", "Arbres et arbustes, produits de champ de grande valeur obtenus selon la méthode de la mette et jute"), "7115"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Trees and Shrubs, 4 inch", "Arbres et arbustes, 4 po"), "7116"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Trees and Shrubs, Ball and Burlap, Field", "Arbre et arbuste, motte et jute, de champ"), "7117"))
        ' Indoor sizes run 1, 2 and 5 gallon at 7118 to 7122, and field or container sizes repeat
        ' them at 7124 to 7128. So a field code is its indoor code + 6: 2 gallon indoor at 7120
        ' gives 7126.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Trees and Shrubs, 1 gallon, Indoor", "Arbres et arbustes, 1 gallon, intérieur"), "7118"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Trees and Shrubs, 2 gallon, Indoor", "Arbres et arbustes, 2 gallons, intérieur"), "7120"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Trees and Shrubs, 5 gallon, Indoor", "Arbres et arbustes, 5 gallons, intérieur"), "7122"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Trees and Shrubs, 1 gallon, Field/Container", "Arbres et arbustes, 1 gallon, plein champ/conteneur"), "7124"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Trees and Shrubs, 2 gallon, Field/Container", "Arbres et arbustes, 2 gallons, plein champ/conteneur"), "7126"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Trees and Shrubs, 5 gallon, Field/Container", "Arbres et arbustes, 5 gallons, plein champ/conteneur"), "7128"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Trees and Shrubs, Caliper, Field Stock", "Arbre et arbuste, calibre, de champ"), "7129"))
        ' Field grown perennial rootstock (7134) comes after the trees and shrubs block, apart
        ' from the other perennials at 7102–7112.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Perennials, Rootstock, Field Grown", "Vivaces, rhizomes, cultivés en plein"), "7134"))

        'Seed Potato.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Potatoes, Mini-tuber", "Pommes de terre, minitubercules"), "7200"))
        ' Seed potato classes step by two from mini-tuber (7200) through pre-elite and Elite 1 to
        ' Elite 2 (7206). This list has no Elite 3 or later class.
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Potatoes, Pre-elite", "Pommes de terre, Pré-élite"), "7202"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Potatoes, Elite 1", "Pommes de terre, Élite 1"), "7204"))
        lst.Add(New clsGXAgriStabilityCommodities(1, Translate("Potatoes, Elite 2", "Pommes de terre, Élite 2"), "7206"))


    End Sub

End Class
End Namespace
