' Fills a caller-supplied list with a fixed catalogue of crop, forage, seed, herb, vegetable and
' nursery entries. Each entry is built from the constant 1, the text that utlCmn.Translate returns
' for an English and a French wording, and a four-digit code held as a string. The single shared
' method keeps no state of its own. Everything it produces is appended to the list it is handed,
' after whatever that list already holds. Entries go in strictly ascending code order with no code
' repeated, so the appended part of the list follows numeric code order.
Namespace AEDB
Partial Friend Class prvGXAgriStabilityCommodities

	''' <summary>
	''' Appends every entry with lst.Add in source order and never clears, checks or sorts lst.
	''' Calling it twice on one list therefore gives each code twice, and entries already in the
	''' list stay ahead of these. Because lst is a reference passed ByVal, the caller sees the
	''' additions, but the method cannot substitute a different list. Passing Nothing makes the
	''' first lst.Add throw a NullReferenceException before any entry is added.
	''' </summary>
	Public Shared Sub LoadNorthCrops(ByVal lst As List(Of clsGXAgriStabilityCommodities))
		' Every entry passes three arguments in the same order: the constant 1, the result of
		' utlCmn.Translate, and the code as a string literal. Translate receives the English
		' wording first and the French second, positionally, so a new entry has to keep that
		' order. The description stored is whatever Translate returns while the list is being
		' built. At "4995" this is the lowest code in the list, and every later code is larger
		' than the one before it.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grapes (Planting Year)", "Raisins (année de plantation)"), "4995"))
		' The four grape entries, 4995 to 4998, are consecutive codes that differ only by the
		' growth stage in brackets. The same pattern is used later for high bush blueberries and
		' Christmas trees, where the stage lives only in the description text.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grapes (Non-Bearing Year)", "Raisins (année sans récolte)"), "4996"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grapes (Year 1 of production)", "Raisins (année de production 1)"), "4997"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grapes (Year 2+ of production)", "Raisins (année de production 2+)"), "4998"))
		' Berry codes run from 5000 to 5024 with gaps, for example 5001 then 5004, and 5012 then
		' 5016. Numbers in the gaps are simply not added, so no position in the list can be worked
		' out from a code by arithmetic, and a lookup has to compare the code string itself.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Blackberries", "Mûre"), "5000"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Blackberry Plants", "Mûres, plants"), "5001"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Blueberries, Lowbush", "Bleuet nain"), "5004"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Blueberry Plants", "Bleuets, plants"), "5005"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Cranberries", "Canneberges"), "5006"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Currants, Black", "Groseille, noir"), "5007"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Currants, Red", "Groseille, rouge"), "5009"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Elderberries", "Baie de sureau"), "5010"))
		' Currants, Bushes sits at 5011, between Elderberries 5010 and Gooseberries 5012. Entries
		' follow code order rather than the grouping of their descriptions, so the black and red
		' currant entries at 5007 and 5009 are not next to it in the list.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Currants, Bushes", "Groseillier"), "5011"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Gooseberries", "Groseille"), "5012"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Loganberries", "Mûre de Logan"), "5016"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Raspberries", "Framboise"), "5018"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Saskatoon Berries", "Saskatoon"), "5020"))
		' Haskap passes the same text as both the English and the French wording, so its
		' description is the same whichever one Translate returns. Several later entries do the
		' same, including Kamut, Quinoa, Millet, Linola, Sunola and Stevia.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Haskap", "Haskap"), "5021"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Seabuckthorn, Berries", "Argousier, baie"), "5022"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Strawberries", "Fraise"), "5024"))
		' Apples and Apples, Organic take consecutive codes, 5030 and 5031. The single-description
		' entries that follow step by 2 from 5032 to 5058. An organic variant therefore cannot be
		' found by adding one fixed amount to its base code across the list.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Apples", "Pommes"), "5030"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Apples, Organic", "Pommes, biologique"), "5031"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Apricots", "Abricot"), "5032"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Artichokes", "Artichaut"), "5034"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Cantaloupes", "Cantaloup"), "5036"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Cherries, Sour", "Cerise (sûre)"), "5038"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Cherries, Sweet", "Cerise (douce)"), "5040"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grapefruit", "Pamplemousse"), "5042"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Kiwi Fruit", "Kiwi"), "5044"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lemons", "Citron"), "5046"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Nectarines", "Nectarine"), "5048"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Oranges", "Orange"), "5050"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Peaches", "Pêche"), "5052"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Pears", "Poire"), "5054"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Plums", "Prune"), "5056"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Prunes", "Pruneau"), "5058"))
		' The six high bush blueberry entries, 5059 to 5064, share the prefix "Blueberries, High
		' bush" and differ only by the stage in brackets. Each stage is its own code, so anything
		' that treats them as a group has to match that code range or the shared prefix.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Blueberries, High bush (Planting Year)", "Bleuets en corymbes (année de plantation)"), "5059"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Blueberries, High bush (Non-Bearing Year)", "Bleuets en corymbes (année sans récolte)"), "5060"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Blueberries, High bush (Years 1 to 2 of Production)", "Bleuets en corymbes (années de production 1 et 2)"), "5061"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Blueberries, High bush (Years 3 to 6 of Production)", "Bleuets en corymbes (années de production 3 à 6)"), "5062"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Blueberries, High bush (Years 7 to 9 of Production)", "Bleuets en corymbes (années de production 7 à 9)"), "5063"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Blueberries, High bush (Years 10+ of Production)", "Bleuets en corymbes (années de production 10+)"), "5064"))
		' The two wine entries take the adjacent codes 5066 and 5067, breaking the step of 2
		' around them. The next code added is 5070.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Wine (Bottled)", "Vin (embouteillé)"), "5066"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Wine (Bulk/pre-bottled)", "Vin (en vrac / préembouteillé)"), "5067"))
		' Kamut, Quinoa and Spelt each form the same triple of base, Organic and Pedigreed Seed,
		' two apart. For example, Kamut is 5070, 5072 and 5074, and Spelt is 5082, 5084 and 5086.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Kamut", "Kamut"), "5070"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Kamut, Organic", "Kamut, biologique"), "5072"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Kamut, Pedigreed Seed", "Kamut, de semences contrôlées"), "5074"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Quinoa", "Quinoa"), "5076"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Quinoa, Organic", "Quinoa, biologique"), "5078"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Quinoa, Pedigreed Seed", "Quinoa, de semences contrôlées"), "5080"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Spelt", "Épeautre"), "5082"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Spelt, Organic", "Épeautre, biologique"), "5084"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Spelt, Pedigreed Seed", "Épeautre, de semences contrôlées"), "5086"))
		' Barley does not follow that triple. The base entry is 5100, Barley, Organic is 5200, and
		' Barley, Pedigreed Seed is 5215, with the organic six-row and two-row entries at 5204 to
		' 5211 in between. Variant codes cannot be computed from a base code, so each one has to
		' be taken from its literal.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Barley", "Orge"), "5100"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Barley, Organic", "Orge, biologique"), "5200"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Barley, Organic, Feed", "Orge, biologique, fourragère"), "5204"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Barley, Organic Six-Row", "Orge à six rangs, biologique"), "5205"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Barley, Organic Six-Row, Pedigreed", "Orge à six rangs, biologique, de semences contrôlées"), "5206"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Barley, Organic Two-Row", "Orge à deux rangs, biologique"), "5210"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Barley, Organic Two-Row, Pedigreed", "Orge à deux rangs, biologique, de semences contrôlées"), "5211"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Barley, Pedigreed Seed", "Orge, de semences contrôlées"), "5215"))
		' Buckwheat has only its Organic and Pedigreed Seed entries, 5246 and 5248, and no plain
		' Buckwheat entry. The same shape, with variants but no base, recurs for chickpeas,
		' fababeans, most named bean types, lentils, mustard and safflower.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Buckwheat, Organic", "Sarrasin, biologique"), "5246"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Buckwheat, Pedigreed Seed", "Sarrasin, de semences contrôlées"), "5248"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Canary Seed", "Graine de canaris"), "5250"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Canary Seed, Organic", "Graine à canaris, biologique"), "5252"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Canary Seed, Pedigreed Seed", "Graine à canaris, de semences contrôlées"), "5254"))
		' Rapeseed, High Erucic Acid at 5259 comes just before Canola, Argentine at 5260. Code
		' order therefore places it ahead of the canola entries even though its description starts
		' with a different word.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rapeseed, High Erucic Acid", "Colza, teneur élevée en acide érucique"), "5259"))
		' Canola has two groups, Argentine from 5260 to 5272 and Polish from 5274 to 5286. Each
		' group has a base, Organic, Pedigreed Seed and Sample entry. The gap from base to Organic
		' is 8 in both groups (5260 to 5268, and 5274 to 5282), and the later variants step by 2.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Canola, Argentine", "Canola, argentin"), "5260"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Canola, Argentine, Organic", "Canola, argentin, biologique"), "5268"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Canola, Argentine, Pedigreed Seed", "Canola, argentin, de semences contrôlées"), "5270"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Canola, Argentine, Sample", "Canola, argentin, échantillon"), "5272"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Canola, Polish", "Canola, polonais"), "5274"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Canola, Polish, Organic", "Canola, polonais, biologique"), "5282"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Canola, Polish, Pedigreed Seed", "Canola, polonais, de semences contrôlées"), "5284"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Canola, Polish, Sample", "Canola, polonais, échantillon"), "5286"))
		' Caraway Seed returns to the plain triple with a step of 2: 5290, 5292 and 5294.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Caraway Seed", "Graine de carvi"), "5290"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Caraway Seed, Organic", "Graine de carvi, biologique"), "5292"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Caraway Seed, Pedigreed Seed", "Graine de carvi, de semences contrôlées"), "5294"))
		' Each chickpea type (Desi, Large Kabuli and Small Kabuli) contributes only an Organic and
		' a Pedigreed Seed entry two apart, such as 5304 and 5306. The spacing between types is
		' not uniform: 5304 to 5316 is 12, and 5316 to 5326 is 10. Chickpeas, Feed at 5330 comes
		' after all three types.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Chickpeas, Desi, Organic", "Pois chiche, Desi, biologique"), "5304"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Chickpeas, Desi, Pedigreed Seed", "Pois chiche, Desi, de semences contrôlées"), "5306"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Chickpeas, Large Kabuli, Organic", "Pois chiche, gros Kabuli, biologique"), "5316"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Chickpeas, Large Kabuli, Pedigreed Seed", "Pois chiche, gros Kabuli, de semences contrôlées"), "5318"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Chickpeas, Small Kabuli, Organic", "Pois chiche, petit Kabuli, biologique"), "5326"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Chickpeas, Small Kabuli, Pedigreed Seed", "Pois chiche, petit Kabuli, de semences contrôlées"), "5328"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Chickpeas, Feed", "Pois chiche, petit Kabuli, fourrager"), "5330"))
		' Corn, Grain is a plain triple at 5340, 5342 and 5344. It is separate from Corn, Sweet at
		' 7022 and Silage, Corn at 5583, each of which sits at its own code's position further
		' down.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Corn, Grain", "Maïs, grain"), "5340"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Corn, Grain, Organic", "Maïs, grain, biologique"), "5342"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Corn, Grain, Pedigreed Seed", "Maïs, grain, de semences contrôlées"), "5344"))
		' Fababeans have Organic and Pedigreed Seed at 5356 and 5358 plus Fababeans, Feed at 5360,
		' with no base entry.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Fababeans, Organic", "Féverole, biologique"), "5356"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Fababeans, Pedigreed Seed", "Féverole, de semences contrôlées"), "5358"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Fababeans, Feed", "Féverole, échantillon"), "5360"))
		' Beans, Black has a base, an Organic and a Pedigreed Seed entry at 5368, 5369 and 5375.
		' The other named bean types below mostly appear only as Organic and Pedigreed pairs two
		' apart, such as Brown at 5382 and 5384.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Black", "Haricots, noir"), "5368"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Black, Organic", "Haricot, noir, biologique"), "5369"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Black, Pedigreed Seed", "Haricots, noir, des semences contrôlées"), "5375"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Brown, Organic", "Haricot, brun, biologique"), "5382"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Brown, Pedigreed Seed", "Haricot, brun, de semences contrôlées"), "5384"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Cranberry, Organic", "Haricot, canneberge, biologique"), "5392"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Cranberry, Pedigreed Seed", "Haricot, canneberge, de semences contrôlées"), "5394"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Great Northern, Organic", "Haricot, Great Northern, biologique"), "5402"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Great Northern, Pedigreed Seed", "Haricot, Great Northern, de semences contrôlées"), "5404"))
		' Beans, Dry, Red Kidney at 5405 is a plain entry. Its code places it between the Great
		' Northern pair (5402, 5404) and the Dark Red kidney pair (5412, 5414), not beside every
		' kidney entry by name.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Dry, Red Kidney", "Haricot, sec, rouge, commun"), "5405"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Kidney, Dark Red, Organic", "Haricot, commun, rouge foncé, biologique"), "5412"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Kidney, Dark Red, Pedigreed Seed", "Haricot, commun, rouge foncé, de semences contrôlées"), "5414"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Kidney, Light Red, Organic", "Haricot, commun, rouge pâle, biologique"), "5422"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Kidney, Light Red, Pedigreed Seed", "Haricot, commun, rouge pâle, de semences contrôlées"), "5424"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Pink, Organic", "Haricot, rose, biologique"), "5432"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Pink, Pedigreed Seed", "Haricot, rose, de semences contrôlées"), "5434"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Pinto, Organic", "Haricot, Pinto, biologique"), "5442"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Pinto, Pedigreed Seed", "Haricot, Pinto, de semences contrôlées"), "5444"))
		' Beans, Feed at 5446 falls between the Pinto pair (5442, 5444) and the Small Red pair
		' (5454, 5456). A feed entry for a crop is therefore not guaranteed to come last among
		' that crop's entries.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Feed", "Haricot, fourrager"), "5446"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Small Red, Organic", "Haricot, petit rouge, biologique"), "5454"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Small Red, Pedigreed Seed", "Haricot, petit rouge, de semences contrôlées"), "5456"))
		' The navy bean entries are a base at 5457, then Organic and Pedigreed Seed at 5464 and
		' 5466. Beans, Dry, Yellow Eye at 5468 is the last bean code before the dry pea entries
		' begin at 5500.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, White Pea (Navy)", "Haricot, petit rond blanc (Navy)"), "5457"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, White Peas (Navy), Organic", "Haricot, petit rond blanc (Navy), biologique"), "5464"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, White Peas (Navy), Pedigreed Seed", "Haricot, petit rond blanc (Navy), de semences contrôlées"), "5466"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Dry, Yellow Eye", "Haricots, jaunes, secs"), "5468"))
		' Dry peas run from 5500 to 5520. Feed and its organic variant come first, then two
		' organic food colours at 5508 and 5514, then the Maple and Marrowfat types, and finally a
		' single Peas, Dry, Pedigreed Seed entry at 5520.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Peas, Dry, Feed", "Pois secs fourragers"), "5500"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Peas, Dry, Feed, Organic", "Pois, sec, fourrager, biologique"), "5502"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Peas, Dry, Food, Green, Organic", "Pois, sec, alimentaire, vert, biologique"), "5508"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Peas, Dry, Food, Yellow, Organic", "Pois, sec, alimentaire, jaune, biologique"), "5514"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Peas, Dry, Maple", "Pois, Secs, Perdrix"), "5516"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Peas, Dry, Marrowfat", "Pois, Secs, Ridés"), "5518"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Peas, Dry, Pedigreed Seed", "Pois, sec, de semences contrôlées"), "5520"))
		' Camelina is a plain triple at 5540, 5542 and 5544.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Camelina", "Caméline"), "5540"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Camelina, Organic", "Caméline, biologique"), "5542"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Camelina, Pedigreed Seed", "Caméline semences contrôlées"), "5544"))
		' Flax has five entries from 5550 to 5556. Flax, Organic, Pedigreed Seed takes the odd
		' code 5553, between Organic at 5552 and Pedigreed Seed at 5554. Oats use the same slot
		' later: 5902, 5903 and 5904.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Flax", "Graine de lin"), "5550"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Flax, Organic", "Lin, biologique"), "5552"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Flax, Organic, Pedigreed Seed", "Lin, biologique de semences contrôlées"), "5553"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Flax, Pedigreed Seed", "Lin, semences sélectionnées"), "5554"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Flax, Sample", "Graines de lin – échantillon"), "5556"))
		' The forage entries from Alfalfa at 5560 to Swath grazing at 5588 are mostly two apart.
		' Odd codes are placed between two even ones, for example Hay, Timothy at 5579 between
		' Hay, Slough 5578 and Haylage 5580, and Silage, Corn at 5583.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Alfalfa", "Luzerne, déshydratée"), "5560"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Greenfeed", "Fourrage vert"), "5562"))
		' Alfalfa appears under several codes: 5560 and the hay entries 5564 to 5570 here, and the
		' seed entries 5600 to 5603 further down. Each has its own English description and its own
		' code.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hay, Alfalfa", "Luzerne"), "5564"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hay, Alfalfa, Organic", "Foin, Luzerne, Biologique"), "5566"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hay, Alfalfa/Brome", "Luzerne/brome"), "5568"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hay, Alfalfa/Grass", "Foin, luzerne/graminée"), "5570"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hay, Clover", "Foin, trèfle"), "5572"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hay, Grass", "Foin de graminées"), "5574"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hay, Other", "Autre foin"), "5576"))
		' The French text "spartine pectinée" is used here and again for Native, Prairie Cordgrass
		' at 5689, so French descriptions are not unique across entries. Because the codes are
		' strictly ascending, the code string is the only field shown here that is distinct for
		' every entry.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hay, Slough", "Foin, spartine pectinée"), "5578"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hay, Timothy", "Foin, phléole des prés"), "5579"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Haylage", "Ensilage mi-fané"), "5580"))
		' Millet at 5582 is a separate entry from Millet, Common Seed at 5700 and Millet,
		' Pedigreed Seed at 5702. The three are far apart in the list because each sits at its
		' code's position.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Millet", "Millet"), "5582"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Silage, Corn", "Ensilage, Maïs"), "5583"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Silage", "Ensilage"), "5584"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Straw", "Paille"), "5586"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Swath grazing", "Pâturage en andain"), "5588"))
		' The eight wheatgrass seed entries use the unbroken run 5592 to 5599. The four
		' common-seed kinds come first and the four pedigreed kinds follow in the same kind order,
		' so within this run each pedigreed code is its common code plus 4. For example, Crested
		' is 5592 and 5596, and Pubescent is 5595 and 5599.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Wheat, Crested, Common Seed", "L’herbe, le blé, agropyre à crête, de semences communes"), "5592"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Wheat, Intermediate Common Seed", "L’herbe, le blé, intermédiaire, de semences communes"), "5593"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Wheat, Slender Common Seed", "L’herbe, le blé, maigre, de semences communes"), "5594"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Wheat, Pubescent Common Seed", "L’herbe, le blé, pubescent, de semences communes"), "5595"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Wheat, Crested, Pedigreed Seed", "L’herbe, le blé, agropyre à crête, de semences contrôlées"), "5596"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Wheat, Intermediate Pedigreed Seed", "L’herbe, le blé, de semences contrôlées intermédiaire"), "5597"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Wheat, Slender Pedigreed Seed", "L’herbe, le blé, de semences contrôlées maigre"), "5598"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Wheat, Pubescent Pedigreed Seed", "L’herbe, le blé, de semences contrôlées pubescent"), "5599"))
		' From here most forage seed kinds come as a Common Seed and Pedigreed Seed pair two
		' apart, for example Alfalfa at 5600 and 5602, and Bentgrass at 5604 and 5606. Alfalfa
		' adds an Organic, Seed entry at 5603, one above its pedigreed code.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Alfalfa, Common Seed", "Luzerne, de semences communes"), "5600"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Alfalfa, Pedigreed Seed", "Luzerne, de semences contrôlées"), "5602"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Alfalfa, Organic, Seed", "Luzerne, de semences biologiques"), "5603"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Bentgrass, Common Seed", "Agrostide, de semences communes"), "5604"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Bentgrass, Pedigreed Seed", "Agrostide, de semences contrôlées"), "5606"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Birdsfoot Trefoil, Common Seed", "Lotier corniculé, de semences communes"), "5608"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Birdsfoot Trefoil, Pedigreed Seed", "Lotier corniculé, de semences contrôlées"), "5610"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Blue Grama, Common Seed", "Boutelou gracieux, de semences communes"), "5612"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Blue Grama, Pedigreed Seed", "Boutelou gracieux, de semences contrôlées"), "5614"))
		' Entries whose English description starts with Native take odd codes placed among the
		' even-numbered pairs. This one is 5615, right after the Blue Grama pair at 5612 and 5614.
		' Later ones are 5659, 5683, 5685, 5687, 5689, 5691, 5693 and 5695.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Native, Sideoats Grama", "Indigène, boutelou unilatéral"), "5615"))
		' Clover, Organic, Seed at 5619 comes before every named clover pair. The red clover
		' entries are not in this group at all but at 5731 to 5734, since placement follows code
		' order.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Clover, Organic, Seed", "Trèfle, biologique, de semences"), "5619"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Clover, Alsike, Common Seed", "Trèfle hybride, de semences communes"), "5620"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Clover, Alsike, Pedigreed Seed", "Trèfle hybride, de semences contrôlées"), "5622"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Clover, Kura, Common Seed", "Trèfle kura, de semences communes"), "5624"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Clover, Kura, Pedigreed Seed", "Trèfle kura, de semences contrôlées"), "5626"))
		' Clover, Other has only a Common Seed entry, as do Fescues, Other at 5652 and Grass,
		' Other at 5676. A common entry cannot be assumed to have a pedigreed partner.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Clover, Other, Common Seed", "Trèfle, autre, de semences communes"), "5628"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Clover, Sweet, Common Seed", "Mélilot, de semences communes"), "5636"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Clover, Sweet, Pedigreed Seed", "Mélilot, de semences contrôlées"), "5638"))
		' Fescue codes run from 5640 to 5652 as pairs two apart. Tall fescue is split into Forage
		' (5644, 5646) and Turf (5648, 5650), each with its own pair of codes.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Fescue, Meadow, Common Seed", "Fétuque des prés, de semences communes"), "5640"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Fescue, Meadow, Pedigreed Seed", "Fétuque des prés, de semences contrôlées"), "5642"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Fescue, Tall, Forage, Common Seed", "Fétuque, élevée, fourragère, de semences communes"), "5644"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Fescue, Tall, Forage, Pedigreed Seed", "Fétuque, élevée, fourragère, de semences contrôlées"), "5646"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Fescue, Tall, Turf, Common Seed", "Fétuque, élevée, de placage, de semences communes"), "5648"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Fescue, Tall, Turf, Pedigreed Seed", "Fétuque, élevée, de placage, de semences contrôlées"), "5650"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Fescues, Other, Common Seed", "Fétuque, autre, de semences communes"), "5652"))
		' Grass, Green Needle is a pair at 5656 and 5658. Native, Needle and Thread takes the next
		' odd code, 5659, before the Indian grass pair starts at 5660.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Green Needle, Common Seed", "Stipe verte, de semences communes"), "5656"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Green Needle, Pedigreed Seed", "Stipe verte, de semences contrôlées"), "5658"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Native, Needle and Thread", "Indigène, stipe chevelue"), "5659"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Indian, Common Seed", "Faux-sorgho penché, de semences communes"), "5660"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Indian, Pedigreed Seed", "Faux-sorgho penché, de semences contrôlées"), "5662"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, June, Common Seed", "Danthonie à épi, de semences communes"), "5664"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, June, Pedigreed Seed", "Danthonie à épi, de semences contrôlées"), "5666"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Kentucky Blue, Common Seed", "Pâturin des prés, de semences communes"), "5668"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Kentucky Blue, Pedigreed Seed", "Pâturin des prés, de semences contrôlées"), "5670"))
		' Grass, Fowl Blue at 5671 is a single entry with no seed wording. It sits between the
		' Kentucky Blue pair, which ends at 5670, and the Orchard pair, which starts at 5672.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Fowl Blue", "Pâturin palustre"), "5671"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Orchard, Common Seed", "Dactyle aggloméré, de semences communes"), "5672"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Orchard, Pedigreed Seed", "Dactyle aggloméré, de semences contrôlées"), "5674"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Other, Common Seed", "Graminée, autre, de semences communes"), "5676"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Reed Canary, Common Seed", "Alpiste roseau, de semences communes"), "5680"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Reed Canary, Pedigreed Seed", "Alpiste roseau, de semences contrôlées"), "5682"))
		' From 5683 to 5690, Native entries and common/pedigreed pairs alternate one code apart.
		' Switch grass is 5684 and 5686, with Native entries at 5683, 5685 and 5687 around it.
		' Tufted Hair is 5688 and 5690, with 5689 between them. Reading down the list, the two
		' halves of a pair are not adjacent here.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Native, Bluestem, Big", "Indigène, barbon de Gérard"), "5683"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Switch, Common Seed", "Panic raide, de semences communes"), "5684"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Native, Bluestem, Little", "Indigène, schizachryrium à balais"), "5685"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Switch, Pedigreed Seed", "Panic raide, de semences contrôlées"), "5686"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Native, Prairie Sandreed", "Indigène, Calamovilfa longifolia"), "5687"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Tufted Hair, Common Seed", "Deschampie cespiteuse, de semences communes"), "5688"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Native, Prairie Cordgrass", "Indigène, spartine pectinée"), "5689"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Grass, Tufted Hair, Pedigreed Seed", "Deschampie cespiteuse, de semences contrôlées"), "5690"))
		' The three Native Wheatgrass entries use the odd codes 5691, 5693 and 5695 and have no
		' pedigreed partners. They are distinct from the wheatgrass seed run at 5592 to 5599.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Native Wheatgrass, Western", "Indigène, agropyre de l’Ouest"), "5691"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Native Wheatgrass, Northern", "Indigène, agropyre du Nord"), "5693"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Native Wheatgrass, Streambank", "Indigène, agropyre des berges"), "5695"))
		' Milkvetch interleaves as well. The common and pedigreed pair is 5696 and 5698, with
		' Canada at 5697 between them and American at 5699 after.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Milkvetch, Common Seed", "Astragale ascendant, de semences communes"), "5696"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Milkvetch, Canada", "Astragale du Canada"), "5697"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Milkvetch, Pedigreed Seed", "Astragale ascendant, de semences contrôlées"), "5698"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Milkvetch, American", "Astragale d’Amérique"), "5699"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Millet, Common Seed", "Millet, de semences communes"), "5700"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Millet, Pedigreed Seed", "Millet, de semences contrôlées"), "5702"))
		' Rye grass entries run from 5704 to 5714. Rye Grass, Native, Canadian Wild at 5709 sits
		' between the perennial common entry at 5708 and the perennial pedigreed entry at 5714.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rye Grass, Annual, Common Seed", "Ray-grass annuel, de semences communes"), "5704"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rye Grass, Annual, Pedigreed Seed", "Ray-grass annuel, de semences contrôlées"), "5706"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rye Grass, Perennial, Common Seed", "Ray-grass vivace, de semences communes"), "5708"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rye Grass, Native, Canadian Wild", "Ray-grass, natale, Canadienne sauvage"), "5709"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rye, Grass, Perennial, Pedigreed Seed", "Ray-grass vivace, de semences contrôlées"), "5714"))
		' Sainfoin (5716, 5718) and Timothy (5720, 5722) return to plain pairs two apart. Timothy
		' seed is a different entry from Hay, Timothy at 5579.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sainfoin, Common Seed", "Sainfoin, de semences communes"), "5716"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sainfoin, Pedigreed Seed", "Sainfoin, de semences contrôlées"), "5718"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Timothy, Common Seed", "Phléole des prés, de semences communes"), "5720"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Timothy, Pedigreed Seed", "Phléole des prés, de semences contrôlées"), "5722"))
		' The four brome entries use 5723 to 5726 consecutively and alternate kinds: Smooth,
		' Meadow, Smooth, Meadow. Each kind's pedigreed code is therefore its common code plus 2:
		' Smooth is 5723 and 5725, and Meadow is 5724 and 5726.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Bromes, Smooth, Common Seed", "Bromes, lisse, de semences communes"), "5723"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Bromes, Meadow, Common Seed", "Bromes, prairie, de semences communes"), "5724"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Bromes, Smooth, Pedigreed Seed", "Bromes, lisse, de semences contrôlées"), "5725"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Bromes, Meadow, Pedigreed Seed", "Bromes, prairie, de semences contrôlées"), "5726"))
		' Chickling Vetch, Seed at 5729 and Sloughgrass, American at 5730 are single entries with
		' no common/pedigreed split.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Chickling Vetch, Seed", "Semences de gesse"), "5729"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sloughgrass, American", "Beckmannie à écailles unies"), "5730"))
		' Red clover takes four consecutive codes, 5731 to 5734, crossing common or pedigreed seed
		' with single or double cut. Common seed comes first for both cuts, so single cut is 5731
		' and 5733, and double cut is 5732 and 5734.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Clover, Red, Common Seed, Single Cut", "Trèfle, rouge à une coupe, de semences communes"), "5731"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Clover, Red, Common Seed, Double Cut", "Trèfle, rouge à deux coupes, de semences communes"), "5732"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Clover, Red, Pedigreed Seed, Single Cut", "Trèfle, rouge à une coupe, de semences contrôlées"), "5733"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Clover, Red, Pedigreed Seed, Double Cut", "Trèfle, rouge à deux coupes, de semences contrôlées"), "5734"))
		' Black Medic at 5736 and Niger Thistle at 5742 are single entries. Niger Thistle is a
		' different entry from Niger Seed at 5968.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Black Medic", "Luzerne lupuline"), "5736"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Niger Thistle", "Guizotie"), "5742"))
		' Hemp has Fiber, Grain and Pedigreed Seed at 5750, 5752 and 5754. None of them is a plain
		' base entry.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hemp, Fiber", "Chanvre – fibre"), "5750"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hemp, Grain", "Chanvre – graine"), "5752"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hemp, Pedigreed Seed", "Chanvre, de semences contrôlées"), "5754"))
		' Each lentil type gives an Organic and a Pedigreed entry two apart, from 5768 and 5770
		' for Dark Green Speckled through to 5816 and 5818 for Small Green. The type pairs are
		' spaced 12 apart. Lentils, Feed at 5820 and Lentils, Organic, Pedigreed Seed at 5821 come
		' after all the types.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lentils, Dark Green Speckled, Organic", "Lentille, tachetée, vert foncé, biologique"), "5768"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lentils, Dark Green Speckled, Pedigreed", "Lentille, tachetée, vert foncé, de semences contrôlées"), "5770"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lentils, Large Green, Organic", "Lentille, grosse, verte, biologique"), "5780"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lentils, Large Green, Pedigreed Seed", "Lentille, grosse, verte, de semences contrôlées"), "5782"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lentils, Medium Green, Organic", "Lentille, moyenne, verte, biologique"), "5792"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lentils, Medium Green, Pedigreed Seed", "Lentille, moyenne, verte, de semences contrôlées"), "5794"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lentils, Red, Organic", "Lentille, rouge, biologique"), "5804"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lentils, Red, Pedigreed Seed", "Lentille, rouge, de semences contrôlées"), "5806"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lentils, Small Green, Organic", "Lentille, petite, verte, biologique"), "5816"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lentils, Small Green, Pedigreed Seed", "Lentille, petite, verte, de semences contrôlées"), "5818"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lentils, Feed", "Lentille, fourragère"), "5820"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lentils, Organic, Pedigreed Seed", "Lentille, biologique, de semences contrôlées"), "5821"))
		' Linola repeats the canola-style set of base, Organic, Pedigreed Seed and Sample, but
		' with an even step of 2: 5830, 5832, 5834 and 5836.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Linola", "Linola"), "5830"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Linola, Organic", "Linola, biologique"), "5832"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Linola, Pedigreed Seed", "Linola, de semences contrôlées"), "5834"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Linola, Sample", "Linola, échantillon"), "5836"))
		' Mixed Grain and its organic variant take the consecutive codes 5840 and 5841.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mixed Grain", "Grain mélangé"), "5840"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mixed Grain, Organic", "Grain mélangé, biologique"), "5841"))
		' Mustard repeats the lentil shape with pairs: Brown at 5858 and 5860, Oriental at 5870
		' and 5872, and Yellow at 5884 and 5886. A single Mustard, Sample entry at 5874 sits
		' between Oriental and Yellow.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mustard, Brown, Organic", "Moutarde brune, biologique"), "5858"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mustard, Brown, Pedigreed Seed", "Moutarde brune, de semences contrôlées"), "5860"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mustard, Oriental, Organic", "Moutarde, chinoise, biologique"), "5870"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mustard, Oriental, Pedigreed Seed", "Moutarde, chinoise, de semences contrôlées"), "5872"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mustard, Sample", "Moutarde – échantillon"), "5874"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mustard, Yellow, Organic", "Moutarde, blanche, biologique"), "5884"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mustard, Yellow, Pedigreed Seed", "Moutarde blanche, de semences contrôlées"), "5886"))
		' Oats run from 5900 to 5906: base, Organic, Organic Pedigreed at the odd code 5903, then
		' Pedigreed Seed and Sample.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Oats", "Avoine"), "5900"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Oats, Organic", "Avoine, biologique"), "5902"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Oats, Organic, Pedigreed Seed", "Avoine, biologique, de semences contrôlées"), "5903"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Oats, Pedigreed Seed", "Avoine, de semences contrôlées"), "5904"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Oats, Sample", "Avoine, échantillon"), "5906"))
		' The two screenings entries, 5907 and 5908, name all crops rather than one. They are
		' nonetheless ordinary entries of the same shape, placed by code between oats and fall
		' rye.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Screenings, All Crops", "Criblures, toutes les cultures"), "5907"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Screenings, All Crops, Organic", "Criblures, biologique, toutes les cultures"), "5908"))
		' Rye is split into Fall (5910, 5912, 5914) and Spring (5916, 5918, 5920), each a base,
		' Organic and Pedigreed Seed triple two apart.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rye, Fall", "Seigle, d’automne"), "5910"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rye, Fall, Organic", "Seigle, d’automne, biologique"), "5912"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rye, Fall, Pedigreed Seed", "Seigle, d’automne, de semences contrôlées"), "5914"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rye, Spring", "Seigle, de printemps"), "5916"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rye, Spring, Organic", "Seigle, de printemps, biologique"), "5918"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rye, Spring, Pedigreed Seed", "Seigle, de printemps, de semences contrôlées"), "5920"))
		' Safflower has Organic, Pedigreed Seed and Sample at 5932, 5934 and 5936, with no plain
		' base entry.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Safflower, Organic", "Carthame, biologique"), "5932"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Safflower, Pedigreed Seed", "Carthame, de semences contrôlées"), "5934"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Safflower, Sample", "Carthame, échantillon"), "5936"))
		' Soybeans run from 5940 to 5946 as base, Organic, Pedigreed Seed and Sample, two apart.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Soybeans", "Soya"), "5940"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Soybeans, Organic", "Soja, biologique"), "5942"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Soybeans, Pedigreed Seed", "Soja, de semences contrôlées"), "5944"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Soybeans, Sample", "Graines de soya – échantillon"), "5946"))
		' Sunflower codes are not evenly spaced: 5950, 5956 and 5958, then Organic at 5964 after
		' Pedigreed Seed. The base, Organic, Pedigreed order seen elsewhere does not hold for this
		' crop.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sunflower, Confectionary, Birdseed", "Tournesol, confiserie, graine d’oiseau"), "5950"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sunflower, Feed", "Tournesol, fourrager"), "5956"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sunflower, Pedigreed Seed", "Tournesol, de semences contrôlées"), "5958"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sunflower, Organic", "Tournesol, biologique"), "5964"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Niger Seed", "Graines de Niger"), "5968"))
		' Sunola is a plain triple at 5970, 5972 and 5974.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sunola", "Sunola"), "5970"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sunola, Organic", "Sunola, biologique"), "5972"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sunola, Pedigreed Seed", "Sunola, de semences contrôlées"), "5974"))
		' Triticale is a plain triple at 5980, 5982 and 5984. It is the last such triple before
		' the wheat entries.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Triticale", "Triticale"), "5980"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Triticale, Organic", "Triticale, biologique"), "5982"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Triticale, Pedigreed Seed", "Triticale, de semences contrôlées"), "5984"))
		' Wheat at 6000 is followed directly by Wheat, Organic at 6820. The method adds nothing
		' for the numbers in between.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Wheat", "Blé"), "6000"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Wheat, Organic", "Blé, biologique"), "6820"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Wheat, Pedigreed Seed", "Blé, de semences contrôlées"), "6825"))
		' Harvest Discount Allowance at 6826 is built exactly like the crop entries, with the same
		' constant 1 and a bilingual description. A consumer of the list cannot tell it apart by
		' type or by the first argument; only its code and text differ.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Harvest Discount Allowance", "Indemnité pour décote des récoltes"), "6826"))
		' From 6850 on, entries are single codes without organic or seed variants. They are mostly
		' two apart, with odd codes inserted, for example Arugula at 6851 and Chervil at 6855.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Anise", "Anis"), "6850"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Arugula", "Roquette"), "6851"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Basil", "Basilic"), "6852"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Borage", "Bourrache"), "6854"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Chervil", "Cerfeuil"), "6855"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Chives", "Ciboulette"), "6856"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Cilantro", "Persil chinois"), "6858"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Comfrey", "Grande consoude"), "6860"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Coriander", "Coriandre"), "6862"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Cumin", "Cumin"), "6864"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Dill", "Aneth"), "6866"))
		' Echinacea (6867, 6869) and Ginseng (6877, 6879) each have two entries split by stage,
		' skipping the codes between them. The stage appears only in the description text.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Echinacea, Root Harvested", "Échinacée, récolte de racines"), "6867"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Echinacea, Establishment", "Échinacée, établissement"), "6869"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Evening Primrose", "Primevère"), "6870"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Fennel", "Fenouil"), "6872"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Fenugreek", "Fenugrec"), "6874"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Fireweed", "Épilobe à feuilles étroites"), "6876"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Ginseng, Root Harvested", "Ginseng, récolte des racines"), "6877"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Ginseng, Establishment Stage", "Ginseng, en période d’établissement"), "6879"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Marjoram", "Marjolaine"), "6880"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lemon Balm", "Mélisse-citronelle"), "6881"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mint", "Menthe"), "6882"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lavender", "Lavande"), "6883"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Monarada", "Monarada"), "6884"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Oregano", "Origan"), "6886"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Parsley", "Persil"), "6888"))
		' Rocket at 6890 has the same French wording as Arugula at 6851. If Translate returns the
		' French wording, the two entries show identical text while keeping different codes.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rocket", "Roquette"), "6890"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rosemary", "Romarin"), "6892"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Gingko Biloba", "Gingko biloba"), "6893"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sage", "Sauge"), "6894"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("St. Johns Wort", "Millepertuis"), "6896"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Stevia", "Stevia"), "6898"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Summer Savory", "Sarriette"), "6900"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Tarragon", "Estragon"), "6902"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Thyme", "Thym"), "6903"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Water Cress", "Cresson"), "6904"))
		' Kenaf and Okra at 6920 and 6922 resume after the herb entries, which end with Water
		' Cress at 6904.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Kenaf", "Kenaf"), "6920"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Okra", "Okra"), "6922"))
		' The two mushroom entries take the consecutive codes 6928 and 6929.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mushrooms, Brown", "Champignons, bruns"), "6928"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mushrooms, White", "Champignons, blancs"), "6929"))
		' Maple Syrup and its vacuum variant take the consecutive codes 6930 and 6931. Rice, Wild
		' follows at 6933.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Maple Syrup", "Sirop, d’érable"), "6930"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Maple Syrup, Vacuum", "Sirop d’érable, emballage sous vide"), "6931"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rice, Wild", "Riz, sauvage"), "6933"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Mustard Leaves", "Feuille de moutarde"), "6934"))
		' The radish seed entries at 6936 to 6940 are separate from Radish at 7070 in the
		' vegetable run.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Oilseed, Radish", "Radis oléifère"), "6936"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Radish Seed, Fodder", "Semences de radis fourrager"), "6938"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Radish Seed, Organic", "Graine de radis, biologique"), "6940"))
		' The three sod entries use the odd codes 6941, 6943 and 6945, each naming a stage in
		' acres. Sugar Beets follow at the even code 6946.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sod, Acres Seeded", "Motte, acres ensemencé"), "6941"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sod, Acres Growing", "Motte, acres grandissant"), "6943"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sod, Acres Harvested", "Motte, acres récoltée"), "6945"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Sugar Beets", "Betterave à sucre"), "6946"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Tobacco", "Tabac"), "6948"))
		' The flower and plant entries at 6951 to 6959 include Strawberry, Plants at 6956. That
		' entry is separate from Strawberries at 5024.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Flowers, Fresh Cut", "Fleur, coupée"), "6951"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Strawberry, Plants", "Fraise, plant"), "6956"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Raspberry Plants (Canes)", "Framboisier, tige"), "6957"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Bedding Plants", "Plantes à massif"), "6959"))
		' Christmas trees take the unbroken run 6960 to 6966: five age-band entries, then two
		' natural-stand entries, pre-harvest and harvested.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Christmas Trees, (Establishment)", "Arbres de noël, (implantation)"), "6960"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Christmas Trees, (1st to 2nd years)", "Arbres de noël (années 1 et 2)"), "6961"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Christmas Trees, (3rd to 5th years)", "Arbres de noël, (années 3 à 5)"), "6962"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Christmas Trees, (6th to 9th years)", "Arbres de noël, (années 6 à 9)"), "6963"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Christmas Trees, (9+ years)", "Arbres de noël, (années 9+)"), "6964"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Christmas Trees, Natural Stand, Pre-harvest", "Arbres de Noël, Peuplement naturel aménagé, Avant la récolte"), "6965"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Christmas Trees, Natural Stand, harvested", "Arbres de Noël, Peuplement naturel aménagé, Récoltés"), "6966"))
		' Vegetable beans, from Adzuki at 6970 to Wax at 6986, are separate entries from the dry
		' bean codes 5368 to 5468. Beans, Green, Organic at 6975 and Beans, Snap, Fresh at 6983
		' take the odd code just after their base.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Adzuki", "Haricot Adzuki"), "6970"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Broad", "Gourgane"), "6972"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Green", "Haricot vert"), "6974"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Green, Organic", "Haricot, vert, biologique"), "6975"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Jacob", "Haricot Jacob"), "6976"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Bean, Lima", "Haricot de Lima"), "6978"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Bean, Mung", "Haricot mungo"), "6980"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Snap", "Haricot mange-tout"), "6982"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Snap, Fresh", "Haricot mange-tout, frais"), "6983"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Soldier", "Haricot soldat"), "6984"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beans, Wax", "Haricots jaunes"), "6986"))
		' Seabuckthorn, Leaves at 6988 is a separate entry from Seabuckthorn, Berries at 5022.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Seabuckthorn, Leaves", "Argousier, feuille"), "6988"))
		' Potatoes appear in two places: 6990 to 6996 here, and the mini-tuber, pre-elite and
		' elite entries at 7200 to 7206 at the end of the list. Anything that selects potato
		' entries has to cover both ranges.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Potatoes, Processing", "Pomme de terre, de transformation"), "6990"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Potatoes, Organic", "Pomme de terre, biologique"), "6991"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Potatoes, Seed", "Pomme de terre (semences)"), "6992"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Potatoes, Sweet", "Patate, sucrée"), "6994"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Potatoes, Table", "Pomme de terre (table)"), "6996"))
		' The vegetable run from Asparagus at 6998 to Kale, Organic at 7099 mostly steps by 2,
		' with organic variants taking the next odd code. For example, Carrots is 7014 and
		' Carrots, Organic is 7015, and Garlic is 7036 and 7037.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Asparagus", "Asperge"), "6998"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Beets", "Betterave"), "7000"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Bok Choi", "Pak-choï"), "7002"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Broccoflower", "Brocofleur"), "7004"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Broccoli", "Brocoli"), "7006"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Brussel Sprouts", "Chou de Bruxelles"), "7008"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Cabbage", "Chou"), "7010"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Cabbage, Chinese", "Pé-tsai"), "7012"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Carrots", "Carotte"), "7014"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Carrots, Organic", "Carotte, biologique"), "7015"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Cauliflower", "Chou-fleur"), "7016"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Celery", "Céleri"), "7018"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Collards", "Chou rosette"), "7020"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Corn, Sweet", "Maïs sucré"), "7022"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Cucumbers", "Concombre"), "7024"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Cucumber, English", "Concombre, anglais"), "7026"))
		' Greenhouse variants get their own even codes rather than odd ones. For example,
		' Cucumbers is 7024, Cucumber, English is 7026, and Cucumbers, Greenhouse is 7028, and the
		' same applies to lettuce, peppers and tomatoes.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Cucumbers, Greenhouse", "Concombre, de serre"), "7028"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Egg Plant", "Aubergine"), "7030"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Endive", "Endive"), "7032"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Fiddle Heads", "Fougère-de-terre"), "7034"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Edible Flowers", "Fleurs comestibles"), "7035"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Garlic", "Ail"), "7036"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Garlic, Organic", "Ail, biologique"), "7037"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Gherkins", "Concombre des Antilles"), "7038"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Hazelnuts", "Noisette"), "7039"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Horseradish, Condiment", "Raifort (condiment)"), "7040"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Horseradish, Enzyme", "Raifort, enzyme"), "7042"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Kohlrabi", "Chou-rave"), "7044"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Leeks", "Poireau"), "7046"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Leeks, Organic", "Poireau, biologique"), "7047"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lettuce", "Laitue"), "7048"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lettuce, Organic", "Laitue, biologique"), "7049"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lettuce, Greenhouse", "Laitue, de serre"), "7050"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Lettuce, Romaine", "Laitue romaine"), "7052"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Melons", "Melon"), "7054"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Onions", "Oignon"), "7056"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Onions, Organic", "Oignon, biologique"), "7057"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Parsnips", "Panais"), "7058"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Peas, Green, Fresh", "Pois, vert, frais"), "7060"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Peas, Sweet", "Pois de senteur"), "7062"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Peppers, Green", "Poivron (vert)"), "7064"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Peppers, Greenhouse", "Poivron, de serre"), "7066"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Pumpkin", "Citrouille"), "7068"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Gourds", "Gourde"), "7069"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Radish", "Radis"), "7070"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rhubarb", "Rhubarbe"), "7072"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rhubarb Plants", "Rhubarbe, plant"), "7073"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Rutabagas", "Rutabaga"), "7074"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Salsify", "Salsifis"), "7076"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Scorzonera", "Scorsonère"), "7078"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Shallots", "Échalote"), "7080"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Spinach", "Épinard"), "7082"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Spinach, Organic", "Épinard, biologique"), "7083"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Squash", "Courge"), "7084"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Swiss Chard", "Bette à carde"), "7086"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Swiss Chard, Organic", "Bette à carde, biologique"), "7087"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Tomatoes", "Tomate"), "7088"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Tomatoes, Cherry, Greenhouse", "Tomate-cerise"), "7090"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Tomatoes, Greenhouse", "Tomate, de serre"), "7092"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Turnips", "Navet"), "7094"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Watermelon", "Melon d’eau"), "7096"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Zucchini", "Zucchini"), "7098"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Kale, Organic", "Chou frisé, biologique"), "7099"))
		' Nursery entries from 7101 to 7134 combine a plant group with a size or growing
		' condition, and each combination is one code. For example, Perennials, 1 gallon, Indoor
		' is 7106, and the same size Field/Container is 7110.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Plants, Potted", "Plantes en pot"), "7101"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Perennials, Plugs/Liners", "Vivaces, mottes/plants repiqués"), "7102"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Perennials, 4 inch", "Vivaces, 4 po"), "7104"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Perennials, 1 gallon, Indoor", "Vivaces, 1 gallon, intérieur"), "7106"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Perennials, 2 gallon, Indoor", "Vivaces, 2 gallons, intérieur"), "7108"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Perennials, 1 gallon, Field/Container", "Vivaces, 1 gallon, plein champ/conteneur"), "7110"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Perennials, 2 gallon, Field/Container", "Vivaces, 2 gallons, plein champ/conteneur"), "7112"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Trees and Shrubs, Plugs/Liners", "Arbres et arbustes, mottes/plants repiqués"), "7114"))
		' The French description here is much longer than the English one. Nothing in this method
		' shortens or limits description text, so entries carry whatever Translate returns.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Trees and Shrubs, high value ball and burlap, field stock", "Arbres et arbustes, produits de champ de grande valeur obtenus selon la méthode de la mette et jute"), "7115"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Trees and Shrubs, 4 inch", "Arbres et arbustes, 4 po"), "7116"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Trees and Shrubs, Ball and Burlap, Field", "Arbre et arbuste, motte et jute, de champ"), "7117"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Trees and Shrubs, 1 gallon, Indoor", "Arbres et arbustes, 1 gallon, intérieur"), "7118"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Trees and Shrubs, 2 gallon, Indoor", "Arbres et arbustes, 2 gallons, intérieur"), "7120"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Trees and Shrubs, 5 gallon, Indoor", "Arbres et arbustes, 5 gallons, intérieur"), "7122"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Trees and Shrubs, 1 gallon, Field/Container", "Arbres et arbustes, 1 gallon, plein champ/conteneur"), "7124"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Trees and Shrubs, 2 gallon, Field/Container", "Arbres et arbustes, 2 gallons, plein champ/conteneur"), "7126"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Trees and Shrubs, 5 gallon, Field/Container", "Arbres et arbustes, 5 gallons, plein champ/conteneur"), "7128"))
		' Trees and Shrubs, Caliper, Field Stock at 7129 takes the odd code after the 5 gallon
		' Field/Container entry at 7128.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Trees and Shrubs, Caliper, Field Stock", "Arbre et arbuste, calibre, de champ"), "7129"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Perennials, Potted, Indoor", "Vivace, en pot, intérieur"), "7130"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Perennials, Potted, Outdoor, Nursery", "Vivace, en pot, extérieur, serre"), "7132"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Perennials, Rootstock, Field Grown", "Vivaces, rhizomes, cultivés en plein"), "7134"))
		' The four potato seed tiers, Mini-tuber, Pre-elite, Elite 1 and Elite 2, step by 2 from
		' 7200 to 7206.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Potatoes, Mini-tuber", "Pommes de terre, minitubercules"), "7200"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Potatoes, Pre-elite", "Pommes de terre, Pré-élite"), "7202"))
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Potatoes, Elite 1", "Pommes de terre, Élite 1"), "7204"))
		' Elite 2 at 7206 is the last and highest code. After it the method returns, leaving the
		' caller's earlier entries followed by these, in ascending code order and with no
		' duplicate check against what the list already held.
		lst.Add(New clsGXAgriStabilityCommodities(1, utlCmn.Translate("Potatoes, Elite 2", "Pommes de terre, Élite 2"), "7206"))
	End Sub

End Class
End Namespace
