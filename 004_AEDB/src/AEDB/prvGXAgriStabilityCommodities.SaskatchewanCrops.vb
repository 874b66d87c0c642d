Imports System.Collections.Generic
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient

Imports AEDB

Namespace AEDB
Partial Class prvGXAgriStabilityCommodities


    ''' <summary>
    ''' Appends the Saskatchewan crop and farm commodity entries to the list the caller passes in.
    ''' It never clears the list first, so calling it twice on the same list adds every entry twice.
    ''' Passing Nothing fails with a NullReferenceException at the first Add, before any entry is
    ''' added. Every entry uses genmAgriStabilityCommodityType.Crops, so only the description and
    ''' the code string tell entries apart. utlCmn.Translate picks the English or French text as
    ''' each entry is built. The descriptions therefore stay in the language active when this runs,
    ''' and a later language change does not alter entries already in the list.
    ''' </summary>
    Public Shared Sub LoadSaskatchewanCrops(ByVal lst As List(Of clsGXAgriStabilityCommodities))
        ' These three entries pass an empty string as the code. They are the only ones in the list
        ' that do, and they sit ahead of the ascending-code run below. Anything that matches
        ' records by code has nothing to compare for them, so they can only be told apart by
        ' description.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Desi, Feed", "Pois chiche, Desi, chiche"), ""))
        ' The three code-less feed entries follow the same Desi, Large Kabuli, Small Kabuli order
        ' as the graded chickpea blocks further down, whose codes start at 5300, 5310 and 5322.
        ' Nothing in the data links a feed entry to its graded block, so only that shared order
        ' lines them up.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Large Kabuli (Average), Feed", "Pois chiche, gros Kabuli, chiche"), ""))
        ' This entry and the two above share the code "", so anything keyed on code alone treats
        ' them as one commodity. A Dictionary keyed on the code would throw at Add on the second
        ' of them, or keep only the last if it were filled through the indexer.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Small Kabuli, Feed", "Pois chiche, petit Kabuli, chiche"), ""))
        ' Each growing stage of a perennial crop is a separate entry with its own code. Grapes run
        ' from 4995 to 4998 for planting year, non-bearing year, production year 1, and year 2
        ' onward. There is no stage-free grapes entry to fall back on.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grapes, Planting Year", "Raisins, Année de plantation"), "4995"))
        ' Grape stages step by 1 rather than the step of 2 used by blocks such as Kamut or the
        ' canola grades. No free code lies between two grape stages, so a new stage would need a
        ' code outside 4995 to 4998.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grapes, Non-Bearing Year", "Raisins, Année sans récolte"), "4996"))
        ' Year 1 of production is 4997 and "Year 2+" is 4998. Years 2, 3 and later all resolve to
        ' 4998, and nothing in the entry separates them.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grapes, Year 1 of production", "Raisins, Année de production 1"), "4997"))
        ' 4998 is the last grape code and the next entry jumps to 5005. No entry in this list uses
        ' 4999 to 5004.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grapes, Year 2+ of production", "Raisins, Année de production 2+"), "4998"))
        ' From the grapes entries above down to the honey entry, each code is equal to or greater
        ' than the one before. A new entry placed at its code's position keeps that run ordered.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Blueberry Plants, N/A", "Bleuet, plant, S/O"), "5005"))
        ' The high-bush blueberry stages repeat the planting, non-bearing and production layout
        ' used for grapes, starting at 5059. The plant entry above, 5005, is a separate commodity
        ' with no stage.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Blueberries, High bush, Planting Year", "Bleuets en corymbes, Année de plantation"), "5059"))
        ' Non-bearing year is one code above planting year, as with grapes at 4995 and 4996. For
        ' both perennials the two stages before production sit side by side.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Blueberries, High bush, Non-Bearing Year", "Bleuets en corymbes, Année sand récolte"), "5060"))
        ' The high-bush blueberry production bands are spread out. Years 1 to 2 are here as 5061
        ' and years 7 to 9 are next as 5063. Years 3 to 6 are 6062, further down, because the main
        ' block follows code order rather than crop.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Blueberries, High bush, Years 1 to 2 of Production", "Bleuets en corymbes, Années de production 1 et 2"), "5061"))
        ' No entry uses 5062. The Years 3 to 6 band, which falls between 5061 and 5063 by its
        ' wording, is 6062 instead. A range test such as 5061 <= code <= 5063 therefore misses it.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Blueberries, High bush, Years 7 to 9 of Production", "Bleuets en corymbes, Années de production 7 à 9"), "5063"))
        ' Wine entries carry the same Crops type as the field crops around them. The type argument
        ' cannot separate processed products from grain or forage.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wine, Bottled", "Vin, Embouteillé"), "5066"))
        ' Bulk wine is 5067, one above bottled at 5066. The next code, 5070, opens the Kamut
        ' block.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wine, Bulk/pre-bottled", "Vin, En vrac / préembouteillé"), "5067"))
        ' Many crops follow this layout: a plain "N/A" entry, then Organic and Pedigreed Seed
        ' variants, with codes two apart (5070, 5072, 5074). The plain entry holds no link to its
        ' variants, so a record must match one exact variant.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Kamut, N/A", "Kamut, S/O"), "5070"))
        ' Kamut Organic, 5072, is the N/A code plus 2, and Pedigreed Seed, 5074, is the N/A code
        ' plus 4. The same offsets hold for Quinoa (5076, 5078, 5080) and Spelt (5082, 5084,
        ' 5086).
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Kamut, Organic", "Kamut, biologique"), "5072"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Kamut, Pedigreed Seed", "Kamut, de semences controlee"), "5074"))
        ' Quinoa starts two above the last Kamut code, so Kamut, Quinoa and Spelt share one
        ' unbroken run from 5070 to 5086 in steps of 2.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Quinoa, N/A", "Quinoa, S/O"), "5076"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Quinoa, Organic", "Quinoa, biologique"), "5078"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Quinoa, Pedigreed Seed", "Quinoa, de semences controlee"), "5080"))
        ' Spelt closes the three-crop run at 5082 to 5086. The next code, 5101, starts the
        ' feed-weight entries, and 5087 to 5100 are unused here.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Spelt, N/A", "Épeautre, S/O"), "5082"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Spelt, Organic", "Épeautre, biologique"), "5084"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Spelt, Pedigreed Seed", "Épeautre, de semences controlee"), "5086"))
        ' Code 5101 is shared by this entry and the two after it, and 5102 by the three after
        ' those. Once a record keeps only the code, it cannot say which of the three descriptions
        ' it came from. A search by code finds all three, in list order.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley, Feed (>=48 lbs./bu.)", "Orge, Aliments (>=48 lb/boisseau)"), "5101"))
        ' The three 5101 entries run barley, hard white spring wheat, then sample wheat. The three
        ' 5102 entries below repeat that order, so the nth entry of one triple lines up with the
        ' nth entry of the other.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, Feed (52 lbs./bu to 57 lbs./bu.)", "Blé, CWXHW, CCB, Aliments (52 lb/boisseau à 57 lb/boisseau)"), "5101"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Sample, Feed (52 lbs./bu to 57 lbs./bu.)", "Ble, echantillon OC, CCB, Aliments (52 lb/boisseau à 57 lb/boisseau)"), "5101"))
        ' Only the test-weight band in the description separates this barley entry from the barley
        ' entry at 5101. A search for the text "Barley, Feed" finds both of them and the Off Board
        ' entry at 5195.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley, Feed (42 lbs./bu to 47 lbs./bu.)", "Orge, Aliments (42 lb/boisseau à 47 lb/boisseau)"), "5102"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, Feed (>=58 lbs./bu.)", "Blé, CWXHW, CCB, Aliments (>=58 lb/boisseau)"), "5102"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Sample, Feed (>=58 lbs./bu.)", "Ble, echantillon OC, CCB, Aliments (>=58 lb/boisseau)"), "5102"))
        ' CWB barley grades step by 5 from 5105 to 5135, not by the step of 2 used by most other
        ' crops in this method. That leaves four unused codes between each pair.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley CWB, Canada Western, No. 1", "Orge OC, CCB, No 1"), "5105"))
        ' No. 2 is 5110, five above No. 1. The Food Select and Sample Select entries that follow
        ' keep the same step.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley CWB, Canada Western, No. 2", "Orge OC, CCB, No 2"), "5110"))
        ' Six-row and two-row alternate here. Six-row takes the lower code of each pair (5115,
        ' 5125) and two-row the higher (5120, 5130).
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley CWB Canada Western Six-Row, Food Select", "Orge à six rangs OC, CCB, extra spéciale"), "5115"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley CWB Canada Western Two-Row, Food Select", "Orge à deux rangs OC, CCB, extra spéciale"), "5120"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley CWB Canada Western Six-Row, Sample Select Fusarium", "Orge à six rangs OC, CCB, speciale, echan. Fusarie"), "5125"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley CWB Canada Western Two-Row, Sample Select Fusarium", "Orge à deux rangs OC, CCB, speciale, echan. Fusarie"), "5130"))
        ' Six-row Select is 5135 and the next entry is 5145. No entry in this list uses 5140.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley CWB Canada Western Six-Row, Select", "Orge à six rangs OC, CCB, extra"), "5135"))

        ' Six-row Select Hulless, 5145, is ten above six-row Select at 5135. Two-row Select
        ' Hulless, 5155, is five above two-row Select at 5150. The offset from a Select grade to
        ' its hulless form therefore differs between the two row types.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley CWB Canada Western Six-Row, Select Hulless", "Orge à six rangs OC, CCB, à grains nus extra"), "5145"))

        ' The blank lines around these entries change nothing at run time. Each Add still runs in
        ' sequence, so entries land in the list in the order written.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley CWB Canada Western Two-Row, Select", "Orge à deux rangs OC, CCB, extra"), "5150"))

        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley CWB Canada Western Two-Row, Select Hulless", "Orge à deux rangs OC, CCB, à grains nus extra"), "5155"))

        ' After 5155 the codes jump to 5175 for CW Hulless, leaving 5160 to 5170 unused here.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley CWB, Canada Western, CW Hulless", "Orge OC, CCB, à grains nus OC standard"), "5175"))
        ' Off Board feed, 5195, has its own code, separate from both weight-banded feed barley
        ' codes, 5101 and 5102.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley, Feed (Off Board)", "Orge, fourragère, hors CCB"), "5195"))
        ' The organic barley forms take 5204 to 5211 and step by 1 where they step at all. The
        ' feed form, 5204, sits just below six-row at 5205.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley, Organic, Feed, feed", "Orge, biologique, fourragère, fourrager"), "5204"))
        ' Each organic row type is followed by its pedigreed form at the next code: six-row 5205
        ' then 5206, and two-row 5210 then 5211.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley, Organic Six-Row", "Orge, a six rangs, biologique"), "5205"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley, Organic Six-Row, Pedigreed", "Orge à six rangs, biologique,, de semences contrôlées"), "5206"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley, Organic Two-Row", "Orge, a deux rangs, biologique"), "5210"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley, Organic Two-Row, Pedigreed", "Orge à deux rangs, biologique, de semences contrôlées"), "5211"))
        ' Non-organic pedigreed barley is split by row type into 5220 and 5225, five apart. By
        ' code, the trailing CW Select entries, 5230 and 5232, would follow this pair.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley, Pedigreed Seed Six-Row", "Orge, a six rangs, de semences controlees"), "5220"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley, Pedigreed Seed Two-Row", "Orge, a deux rangs, de semences controlees"), "5225"))
        ' Buckwheat has grades No. 1 to No. 3 but no N/A entry, unlike Kamut or canary seed. Its
        ' five codes run from 5240 to 5248 in steps of 2.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Buckwheat, No. 1", "Sarrasin, No 1"), "5240"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Buckwheat, No. 2", "Sarrasin, No 2"), "5242"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Buckwheat, No. 3", "Sarrasin, No 3"), "5244"))
        ' Organic and Pedigreed Seed follow the three grades at 5246 and 5248. Fababeans and most
        ' bean blocks use the same grades-then-variants order.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Buckwheat, Organic", "Sarrasin, biologique"), "5246"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Buckwheat, Pedigreed Seed", "Sarrasin, de semences controlee"), "5248"))
        ' Canary seed reuses the N/A, Organic, Pedigreed Seed layout at 5250, 5252 and 5254, with
        ' the same +2 and +4 offsets as Kamut.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canary Seed, N/A", "Graine a canaris, S/O"), "5250"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canary Seed, Organic", "Graine a canaris, biologique"), "5252"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canary Seed, Pedigreed Seed", "Graine a canaris, de semences controlee"), "5254"))
        ' High erucic rapeseed takes the odd code 5259, one below the first canola code. It has no
        ' Organic or Pedigreed Seed variants here.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Rapeseed, High Erucic Acid, N/A", "Colza à haute teneur en acide érucique, S/O"), "5259"))

        ' Argentine and Polish canola each run N/A, No. 1 to No. 3, Organic, Pedigreed Seed and
        ' Sample in that order, with codes two apart. Argentine uses 5260 to 5272 and Polish uses
        ' 5274 to 5286.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canola, Argentine, N/A", "Canola, argentin, S/O"), "5260"))
        ' Within each canola type, grade No. n is the N/A code plus 2n. For Argentine No. 3 that
        ' is 5260 + 6 = 5266, and for Polish No. 3 it is 5274 + 6 = 5280.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canola, Argentine, No. 1", "Canola, argentin, No 1"), "5262"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canola, Argentine, No. 2", "Canola, argentin, No 2"), "5264"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canola, Argentine, No. 3", "Canola, argentin, No 3"), "5266"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canola, Argentine, Organic", "Canola, argentin, biologique"), "5268"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canola, Argentine, Pedigreed Seed", "Canola, argentin, de semences controlee"), "5270"))
        ' Sample is the sixth variant after N/A, so its code is the N/A code plus 12: 5260 + 12 =
        ' 5272 for Argentine and 5274 + 12 = 5286 for Polish.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canola, Argentine, Sample", "Canola, argentin, echantillon"), "5272"))

        ' The Polish block starts two above Argentine Sample, so both canola types share one
        ' unbroken even run from 5260 to 5286.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canola, Polish, N/A", "Canola, polonais, S/O"), "5274"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canola, Polish, No. 1", "Canola, polonais, No 1"), "5276"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canola, Polish, No. 2", "Canola, polonais, No 2"), "5278"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canola, Polish, No. 3", "Canola, polonais, No 3"), "5280"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canola, Polish, Organic", "Canola, polonais, biologique"), "5282"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canola, Polish, Pedigreed Seed", "Canola, polonais, de semences controlee"), "5284"))
        ' By code, the identity preserved canola entry in the trailing English-only block, 5288,
        ' would come right after this one.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canola, Polish, Sample", "Canola, polonais, echantillon"), "5286"))
        ' Caraway returns to the three-entry N/A, Organic, Pedigreed Seed layout at 5290 to 5294,
        ' ending just before the chickpea codes at 5300.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Caraway Seed, N/A", "Graine de carvi, S/O"), "5290"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Caraway Seed, Organic", "Graine de carvi, biologique"), "5292"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Caraway Seed, Pedigreed Seed", "Graine de carvi, de semences controlee"), "5294"))
        ' The feed forms of the Desi and Kabuli chickpeas are the empty-code entries at the top of
        ' this method. The chickpea feed entry with a code, 5330, comes after the small Kabuli
        ' block.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Desi, No. 1", "Pois chiche, Desi, No 1"), "5300"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Desi, No. 2", "Pois chiche, Desi, No 2"), "5302"))
        ' Desi No. 3 is 5303, one above No. 2, and Organic is 5304. The Desi block therefore
        ' breaks the step of 2 that the Large Kabuli block keeps from 5310 to 5318.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Desi, No. 3", "Pois chiche, Desi, No 3"), "5303"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Desi, Organic", "Pois chiche, Desi, biologique"), "5304"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Desi, Pedigreed Seed", "Pois chiche, Desi, de semences controlee"), "5306"))
        ' The Large Kabuli grades run 5310, 5312 and 5314, and its variants take 5316 and 5318,
        ' all two apart. The block starts ten above the first Desi code.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Large Kabuli (Average), No. 1", "Pois chiche, gros Kabuli, No 1"), "5310"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Large Kabuli (Average), No. 2", "Pois chiche, gros Kabuli, No 2"), "5312"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Large Kabuli (Average), No. 3", "Pois chiche, gros Kabuli, No 3"), "5314"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Large Kabuli (Average), Organic", "Pois chiche, gros Kabuli, biologique"), "5316"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Large Kabuli (Average), Pedigreed Seed", "Pois chiche, gros Kabuli, de semences controlee"), "5318"))
        ' Small Kabuli starts at 5322. No entry uses 5320, so the gap after Large Kabuli Pedigreed
        ' Seed at 5318 is four rather than two.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Small Kabuli, No. 1", "Pois chiche, petit Kabuli, No. 1"), "5322"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Small Kabuli, No. 2", "Pois chiche, petit Kabuli, No. 2"), "5324"))
        ' This No. 3 entry carries an extra "N/A" in its English text and takes the odd code 5325,
        ' between No. 2 at 5324 and Organic at 5326. An exact text match must include that suffix.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Small Kabuli, No. 3, N/A", "Pois chiche, petit Kabuli (moyen) no 3, S/O"), "5325"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Small Kabuli, Organic", "Pois chiche, petit Kabuli, biologique"), "5326"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Small Kabuli, Pedigreed Seed", "Pois chiche, petit Kabuli, de semences controlee"), "5328"))
        ' 5330 is the coded chickpea feed entry and follows the last Small Kabuli code, 5328, by
        ' two.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickpeas, Feed, N/A", "Pois chiche, petit Kabuli, fourrager, S/O"), "5330"))
        ' Corn grain has only Organic and Pedigreed Seed entries here, at 5342 and 5344. The list
        ' has no plain or graded corn grain entry, and the only other corn entry is silage at
        ' 5583.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Corn, Grain, Organic", "Mais, grain, biologique"), "5342"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Corn, Grain, Pedigreed Seed", "Mais, grain, de semences controlee"), "5344"))
        ' Fababeans list grades No. 1 to No. 3, then Organic, Pedigreed Seed and Feed, six codes
        ' from 5350 to 5360 in steps of 2.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Fababeans, No. 1", "Feverole, No 1"), "5350"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Fababeans, No. 2", "Feverole, No 2"), "5352"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Fababeans, No. 3", "Feverole, No 3"), "5354"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Fababeans, Organic", "Feverole, biologique"), "5356"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Fababeans, Pedigreed Seed", "Feverole, de semences controlee"), "5358"))
        ' Fababean Feed ends its own block with a code of its own. The lentil feed entries, by
        ' contrast, all share 5820.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Fababeans, Feed", "Feverole, fourrager"), "5360"))
        ' Black beans are in code order rather than grade order. N/A is 5368 and Organic is 5369,
        ' both ahead of No. 1 at 5370.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Black, N/A", "Haricot, noir, S/O"), "5368"))
        ' Organic, 5369, is one above N/A, 5368, so both fit below No. 1 without disturbing the
        ' grade codes 5370 to 5374.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Black, Organic", "Haricot, noir, biologique"), "5369"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Black, No. 1", "Haricot, noir, No 1"), "5370"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Black, No. 2", "Haricot, noir, No 2"), "5372"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Black, No. 3", "Haricot, noir, No 3"), "5374"))
        ' Black bean Pedigreed Seed takes the odd code 5375, right after No. 3 at 5374, because
        ' brown beans start at 5376.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Black, Pedigreed Seed", "Haricot, noir, de semences contrôlées"), "5375"))
        ' Brown beans use the full grades-then-variants layout, 5376 to 5384 in steps of 2, with
        ' no N/A entry.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Brown, No. 1", "Haricot, brun, No 1"), "5376"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Brown, No. 2", "Haricot, brun, No 2"), "5378"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Brown, No. 3", "Haricot, brun, No 3"), "5380"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Brown, Organic", "Haricot, brun, biologique"), "5382"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Brown, Pedigreed Seed", "Haricot, brun, de semences controlee"), "5384"))
        ' Cranberry beans have only No. 3 among the grades, at 5390, followed by Organic at 5392
        ' and Pedigreed Seed at 5394.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Cranberry, No. 3", "Haricot, canneberge, No 3"), "5390"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Cranberry, Organic", "Haricot, canneberge, biologique"), "5392"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Cranberry, Pedigreed Seed", "Haricot, canneberge, de semences controlee"), "5394"))
        ' Great Northern beans have grades No. 1 to No. 3 only, at 5396 to 5400, with no Organic
        ' or Pedigreed Seed entries.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Great Northern, No. 1", "Haricot, Great Northern, No 1"), "5396"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Great Northern, No. 2", "Haricot, Great Northern, No 2"), "5398"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Great Northern, No. 3", "Haricot, Great Northern, No 3"), "5400"))
        ' Dry red kidney, 5405, is five above the last Great Northern code. Its code is separate
        ' from the dark and light red kidney entries that follow.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Dry, Red Kidney", "Haricot, sec, rein rouge"), "5405"))
        ' Dark red kidney (5410 to 5414) and light red kidney (5420 to 5424) each hold only No. 3,
        ' Organic and Pedigreed Seed. The two blocks start ten apart.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Kidney, Dark Red, No. 3", "Haricot, commun, rouge fonce, No 3"), "5410"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Kidney, Dark Red, Organic", "Haricot, commun, rouge fonce, biologique"), "5412"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Kidney, Dark Red, Pedigreed Seed", "Haricot, commun, rouge fonce, de semences controlee"), "5414"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Kidney, Light Red, No. 3", "Haricot, commun, rouge pale, No 3"), "5420"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Kidney, Light Red, Organic", "Haricot, commun, rouge pale, biologique"), "5422"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Kidney, Light Red, Pedigreed Seed", "Haricot, commun, rouge pale, de semences controlee"), "5424"))
        ' Pink (5426 to 5434) and pinto (5436 to 5444) each use five codes two apart, so grade No.
        ' n is the base plus 2 × (n − 1). Pinto No. 3 is 5436 + 4 = 5440.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Pink, No. 1", "Haricot, rose, No 1"), "5426"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Pink, No. 2", "Haricot, rose, No 2"), "5428"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Pink, No. 3", "Haricot, rose, No 3"), "5430"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Pink, Organic", "Haricot, rose, biologique"), "5432"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Pink, Pedigreed Seed", "Haricot, rose, de semences controlee"), "5434"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Pinto, No. 1", "Haricot, Pinto, No 1"), "5436"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Pinto, No. 2", "Haricot, Pinto, No 2"), "5438"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Pinto, No. 3", "Haricot, Pinto, No 3"), "5440"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Pinto, Organic", "Haricot, Pinto, biologique"), "5442"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Pinto, Pedigreed Seed", "Haricot, Pinto, de semences controlee"), "5444"))
        ' The generic bean feed entry, 5446, is placed by code between pinto and small red, not at
        ' the start or end of the bean entries.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Feed, N/A", "Haricot, fourrager, S/O"), "5446"))
        ' Small red beans repeat the five-entry layout at 5448 to 5456.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Small Red, No. 1", "Haricot, petit rouge, No 1"), "5448"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Small Red, No. 2", "Haricot, petit rouge, No 2"), "5450"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Small Red, No. 3", "Haricot, petit rouge, No 3"), "5452"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Small Red, Organic", "Haricot, petit rouge, biologique"), "5454"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Small Red, Pedigreed Seed", "Haricot, petit rouge, de semences controlee"), "5456"))
        ' Navy N/A takes the odd code 5457, just below No. 1 at 5458. Black bean N/A and Organic
        ' sit below their No. 1 in the same way.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, White Pea (Navy), N/A", "Haricot, petit rond blanc (Navy), S/O"), "5457"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, White Pea (Navy), No. 1", "Haricot, petit rond blanc (Navy), No 1"), "5458"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, White Pea (Navy), No. 2", "Haricot, petit rond blanc (Navy), No 2"), "5460"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, White Pea (Navy), No. 3", "Haricot, petit rond blanc (Navy), No 3"), "5462"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, White Pea (Navy), Organic", "Haricot, petit rond blanc (Navy), biologique"), "5464"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, White Pea (Navy), Pedigreed Seed", "Haricot, petit rond blanc (Navy), de semences controlee"), "5466"))
        ' Yellow eye, 5468, is the last bean code. Peas start at 5500, and no entry here uses 5469
        ' to 5499.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beans, Dry, Yellow Eye", "Haricot, sec, oeil jaune"), "5468"))
        ' Dry pea feed is 5500 and its organic form is 5502. The food peas are split by colour
        ' into a green block and a yellow block of three codes each.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Peas, Dry, Feed", "Pois, sec, fourrager"), "5500"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Peas, Dry, Feed, Organic", "Pois, sec, fourrager, biologique"), "5502"))
        ' Green food peas run No. 1, No. 2 and Organic at 5504 to 5508. Yellow food peas repeat
        ' that at 5510 to 5514, so each yellow code is the green code plus 6.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Peas, Dry, Food, Green No. 1", "Pois, sec, alimentaire, vert, no 1"), "5504"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Peas, Dry, Food, Green No. 2", "Pois, sec, alimentaire, vert, no 2"), "5506"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Peas, Dry, Food, Green, Organic", "Pois, sec, alimentaire, vert, biologique"), "5508"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Peas, Dry, Food, Yellow No. 1", "Pois, sec, alimentaire, jaune, no 1"), "5510"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Peas, Dry, Food, Yellow No. 2", "Pois, sec, alimentaire, jaune, no 2"), "5512"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Peas, Dry, Food, Yellow, Organic", "Pois, sec, alimentaire, jaune, biologique"), "5514"))
        ' Maple and marrowfat are single entries with no grade split, at 5516 and 5518.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Peas, Dry, Maple", "Pois, sec, Perdrix"), "5516"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Peas, Dry, Marrowfat", "Pois, sec, Rides"), "5518"))
        ' Dry peas have one Pedigreed Seed entry, 5520. None of the colour or type blocks above
        ' has a pedigreed entry of its own.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Peas, Dry, Pedigreed Seed", "Pois, sec, de semences controlee"), "5520"))
        ' Camelina uses the N/A, Organic, Pedigreed Seed layout at 5540 to 5544.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Camelina, N/A", "Caméline, S/O"), "5540"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Camelina, Organic", "Caméline, Biologique"), "5542"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Camelina, Pedigreed Seed", "Caméline, Semence contrôlée"), "5544"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Flax, N/A", "Lin, S/O"), "5550"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Flax, Organic", "Lin, biologique"), "5552"))
        ' Code 5553 falls between its even neighbours 5552 and 5554, as 5903 and 6782 do further
        ' down. Keeping such entries at their code's place preserves the ascending run.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Flax, Organic, Pedigreed", "Lin, biologique, semences sélectionnées"), "5553"))
        ' Flax Pedigreed Seed is 5554, two above Organic at 5552, with the organic pedigreed form
        ' squeezed in between.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Flax, Pedigreed Seed", "Lin, de semences controlee"), "5554"))
        ' Flax Sample, 5556, is the last flax code and follows Pedigreed Seed by two.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Flax, Sample", "Lin, echantillon"), "5556"))
        ' Alfalfa dehy, 5560, is separate from the alfalfa hay entries at 5564 and 5566 and from
        ' the alfalfa seed entries at 5600 and 5602.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Alfalfa, Dehy", "Luzerne, deshydratee"), "5560"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Greenfeed, N/A", "Fourrage vert, S/O"), "5562"))
        ' Hay types step by 2 from 5564 to 5578 and follow the alphabetic order of their English
        ' text, Alfalfa first and Slough last.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Hay, Alfalfa", "Foin, Luzerne"), "5564"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Hay, Alfalfa, Organic", "Foin, Luzerne, Biologique"), "5566"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Hay, Alfalfa/Brome", "Foin, Luzerne / brome"), "5568"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Hay, Alfalfa/Grass", "Foin, luzerne / graminee"), "5570"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Hay, Clover", "Foin, trefle"), "5572"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Hay, Grass", "Foin, de graminees"), "5574"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Hay, Other", "Foin, Autre"), "5576"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Hay, Slough", "Foin, spartine pectinee"), "5578"))
        ' Timothy hay takes 5579, one above Slough at 5578, because haylage follows at 5580.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Hay, Timothy", "Foin, Phleole des pres"), "5579"))
        ' After haylage at 5580 come single entries without variants: millet N/A at 5582, silage
        ' at 5583 and 5584, straw at 5586 and swath grazing at 5588.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Haylage, N/A", "Ensilage mi-fane, S/O"), "5580"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Millet, N/A", "Millet, S/O"), "5582"))
        ' Corn silage, 5583, comes before the generic silage entry, 5584, because entries follow
        ' code order here, not general-then-specific order.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Silage, Corn", "Ensilage, Mais"), "5583"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Silage, N/A", "Ensilage, S/O"), "5584"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Straw, N/A", "Paille, S/O"), "5586"))
        ' Swath grazing, 5588, is the last single forage entry. Codes 5589 to 5591 are unused
        ' before the wheatgrass seed entries.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Swath grazing, N/A", "Pâturage en andain, S/O"), "5588"))
        ' Wheatgrass has per-type entries here: common seed is 5592 to 5595 and pedigreed seed is
        ' 5596 to 5599. A separate generic "Grass, Wheat, Pedigreed Seed" entry, 5694, appears
        ' further down with its own code.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Wheat, Crested, Common Seed", "Herbe, blé, à crête, Semence commune"), "5592"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Wheat, Intermediate, Common Seed", "Herbe, blé, intermédiaire, Semence commune"), "5593"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Wheat, Slender, Common Seed", "Herbe, blé, grêle, Semence commune"), "5594"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Wheat, Pubescent, Common Seed", "Herbe, blé, pubescente, Semence commune"), "5595"))
        ' The pedigreed wheatgrass entries repeat the crested, intermediate, slender, pubescent
        ' order of the common ones, so each pedigreed code is its common code plus 4. Slender, for
        ' example, is 5594 as common seed and 5598 as pedigreed.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Wheat, Crested, Pedigreed Seed", "Herbe, blé, à crête, Semence sélectionnée"), "5596"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Wheat, Intermediate, Pedigreed Seed", "Herbe, blé, intermédiaire, Semence sélectionnée"), "5597"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Wheat, Slender, Pedigreed Seed", "Herbe, blé, grêle, Semence sélectionnée"), "5598"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Wheat, Pubescent, Pedigreed Seed", "Herbe, blé, pubescente, Semence sélectionnée"), "5599"))
        ' From alfalfa on, most forage seeds come as a Common Seed entry followed by a Pedigreed
        ' Seed entry two codes higher, such as 5600 and 5602.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Alfalfa, Common Seed", "Luzerne, de semences communes"), "5600"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Alfalfa, Pedigreed Seed", "Luzerne, de semences controlee"), "5602"))
        ' Bentgrass (5604, 5606), trefoil (5608, 5610) and blue grama (5612, 5614) continue the
        ' even-numbered pair layout without gaps.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Bentgrass, Common Seed", "Agrostide, de semences communes"), "5604"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Bentgrass, Pedigreed Seed", "Agrostide, de semences controlee"), "5606"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Birdsfoot Trefoil, Common Seed", "Lotier cornicule, de semences communes"), "5608"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Birdsfoot Trefoil, Pedigreed Seed", "Lotier cornicule, de semences controlee"), "5610"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Blue Grama, Common Seed", "Boutelou gracieux, de semences communes"), "5612"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Blue Grama, Pedigreed Seed", "Boutelou gracieux, de semences controlee"), "5614"))
        ' The "Native" entries use odd codes placed between the common and pedigreed pairs. For
        ' example, 5615 falls between 5614 and 5616, and 5683, 5685, 5687 and 5689 fall among the
        ' switch and tufted hair grass codes. This is why the grass entries are not in name order
        ' here.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Native, Sideoats Grama, N/A", "Indigène, boutelou unilatéral, S/O"), "5615"))
        ' Brome grass continues the pair layout at 5616 and 5618, right after the odd native code
        ' 5615.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Brome Grass, Common Seed", "Brome de Pumpnell, Semence commune"), "5616"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Brome Grass, Pedigreed Seed", "Brome de Pumpnell, Semence contrôlée"), "5618"))
        ' The organic clover seed entry, 5619, is one generic code placed before the clover types.
        ' The type-specific clover entries below have no organic form.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Clover, Organic, Seed, N/A", "Trèfle, biologique, de semences, S/O"), "5619"))
        ' The clover types run alsike, kura, other, red, sweet. Each is a common and pedigreed
        ' pair, and together they fill 5620 to 5638 without gaps.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Clover, Alsike, Common Seed", "Trefle hybride, de semences communes"), "5620"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Clover, Alsike, Pedigreed Seed", "Trefle hybride, de semences controlee"), "5622"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Clover, Kura, Common Seed", "Trefle kura, de semences communes"), "5624"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Clover, Kura, Pedigreed Seed", "Trefle kura, de semences controlee"), "5626"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Clover, Other, Common Seed", "Trefle, autre, de semences communes"), "5628"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Clover, Other, Pedigreed Seed", "Trefle, autre, de semences controlee"), "5630"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Clover, Red, Common Seed", "Trefle, rouge, de semences communes"), "5632"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Clover, Red, Pedigreed Seed", "Trefle, rouge, de semences controlee"), "5634"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Clover, Sweet, Common Seed", "Melilot, de semences communes"), "5636"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Clover, Sweet, Pedigreed Seed", "Melilot, de semences controlee"), "5638"))
        ' Meadow fescue opens at 5640. Tall fescue is split by use into forage (5644, 5646) and
        ' turf (5648, 5650), and the catch-all "Fescues, Other" pair is 5652 and 5654.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Fescue, Meadow, Common Seed", "Fetuque des pres, de semences communes"), "5640"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Fescue, Meadow, Pedigreed Seed", "Fetuque des pres, de semences controlee"), "5642"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Fescue, Tall, Forage, Common Seed", "Fetuque, elevee, fourragere, de semences communes"), "5644"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Fescue, Tall, Forage, Pedigreed Seed", "Fetuque, elevee, fourragere, de semences controlee"), "5646"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Fescue, Tall, Turf, Common Seed", "Fetuque, elevee, de placage, de semences communes"), "5648"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Fescue, Tall, Turf, Pedigreed Seed", "Fetuque, elevee, de placage, de semences controlee"), "5650"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Fescues, Other, Common Seed", "Fetuque, autre, de semences communes"), "5652"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Fescues, Other, Pedigreed Seed", "Fetuque, autre, de semences controlee"), "5654"))
        ' Green needle grass, 5656 and 5658, is followed by the odd native entry 5659 before
        ' Indian grass at 5660.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Green Needle, Common Seed", "Stipe verte, de semences communes"), "5656"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Green Needle, Pedigreed Seed", "Stipe verte, de semences controlee"), "5658"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Native, Needle and Thread, N/A", "Indigène, stipe chevelue, S/O"), "5659"))
        ' Indian grass (5660, 5662), June grass (5664, 5666) and Kentucky blue (5668, 5670)
        ' continue the pairs with no native entries between them.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Indian, Common Seed", "Faux-sorgho penche, de semences communes"), "5660"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Indian, Pedigreed Seed", "Faux-sorgho penche, de semences controlee"), "5662"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, June, Common Seed", "Danthonie a epi, de semences communes"), "5664"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, June, Pedigreed Seed", "Danthonie a epi, de semences controlee"), "5666"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Kentucky Blue, Common Seed", "Paturin des pres, de semences communes"), "5668"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Kentucky Blue, Pedigreed Seed", "Paturin des pres, de semences controlee"), "5670"))
        ' Fowl blue grass has only an N/A entry, at the odd code 5671, between the Kentucky blue
        ' and orchard pairs.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Fowl Blue, N/A", "Pâturin palustre, S/O"), "5671"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Orchard, Common Seed", "Dactyle agglomere, de semences communes"), "5672"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Orchard, Pedigreed Seed", "Dactyle agglomere, de semences controlee"), "5674"))
        ' "Grass, Other" is a catch-all pair at 5676 and 5678. Reed canary grass follows at 5680
        ' and 5682.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Other, Common Seed", "Graminee, autre, de semences communes"), "5676"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Other, Pedigreed Seed", "Graminee, autre, de semences controlee"), "5678"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Reed Canary, Common Seed", "Alpiste roseau, de semences communes"), "5680"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Reed Canary, Pedigreed Seed", "Alpiste roseau, de semences controlee"), "5682"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Native, Bluestem, Big, N/A", "Indigène, barbon de Gérard, S/O"), "5683"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Switch, Common Seed", "Panic raide, de semences communes"), "5684"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Native, Bluestem, Little, N/A", "Indigène, schizachryrium à balais, S/O"), "5685"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Switch, Pedigreed Seed", "Panic raide, de semences controlee"), "5686"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Native, Prairie Sandreed, N/A", "Indigène, Calamovilfa longifolia, S/O"), "5687"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Tufted Hair, Common Seed", "Deschampie cespiteuse, de semences communes"), "5688"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Native, Prairie Cordgrass, N/A", "Indigène, spartine pectinée, S/O"), "5689"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Tufted Hair, Pedigreed Seed", "Deschampie cespiteuse, de semences controlee"), "5690"))
        ' The three native wheatgrass entries take the odd codes 5691, 5693 and 5695 around the
        ' generic pedigreed wheatgrass entry at 5694. No entry uses 5692.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Native Wheatgrass, Western, N/A", "Indigène, agropyre de l’Ouest, S/O"), "5691"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Native Wheatgrass, Northern, N/A", "Indigène, agropyre du Nord, S/O"), "5693"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Wheat, Pedigreed Seed", "Agropyre, de semences controlee"), "5694"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Native Wheatgrass, Streambank, N/A", "Indigène, agropyre des berges, S/O"), "5695"))
        ' Milkvetch interleaves the same way: common 5696, Canada 5697, pedigreed 5698, American
        ' 5699. Its two native forms sit between and after the seed pair.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Milkevetch, Common Seed", "Astragale ascendant, de semences communes"), "5696"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Milkevetch, Canada, N/A", "Astragale du Canada, S/O"), "5697"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Milkevetch, Pedigreed Seed", "Astragale ascendant, de semences controlee"), "5698"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Milkevetch, American, N/A", "Astragale d’Amérique, S/O"), "5699"))
        ' Millet seed, 5700 and 5702, has codes separate from the single millet forage entry at
        ' 5582.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Millet, Common Seed", "Millet, de semences communes"), "5700"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Millet, Pedigreed Seed", "Millet, de semences controlee"), "5702"))
        ' Annual rye grass is the pair 5704 and 5706, two apart like most seed pairs.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Rye Grass Annual, Common Seed", "Ray-grass annuel, de semences communes"), "5704"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Rye Grass Annual, Pedigreed Seed", "Ray-grass annuel, de semences controlee"), "5706"))
        ' Perennial rye grass common seed is 5708, but its pedigreed form is 5714, six apart
        ' rather than two. The native Canada wild rye entry at 5709 sits between them, and 5710 to
        ' 5713 are unused.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Rye Grass Perennial, Common Seed", "Ray-grass vivace, de semences communes"), "5708"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Grass, Rye , Native, Canada Wild", "Lvraie, indigène, Élyme du Canadae"), "5709"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Rye Grass Perennial, Pedigreed Seed", "Ray-grass vivace, de semences controlee"), "5714"))
        ' Sainfoin seed is the pair 5716 and 5718.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sainfoin, Common Seed", "Sainfoin, de semences communes"), "5716"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sainfoin, Pedigreed Seed", "Sainfoin, de semences controlee"), "5718"))
        ' Timothy seed, 5720 and 5722, is separate from the timothy hay entry at 5579.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Timothy, Common Seed", "Phleole des pres, de semences communes"), "5720"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Timothy, Pedigreed Seed", "Phleole des pres, de semences controlee"), "5722"))
        ' Smooth and meadow bromes, 5723 to 5726, are separate codes from the "Brome Grass" pair,
        ' 5616 and 5618, above.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Bromes, Smooth, Common Seed", "Bromes, inerme, Semence commune"), "5723"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Bromes, Meadow, Common Seed", "Bromes, des prés, Semence commune"), "5724"))
        ' Smooth and meadow bromes alternate. Common seed takes 5723 and 5724, and pedigreed seed
        ' takes 5725 and 5726 in the same order, so each pedigreed code is its common code plus 2.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Bromes, Smooth, Pedigreed Seed", "Bromes, inerme, Semence sélectionnée"), "5725"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Bromes, Meadow, Pedigreed Seed", "Bromes, des prés, Semence sélectionnée"), "5726"))
        ' Chickling vetch is 5729, and no entry uses 5727 or 5728.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Chickling Vetch, Seed", "Gesse cultivée, Semence"), "5729"))


        ' The blank lines above hold no entries, and American sloughgrass follows chickling vetch
        ' at 5730.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sloughgrass, American, N/A", "Beckmannie à écailles unies, S/O"), "5730"))
        ' The single-cut red clover entries, 5731 and 5733, are separate codes from the plain red
        ' clover pair, 5632 and 5634.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Clover, Red, Common Seed, Single Cut", "Trefle, rouge, de semences communes, à une coupe"), "5731"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Clover, Red, Pedigreed Seed, Single Cut", "Trefle, rouge, de semences controlee, à une coupe"), "5733"))
        ' Black medic, 5736, and niger thistle, 5742, are single entries. Niger thistle's code
        ' differs from the niger seed entry at 5968.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Black Medic, N/A", "Luzerne lupuline, S/O"), "5736"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Niger Thistle, N/A", "Guizotie, S/O"), "5742"))
        ' Hemp is split by product into fiber at 5750 and grain at 5752, with one Pedigreed Seed
        ' code, 5754.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Hemp, Fiber", "Chanvre, fibre"), "5750"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Hemp, Grain", "Chanvre, graine"), "5752"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Hemp, Pedigreed Seed", "Chanvre, de semences controlee"), "5754"))
        ' Each lentil class runs Extra No. 3, No. 1, No. 2, No. 3, Organic, Pedigreed Seed, with
        ' codes two apart. Dark green speckled uses 5760 to 5770, and the next class starts at
        ' 5772.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Dark Green Speckled, Extra No. 3", "Lentille, tachetee, vert fonce, Extra No 3"), "5760"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Dark Green Speckled, No. 1", "Lentille, tachetee, vert fonce, No 1"), "5762"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Dark Green Speckled, No. 2", "Lentille, tachetee, vert fonce, No 2"), "5764"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Dark Green Speckled, No. 3", "Lentille, tachetee, vert fonce, No 3"), "5766"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Dark Green Speckled, Organic", "Lentille, tachetee, vert fonce, biologique"), "5768"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Dark Green Speckled, Pedigreed Seed", "Lentille, tachetee, vert fonce, de semences controlee"), "5770"))
        ' Each lentil class spans twelve codes, so the class base is 5760 plus 12 per class: large
        ' green 5772, medium green 5784, red 5796, small green 5808. Within a class No. 1 is the
        ' base plus 2, so small green No. 1 is 5810.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Large Green, Extra No. 3", "Lentille, grosse, verte, Extra No 3"), "5772"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Large Green, No. 1", "Lentille, grosse, verte, No 1"), "5774"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Large Green, No. 2", "Lentille, grosse, verte, No 2"), "5776"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Large Green, No. 3", "Lentille, grosse, verte, No 3"), "5778"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Large Green, Organic", "Lentille, grosse, verte, biologique"), "5780"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Large Green, Pedigreed Seed", "Lentille, grosse, verte, de semences controlee"), "5782"))
        ' Extra No. 3 takes the class base itself, so medium green Pedigreed Seed is 5784 + 10 =
        ' 5794.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Medium Green, Extra No. 3", "Lentille, moyenne, verte, Extra No 3"), "5784"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Medium Green, No. 1", "Lentille, moyenne, verte, No 1"), "5786"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Medium Green, No. 2", "Lentille, moyenne, verte, No 2"), "5788"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Medium Green, No. 3", "Lentille, moyenne, verte, No 3"), "5790"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Medium Green, Organic", "Lentille, moyenne, verte, biologique"), "5792"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Medium Green, Pedigreed Seed", "Lentille, moyenne, verte, de semences controlee"), "5794"))
        ' Red lentils follow the same offsets from their base, 5796, so red Organic is 5796 + 8 =
        ' 5804.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Red, Extra No. 3", "Lentille, rouge, Extra No 3"), "5796"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Red, No. 1", "Lentille, rouge, No 1"), "5798"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Red, No. 2", "Lentille, rouge, No 2"), "5800"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Red, No. 3", "Lentille, rouge, No 3"), "5802"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Red, Organic", "Lentille, rouge, biologique"), "5804"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Red, Pedigreed Seed", "Lentille, rouge, de semences controlee"), "5806"))
        ' Small green lentils close the graded lentil run at 5818.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Small Green, Extra No. 3", "Lentille, petite, verte, Extra No 3"), "5808"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Small Green, No. 1", "Lentille, petite, verte, No 1"), "5810"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Small Green, No. 2", "Lentille, petite, verte, No 2"), "5812"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Small Green, No. 3", "Lentille, petite, verte, No 3"), "5814"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Small Green, Organic", "Lentille, petite, verte, biologique"), "5816"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Small Green, Pedigreed Seed", "Lentille, petite, verte, de semences controlee"), "5818"))
        ' Code 5820 is shared by all six lentil feed entries, both the class-specific ones and the
        ' generic "Lentils, Feed, N/A". The lentil class does not survive once only the code is
        ' kept.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Dark Green Speckled, Feed", "Lentille, tachetee, vert fonce, fourragere"), "5820"))
        ' The feed entries follow the alphabetic order of their English text. That is why the
        ' generic "Lentils, Feed, N/A" sits second, between dark green speckled and large green.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Feed, N/A", "Lentille, fourragere, S/O"), "5820"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Large Green, Feed", "Lentille, grosse, verte, fourragere"), "5820"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Medium Green, Feed", "Lentille, moyenne, verte, fourragere"), "5820"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Red, Feed", "Lentille, rouge, fourragere"), "5820"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Small Green, Feed", "Lentille, petite, verte, fourragere"), "5820"))
        ' After the shared feed code, each entry has its own code again: the organic pedigreed
        ' lentil entry is 5821 and black organic lentils are 5822.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Organic, Pedigreed Seed, N/A", "Lentille, biologique, de semences contrôlées, S/O"), "5821"))

        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Black, Organic, N/A", "Lentille, noir, biologique, S/O"), "5822"))
        ' Linola uses N/A, Organic, Pedigreed Seed and Sample at 5830 to 5836. That is the flax
        ' layout without the organic pedigreed form.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Linola, N/A", "Linola, S/O"), "5830"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Linola, Organic", "Linola, biologique"), "5832"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Linola, Pedigreed Seed", "Linola, de semences controlee"), "5834"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Linola, Sample", "Linola, echantillon"), "5836"))
        ' Mixed grain N/A and Organic are one apart, 5840 and 5841, not two.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mixed Grain, N/A", "Grain melange, S/O"), "5840"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mixed Grain, Organic", "Grain melange, biologique"), "5841"))
        ' Mustard grades go up to No. 4, one more than most crops here. Each colour uses six codes
        ' two apart, such as 5850 to 5860 for brown.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Brown, No. 1", "Moutarde brune, No 1"), "5850"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Brown, No. 2", "Moutarde brune, No 2"), "5852"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Brown, No. 3", "Moutarde brune, No 3"), "5854"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Brown, No. 4", "Moutarde brune, No 4"), "5856"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Brown, Organic", "Moutarde brune, biologique"), "5858"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Brown, Pedigreed Seed", "Moutarde brune, de semences controlee"), "5860"))
        ' Oriental mustard repeats the brown layout twelve codes higher. Brown No. 3 is 5854 and
        ' oriental No. 3 is 5866.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Oriental, No. 1", "Moutarde, chinoise, No 1"), "5862"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Oriental, No. 2", "Moutarde, chinoise, No 2"), "5864"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Oriental, No. 3", "Moutarde, chinoise, No 3"), "5866"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Oriental, No. 4", "Moutarde, chinoise, No 4"), "5868"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Oriental, Organic", "Moutarde, chinoise, biologique"), "5870"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Oriental, Pedigreed Seed", "Moutarde, chinoise, de semences controlee"), "5872"))
        ' A single mustard sample entry, 5874, carries no colour and sits between the oriental and
        ' yellow blocks.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Sample, N/A", "Moutarde - echantillon, S/O"), "5874"))
        ' Yellow mustard restarts the six-code layout at 5876, two above the sample code, and ends
        ' at 5886.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Yellow, No. 1", "Moutarde blanche, No 1"), "5876"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Yellow, No. 2", "Moutarde blanche, No 2"), "5878"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Yellow, No. 3", "Moutarde blanche, No 3"), "5880"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Yellow, No. 4", "Moutarde blanche, No 4"), "5882"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Yellow, Organic", "Moutarde blanche, biologique"), "5884"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Mustard, Yellow, Pedigreed Seed", "Moutarde blanche, de semences controlee"), "5886"))
        ' Oats N/A, 5900, and Organic, 5902, use the usual step of 2. After 5903, Pedigreed Seed
        ' lands at 5904 and Sample at 5906.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Oats, N/A", "Avoine, S/O"), "5900"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Oats, Organic", "Avoine, biologique"), "5902"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Oats, Pedigreed Seed - Organic", "Avoine, de semences contrôlées - biologique,"), "5903"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Oats, Pedigreed Seed", "Avoine, de semences contrôlées"), "5904"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Oats, Sample", "Avoine, echantillon"), "5906"))
        ' The two screenings entries, 5907 and 5908, name all crops. They sit after oats only
        ' because of their codes.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Screenings, All Crops, N/A", "Criblures, toutes les cultures, S/O"), "5907"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Screenings, All Crops, Organic", "Criblures, toutes les cultures, biologique,"), "5908"))
        ' Fall rye and spring rye each use N/A, Organic and Pedigreed Seed, and each spring rye
        ' code is the fall rye code plus 6 (5910 and 5916).
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Rye, Fall, N/A", "Seigle, d'automne, S/O"), "5910"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Rye, Fall, Organic", "Seigle, d'automne, biologique"), "5912"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Rye, Fall, Pedigreed Seed", "Seigle, d'automne, de semences controlee"), "5914"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Rye, Spring, N/A", "Seigle, de printemps, S/O"), "5916"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Rye, Spring, Organic", "Seigle, de printemps, biologique"), "5918"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Rye, Spring, Pedigreed Seed", "Seigle, de printemps, de semences controlee"), "5920"))
        ' Safflower has only No. 1 among the grades, followed by Organic, Pedigreed Seed and
        ' Sample, at 5930 to 5936.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Safflower, No. 1", "Carthame, No 1"), "5930"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Safflower, Organic", "Carthame, biologique"), "5932"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Safflower, Pedigreed Seed", "Carthame, de semences controlee"), "5934"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Safflower, Sample", "Carthame, echantillon"), "5936"))
        ' Soybeans use N/A, Organic, Pedigreed Seed and Sample at 5940 to 5946.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Soybeans, N/A", "Soja, S/O"), "5940"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Soybeans, Organic", "Soja, biologique"), "5942"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Soybeans, Pedigreed Seed", "Soja, de semences controlee"), "5944"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Soybeans, Sample", "Soja, echantillon"), "5946"))
        ' Sunflower entries split by use. Confectionary birdseed, No. 1 and No. 2 take 5950 to
        ' 5954, and oilseed No. 1 and No. 2 take 5960 and 5962. The Feed, Pedigreed Seed and
        ' Organic entries name no use in their text.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sunflower, Confectionary Birdseed", "Tournesol, confiserie, graine d'oiseau"), "5950"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sunflower, Confectionary No. 1", "Tournesol, confiserie, no 1"), "5952"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sunflower, Confectionary No. 2", "Tournesol, confiserie, no 2"), "5954"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sunflower, Feed", "Tournesol, fourrager"), "5956"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sunflower, Pedigreed Seed", "Tournesol, de semences controlee"), "5958"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sunflower, Oilseed No. 1", "Tournesol, huile, no 1"), "5960"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sunflower, Oilseed No. 2", "Tournesol, huile, no 2"), "5962"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sunflower, Organic", "Tournesol, biologique"), "5964"))
        ' Niger seed, 5968, is a separate code from niger thistle at 5742.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Niger Seed, N/A", "Graines de Niger, S/O"), "5968"))
        ' Sunola (5970 to 5974) and triticale (5980 to 5984) both use the N/A, Organic, Pedigreed
        ' Seed layout.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sunola, N/A", "Sunola, S/O"), "5970"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sunola, Organic", "Sunola, biologique"), "5972"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sunola, Pedigreed Seed", "Sunola, de semences controlee"), "5974"))
        ' Triticale is the last non-wheat crop before the wheat codes, which begin at 6001. No
        ' entry uses 5985 to 6000.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Triticale, N/A", "Triticale, S/O"), "5980"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Triticale, Organic", "Triticale, biologique"), "5982"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Triticale, Pedigreed Seed", "Triticale, de semences controlee"), "5984"))
        ' Codes 6001 and 6002 are each shared by eight entries in a row, split by the test-weight
        ' band in the description. A stored code alone does not carry the wheat class, and a
        ' lookup by code returns eight matches in list order.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Prairie Spring Red, Feed (52 lbs./bu to 57 lbs./bu.)", "Blé, CPS roux, CCB, Aliments (52 lb/boisseau à 57 lb/boisseau)"), "6001"))
        ' The 6001 and 6002 runs list the classes in the same order: CPS red, CPS white, extra
        ' strong, red spring, red winter select, red winter, soft white spring, then the Non-CWB
        ' entry.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Prairie Spring White, Feed (52 lbs./bu to 57 lbs./bu.)", "Blé, CPS blanc, CCB, Aliments (52 lb/boisseau à 57 lb/boisseau)"), "6001"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Extra Strong, Feed (52 lbs./bu to 57 lbs./bu.)", "Blé, CWES, CCB, Aliments (52 lb/boisseau à 57 lb/boisseau)"), "6001"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, Feed (52 lbs./bu to 57 lbs./bu.)", "Blé, CWRS, CCB, Aliments (52 lb/boisseau à 57 lb/boisseau)"), "6001"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter Select, Feed (52 lbs./bu to 57 lbs./bu.)", "Blé, CWRWS, CCB, Aliments (52 lb/boisseau à 57 lb/boisseau)"), "6001"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter, Feed (52 lbs./bu to 57 lbs./bu.)", "Blé, CWRW, CCB, Aliments (52 lb/boisseau à 57 lb/boisseau)"), "6001"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Soft White Spring, Feed (52 lbs./bu to 57 lbs./bu.)", "Blé, CWSWS, CCB, Aliments (52 lb/boisseau à 57 lb/boisseau)"), "6001"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat Non-CWB, Feed (>=58 lbs./bu.)", "Blé, hors CCB, Aliments (>=58 lb/boisseau)"), "6001"))
        ' The 6002 run starts here. Its seven CWB entries match the seven above class for class
        ' and differ only in the weight band text.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Prairie Spring Red, Feed (>=58 lbs./bu.)", "Blé, CPS roux, CCB, Aliments (>=58 lb/boisseau)"), "6002"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Prairie Spring White, Feed (>=58 lbs./bu.)", "Blé, CPS blanc, CCB, Aliments (>=58 lb/boisseau)"), "6002"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Extra Strong, Feed (>=58 lbs./bu.)", "Blé, CWES, CCB, Aliments (>=58 lb/boisseau)"), "6002"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, Feed (>=58 lbs./bu.)", "Blé, CWRS, CCB, Aliments (>=58 lb/boisseau)"), "6002"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter Select, Feed (>=58 lbs./bu.)", "Blé, CWRWS, CCB, Aliments (>=58 lb/boisseau)"), "6002"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter, Feed (>=58 lbs./bu.)", "Blé, CWRW, CCB, Aliments (>=58 lb/boisseau)"), "6002"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Soft White Spring, Feed (>=58 lbs./bu.)", "Blé, CWSWS, CCB, Aliments (>=58 lb/boisseau)"), "6002"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat Non-CWB, Feed (52 lbs./bu to 57 lbs./bu.)", "Blé, hors CCB, Aliments (52 lb/boisseau à 57 lb/boisseau)"), "6002"))
        ' CPS grades step by 5: red No. 1 and No. 2 are 6005 and 6010, and white No. 1 and No. 2
        ' are 6015 and 6020. Their Organic and Pedigreed Seed codes are far below, at 6730 to
        ' 6745.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Prairie Spring Red, No. 1", "Blé, CPS roux, CCB, No 1"), "6005"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Prairie Spring Red, No. 2", "Blé, CPS roux, CCB, No 2"), "6010"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Prairie Spring White, No. 1", "Blé, CPS blanc, CCB, No 1"), "6015"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Prairie Spring White, No. 2", "Blé, CPS blanc, CCB, No 2"), "6020"))
        ' Code 6025 is shared by thirteen entries: the generic "Canada Western Feed, N/A" and
        ' twelve class-specific "Feed CWB" entries. The class is lost once only the code is kept.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB Canada Western Feed, N/A", "Blé, fourrager OC, CCB, S/O"), "6025"))
        ' The class-specific 6025 entries include durum, durum navigator, hard white spring, mixed
        ' grain and sample, none of which has an entry in the 6001 run.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Prairie Spring Red, Feed CWB", "Blé, CPS roux, CCB, fourrager CCB"), "6025"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Prairie Spring White, Feed CWB", "Blé, CPS blanc, CCB, fourrager CCB"), "6025"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum Navigator, Feed CWB", "Blé, CWADN, CCB, fourrager CCB"), "6025"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, Feed CWB", "Blé, CWAD, CCB, fourrager CCB"), "6025"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Extra Strong, Feed CWB", "Blé, CWES, CCB, fourrager CCB"), "6025"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, Feed CWB", "Blé, CWXHW, CCB, fourrager CCB"), "6025"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Mixed Grain, Feed CWB", "Blé, grain melange OC, CCB, fourrager CCB"), "6025"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, Feed CWB", "Blé, CWRS, CCB, fourrager CCB"), "6025"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter Select, Feed CWB", "Blé, CWRWS, CCB, fourrager CCB"), "6025"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter, Feed CWB", "Blé, CWRW, CCB, fourrager CCB"), "6025"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Sample, Feed CWB", "Ble, echantillon OC, CCB, fourrager CCB"), "6025"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Soft White Spring, Feed CWB", "Blé, CWSWS, CCB, fourrager CCB"), "6025"))
        ' Alsen has its own code, 6027, and is not part of the shared 6025 group.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB Canada Western Feed, Alsen", "Blé, fourrager OC, CCB, Alsen"), "6027"))
        ' Codes 6030, 6035 and 6040 are each shared by a pair of entries, one worded "Canada
        ' Western Feed" and one worded "Canada Western Sample" or "Mixed Grain". A lookup by code
        ' finds both entries of a pair.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB Canada Western Feed, Mixed Grain", "Blé, fourrager OC, CCB, Grain mélangé"), "6030"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Mixed Grain, N/A", "Blé, grain melange OC, CCB, S/O"), "6030"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB Canada Western Feed, Sample acct Fusarium", "Blé, fourrager OC, CCB, Échantillon - Fusarium"), "6035"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Sample, acct. Fusarium", "Ble, echantillon OC, CCB, fusarie"), "6035"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB Canada Western Feed, Sample acct Light Weight", "Blé, fourrager OC, CCB, Échantillon - poids léger"), "6040"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Sample, acct. Light Weight", "Ble, echantillon OC, CCB, leger"), "6040"))
        ' A plain grade and each of its bracketed bands are separate entries with their own codes.
        ' Durum No. 1 is 6045, and its bands from 11.0 - 11.9 up to 15.0 + are 6050 to 6090 in
        ' steps of 10. The list holds no link from a band to its plain grade, so a record has to
        ' name the exact entry.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, No. 1", "Blé, CWAD, CCB, No 1"), "6045"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, No. 1 (11.0 - 11.9)", "Blé, CWAD, CCB, No 1 (11,0 - 11,9)"), "6050"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, No. 1 (12.0 - 12.9)", "Blé, CWAD, CCB, No 1 (12,0 - 12,9)"), "6060"))
        ' This blueberry entry sits among the durum wheat entries only because 6062 falls between
        ' 6060 and 6070. Its sibling production bands are 5061 and 5063, near the top of the list.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Blueberries, High bush, Years 3 to 6 of Production", "Bleuets en corymbes, Années de production 3 à 6"), "6062"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, No. 1 (13.0 - 13.9)", "Blé, CWAD, CCB, No 1 (13,0 - 13,9)"), "6070"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, No. 1 (14.0 - 14.9)", "Blé, CWAD, CCB, No 1 (14,0 - 14,9)"), "6080"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, No. 1 (15.0 +)", "Blé, CWAD, CCB, No 1 (15,0 +)"), "6090"))
        ' Durum No. 2 follows the same layout from its own base. The plain grade is 6100, and its
        ' bands run from 6105 to 6145 in steps of 10.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, No. 2", "Blé, CWAD, CCB, No 2"), "6100"))
        ' In both durum grades the first band is the plain grade plus 5 and each later band adds
        ' 10. No. 2 (13.0 - 13.9) is 6100 + 5 + 20 = 6125, and No. 1 (13.0 - 13.9) is 6045 + 5 +
        ' 20 = 6070.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, No. 2 (11.0 - 11.9)", "Blé, CWAD, CCB, No 2 (11,0 - 11,9)"), "6105"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, No. 2 (12.0 - 12.9)", "Blé, CWAD, CCB, No 2 (12,0 - 12,9)"), "6115"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, No. 2 (13.0 - 13.9)", "Blé, CWAD, CCB, No 2 (13,0 - 13,9)"), "6125"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, No. 2 (14.0 - 14.9)", "Blé, CWAD, CCB, No 2 (14,0 - 14,9)"), "6135"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, No. 2 (15.0 +)", "Blé, CWAD, CCB, No 2 (15,0 +)"), "6145"))
        ' No. 3 has a single band, 13.0 +, at 6160, five above the plain grade. No. 4 and No. 5
        ' have no bands and continue the step of 5 to 6170.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, No. 3", "Blé, CWAD, CCB, No 3"), "6155"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, No. 3 (13.0 +)", "Blé, CWAD, CCB, No 3 (13,0 +)"), "6160"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, No. 4", "Blé, CWAD, CCB, No 4"), "6165"))
        ' After durum No. 5 at 6170 the next code is 6315, so this list does not use 6171 to 6314.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, No. 5", "Blé, CWAD, CCB, No 5"), "6170"))
        ' Extra Strong has one band per grade, 12.5, rather than the five bands used for durum and
        ' red spring. That gives four codes, 6315 to 6330.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Extra Strong, No. 1", "Blé, CWES, CCB, No 1"), "6315"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Extra Strong, No. 1 (12.5)", "Blé, CWES, CCB, No 1 (12,5)"), "6320"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Extra Strong, No. 2", "Blé, CWES, CCB, No 2"), "6325"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Extra Strong, No. 2 (12.5)", "Blé, CWES, CCB, No 2 (12,5)"), "6330"))
        ' Red spring No. 1 uses the durum layout: plain grade 6335, then bands 6340 to 6380, the
        ' first five above the grade and the rest ten apart.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, No. 1", "Blé, CWRS, CCB, No 1"), "6335"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, No. 1 (11.0 - 11.9)", "Blé, CWRS, CCB, No 1 (11,0 - 11,9)"), "6340"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, No. 1 (12.0 - 12.9)", "Blé, CWRS, CCB, No 1 (12,0 - 12,9)"), "6350"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, No. 1 (13.0 - 13.9)", "Blé, CWRS, CCB, No 1 (13,0 - 13,9)"), "6360"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, No. 1 (14.0 - 14.9)", "Blé, CWRS, CCB, No 1 (14,0 - 14,9)"), "6370"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, No. 1 (15.0 +)", "Blé, CWRS, CCB, No 1 (15,0 +)"), "6380"))
        ' Red spring No. 2 repeats the layout from 6390. The 11.0 - 11.9 band is 6390 + 5 = 6395,
        ' followed by 6405, 6415, 6425 and 6435.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, No. 2", "Blé, CWRS, CCB, No 2"), "6390"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, No. 2 (11.0 - 11.9)", "Blé, CWRS, CCB, No 2 (11,0 - 11,9)"), "6395"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, No. 2 (12.0 - 12.9)", "Blé, CWRS, CCB, No 2 (12,0 - 12,9)"), "6405"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, No. 2 (13.0 - 13.9)", "Blé, CWRS, CCB, No 2 (13,0 - 13,9)"), "6415"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, No. 2 (14.0 - 14.9)", "Blé, CWRS, CCB, No 2 (14,0 - 14,9)"), "6425"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, No. 2 (15.0 +)", "Blé, CWRS, CCB, No 2 (15,0 +)"), "6435"))
        ' Red spring No. 3 has only the 13.0 - 13.9 and 14.0 + bands, at 6450 and 6460. No. 4, at
        ' 6470, has none.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, No. 3", "Blé, CWRS, CCB, No 3"), "6445"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, No. 3 (13.0 - 13.9)", "Blé, CWRS, CCB, No 3 (13,0 - 13,9)"), "6450"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, No. 3 (14.0 +)", "Blé, CWRS, CCB, No 3 (14,0 +)"), "6460"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, No. 4", "Blé, CWRS, CCB, No 4"), "6470"))
        ' Each red winter grade has one band, 11.5 +, five above the plain grade: 6475 and 6480,
        ' then 6485 and 6490.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter, No. 1", "Blé, CWRW, CCB, No 1"), "6475"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter, No. 1 (11.5 +)", "Blé, CWRW, CCB, No 1 (11.5 +)"), "6480"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter, No. 2", "Blé, CWRW, CCB, No 2"), "6485"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter, No. 2 (11.5 +)", "Blé, CWRW, CCB, No 2 (11,5 +)"), "6490"))
        ' Red winter Organic and Pedigreed Seed sit right after its grades, at 6495 and 6500. The
        ' other wheat classes keep theirs in the 6730 to 6815 block.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter, Organic", "Blé, CWRW, CCB, biologique"), "6495"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter, Pedigreed Seed", "Blé, CWRW, CCB, de semences controlee"), "6500"))
        ' Red winter select has no plain grade entries, only bands. No. 1 takes 6510, 6520 and
        ' 6530, and No. 2 takes 6540, 6550 and 6560, ten apart.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter Select, No. 1 (12.0 - 12.9)", "Blé, CWRWS, CCB, No 1 (12,0 - 12,9)"), "6510"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter Select, No. 1 (13.0 - 13.9)", "Blé, CWRWS, CCB, No 1 (13,0 - 13,9)"), "6520"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter Select, No. 1 (14.0 +)", "Blé, CWRWS, CCB, No 1 (14,0 +)"), "6530"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter Select, No. 2 (12.0 - 12.9)", "Blé, CWRWS, CCB, No 2 (12,0 - 12,9)"), "6540"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter Select, No. 2 (13.0 - 13.9)", "Blé, CWRWS, CCB, No 2 (13,0 - 13,9)"), "6550"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter Select, No. 2 (14.0 +)", "Blé, CWRWS, CCB, No 2 (14,0 +)"), "6560"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Soft White Spring, No. 1", "Blé, CWSWS, CCB, No 1"), "6565"))
        ' Soft white spring is split three ways. The plain grades have a ">10.8" band (6567,
        ' 6572). The "Sel." grades have "<9.9" and "9.9-10.8" bands (6582, 6583, 6587, 6588). Each
        ' of these bands is a separate code.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Soft White Spring, No. 1 (>10.8)", "Blé, CWSWS, CCB, No 1 (>10.8)"), "6567"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Soft White Spring, No. 2", "Blé, CWSWS, CCB, No 2"), "6570"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Soft White Spring, No. 2 (>10.8)", "Blé, CWSWS, CCB, No 2 (>10.8)"), "6572"))
        ' Soft white spring No. 3, 6575, has no band entry.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Soft White Spring, No. 3", "Blé, CWSWS, CCB, No 3"), "6575"))
        ' Each "Sel." grade has two band codes one apart: No. 1 takes 6582 and 6583, and No. 2
        ' takes 6587 and 6588.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Soft White Spring, Sel. No. 1 (<9.9)", "Blé, CWSWS, CCB, Sél. no 1 (<9,9), CCB"), "6582"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Soft White Spring, Sel. No. 1 (9.9-10.8)", "Blé, CWSWS, CCB, Sél. no 1 (9,9-10,8), CCB"), "6583"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Soft White Spring, Sel. No. 2 (<9.9)", "Blé, CWSWS, CCB, Sél. no 2 (<9,9), CCB"), "6587"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Soft White Spring, Sel. No. 2 (9.9-10.8)", "Blé, CWSWS, CCB, Sél. no 2 (9,9-10,8), CCB"), "6588"))
        ' Hard white spring No. 1 follows the five-band layout from 6590, with bands at 6595,
        ' 6605, 6615, 6625 and 6635.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 1", "Blé, CWXHW, CCB, No 1"), "6590"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 1 (11.0 - 11.9)", "Blé, CWXHW, CCB, No 1 (11,0 - 11,9)"), "6595"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 1 (12.0 - 12.9)", "Blé, CWXHW, CCB, No 1 (12,0 - 12,9)"), "6605"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 1 (13.0 - 13.9)", "Blé, CWXHW, CCB, No 1 (13,0 - 13,9)"), "6615"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 1 (14.0 - 14.9)", "Blé, CWXHW, CCB, No 1 (14,0 - 14,9)"), "6625"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 1 (15.0 +)", "Blé, CWXHW, CCB, No 1 (15,0 +)"), "6635"))
        ' No. 2 has six band entries rather than five: four ranged bands from 6650 to 6680, then
        ' the single values 15.0 at 6690 and 15.5 at 6695.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 2", "Blé, CWXHW, CCB, No 2"), "6645"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 2 (11.0 - 11.9)", "Blé, CWXHW, CCB, No 2 (11,0 - 11,9)"), "6650"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 2 (12.0 - 12.9)", "Blé, CWXHW, CCB, No 2 (12,0 - 12,9)"), "6660"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 2 (13.0 - 13.9)", "Blé, CWXHW, CCB, No 2 (13,0 - 13,9)"), "6670"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 2 (14.0 - 14.9)", "Blé, CWXHW, CCB, No 2 (14,0 - 14,9)"), "6680"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 2 (15.0)", "Blé, CWXHW, CCB, No 2 (15,0)"), "6690"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 2 (15.5)", "Blé, CWXHW, CCB, No 2, (15.5)"), "6695"))
        ' The No. 3 bands are 6703, 6705 and 6715, so their distances from the plain grade are 3,
        ' 5 and 15 rather than the 5, 15, 25 spacing used above. No. 4 follows at 6723 with no
        ' bands.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 3", "Blé, CWXHW, CCB, No 3"), "6700"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 3 (12.0 - 12.9)", "Blé, CWXHW, CCB, No 3 (12,0 - 12,9)"), "6703"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 3 (13.0 - 13.9)", "Blé, CWXHW, CCB, No 3 (13,0 - 13,9)"), "6705"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 3 (14.0 +)", "Blé, CWXHW, CCB, No 3 (14,0 +)"), "6715"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, No. 4", "Blé, CWXHW, CCB, No 4"), "6723"))
        ' Code 6725 is shared by these three "Feed Non-CWB" entries. It is a different code from
        ' the 6025 used by the matching "Feed CWB" entries above.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum Navigator, Feed Non-CWB", "Blé, CWADN, CCB, fourrager, hors CCB"), "6725"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, Feed Non-CWB", "Blé, CWAD, CCB, fourrager, hors CCB"), "6725"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Mixed Grain, Feed Non-CWB", "Blé, grain melange OC, CCB, fourrager hors CCB"), "6725"))
        ' From here to 6815, most wheat classes have one Organic and Pedigreed Seed pair each,
        ' five apart, with Organic first.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Prairie Spring Red, Organic", "Blé, CPS roux, CCB, biologique"), "6730"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Prairie Spring Red, Pedigreed Seed", "Blé, CPS roux, CCB, de semences controlee"), "6735"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Prairie Spring White, Organic", "Blé, CPS blanc, CCB, biologique"), "6740"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Prairie Spring White, Pedigreed Seed", "Blé, CPS blanc, CCB, de semences controlee"), "6745"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, Organic", "Blé, CWAD, CCB, biologique"), "6750"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum, Pedigreed Seed", "Blé, CWAD, CCB, de semences controlee"), "6755"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum Navigator, Organic", "Blé, CWADN, CCB, biologique"), "6760"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Amber Durum Navigator, Pedigreed Seed", "Blé, CWADN, CCB, de semences controlee"), "6765"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Extra Strong, Organic", "Blé, CWES, CCB, biologique"), "6770"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Extra Strong, Pedigreed Seed", "Blé, CWES, CCB, de semences controlee"), "6775"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, Organic", "Blé, CWRS, CCB, biologique"), "6780"))
        ' Red spring is the only wheat class in this block with a pedigreed organic form, 6782. It
        ' sits between red spring Organic at 6780 and Pedigreed Seed at 6785.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, Pedigreed Seed - Organic", "Blé, CWRS, CCB, de semences contrôlées - biologique"), "6782"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Spring, Pedigreed Seed", "Blé, CWRS, CCB, de semences contrôlées"), "6785"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter Select, Organic", "Blé, CWRWS, CCB, biologique"), "6790"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Red Winter Select, Pedigreed Seed", "Blé, CWRWS, CCB, de semences controlee"), "6795"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Soft White Spring, Organic", "Blé, CWSWS, CCB, biologique"), "6800"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Soft White Spring, Pedigreed Seed", "Blé, CWSWS, CCB, de semences controlee"), "6805"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, Organic", "Blé, CWXHW, CCB, biologique"), "6810"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat CWB, Canada Western Hard White Spring, Pedigreed Seed", "Blé, CWXHW, CCB, de semences controlee"), "6815"))
        ' The generic organic wheat entry, 6820, follows the class-specific pairs and names no
        ' class.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, Organic, N/A", "Blé, biologique, S/O"), "6820"))
        ' This allowance entry is added with the same Crops type as the commodities around it.
        ' Only its description and its code, 6826, tell it apart.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Harvest Discount Allowance, N/A", "Indemnité pour décote des récoltes, S/O"), "6826"))
        ' Coriander, 6862, and oilseed radish, 6936, are single N/A entries with wide unused code
        ' gaps around them.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Coriander, N/A", "Coriandre, S/O"), "6862"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Oilseed, Radish, N/A", "Radis oleifere, S/O"), "6936"))
        ' Sod is split by stage into separate codes: seeded 6941, growing 6943 and harvested 6945.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sod, Acres Seeded", "Motte, Acres ensemencé"), "6941"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sod, Acres Growing", "Motte, Acres grandissant"), "6943"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sod, Acres Harvested", "Motte, Acres récoltée"), "6945"))
        ' Sugar beets (6946), tobacco (6948) and bedding plants (6959) are single N/A entries.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Sugar Beets, N/A", "Betterave a sucre, S/O"), "6946"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Tobacco, N/A", "Tabac, S/O"), "6948"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Bedding Plants, N/A", "Plantes à massif, S/O"), "6959"))
        ' Christmas trees have one code per age entry, from 6960 to 6964. The two natural stand
        ' entries, 6965 and 6966, follow them.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Christmas Trees, Establishment", "Arbres de noël, Implantation"), "6960"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Christmas Trees, 1st to 2nd years", "Arbres de noël, Années 1 et 2"), "6961"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Christmas Trees, 3rd to 5th years", "Arbres de noël, Années 3 à 5"), "6962"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Christmas Trees, 6th to 9th years", "Arbres de noël, Années 6 à 9"), "6963"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Christmas Trees, 9+ years", "Arbres de noël, Années 9+"), "6964"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Christmas Trees, Natural Stand, Pre-harvest", "Arbres de Noël, Peuplement naturel aménagé, Avant la récolte"), "6965"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Christmas Trees, Natural Stand, Harvested", "Arbres de Noël, Peuplement naturel aménagé, Récoltés"), "6966"))
        ' This nursery entry, 7115, is separate from the pot-in-pot shrub and tree entries in the
        ' trailing block, 7136 to 7154. By code those entries would follow it.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Trees and Shrubs, high value ball and burlap, Field stock", "Arbres et arbustes, grande valeur obtenus selon la mette et jute méthode de la mette et jute, Produits de champ"), "7115"))
        ' The ascending run of codes that began with the grapes entries ends at the honey entry.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Beeswax, N/A", "Cire d'abeille, S/O"), "7600"))
        ' Beeswax, pollen and honey are 7600, 7603 and 7604, and no entry uses 7601 or 7602.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Bees, Pollen, N/A", "Abeilles, pollen, S/O"), "7603"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Honey, N/A", "Miel, S/O"), "7604"))


        ' From here on, the same English text is passed as both the English and the French
        ' argument. These entries therefore read in English whatever language is active. Their
        ' codes also break the ascending run that ends with honey: 5230 follows 7604, and the
        ' wheat blocks below start at 4500.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley, CW Select Two-Row", "Barley, CW Select Two-Row"), "5230"))
        ' The two CW Select barley entries list two-row first, at 5230, and six-row second, at
        ' 5232. The main barley block does the reverse, giving six-row the lower code of each
        ' pair.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Barley, CW Select Six-Row", "Barley, CW Select Six-Row"), "5232"))
        ' Identity preserved canola, 5288, is a separate code from the Argentine and Polish canola
        ' blocks above.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Canola, Identity Preserved", "Canola, Identity Preserved"), "5288"))

        ' By code, the Spanish brown lentils, 5824 to 5828, belong between 5822 and 5830. They are
        ' listed here in this trailing block instead.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Spanish Brown, No.1", "Lentils, Spanish Brown, No.1"), "5824"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Spanish Brown, No.2", "Lentils, Spanish Brown, No.2"), "5826"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Lentils, Spanish Brown, No.3", "Lentils, Spanish Brown, No.3"), "5828"))

        ' These 4500-series wheat entries name a class and grade without "CWB". Their codes differ
        ' from the "Wheat CWB" grade entries above: red spring No. 1 is 4520 here and 6335 above.
        ' Their descriptions are also worded differently, so an exact match on either code or
        ' description finds one of the two entries, never both.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CPS Red, No.1, Canada Prairie Spring Red", "Wheat, CPS Red, No.1, Canada Prairie Spring Red"), "4540"))
        ' Each 4500-series class uses its base code plus 2 per grade step, so CPS red No. 1 and
        ' No. 2 are 4540 and 4542.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CPS Red, No.2, Canada Prairie Spring Red", "Wheat, CPS Red, No.2, Canada Prairie Spring Red"), "4542"))

        ' CPS white starts 20 above CPS red, at 4560.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CPS White, No.1, Canada Prairie Spring White", "Wheat, CPS White, No.1, Canada Prairie Spring White"), "4560"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CPS White, No.2, Canada Prairie Spring White", "Wheat, CPS White, No.2, Canada Prairie Spring White"), "4562"))

        ' The durum block, 4500 to 4508, comes after the CPS blocks, 4540 to 4562. Within each
        ' block the codes step by 2 in grade order, but the blocks are not sorted against each
        ' other. Anything that needs code order must sort the list itself. Codes are strings, so
        ' text order matches numeric order only while every code has four digits. For example,
        ' "4500" sorts before "5005" both as text and as a number, but "10000" would sort before
        ' "4500" as text. The empty codes at the top sort before all of them.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWAD, No.1, Canada Western Amber Durum", "Wheat, CWAD, No.1, Canada Western Amber Durum"), "4500"))
        ' These durum entries run No. 1 to No. 5 at 4500 to 4508, the same five grades as the
        ' durum entries above, which start at 6045.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWAD, No.2, Canada Western Amber Durum", "Wheat, CWAD, No.2, Canada Western Amber Durum"), "4502"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWAD, No.3, Canada Western Amber Durum", "Wheat, CWAD, No.3, Canada Western Amber Durum"), "4504"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWAD, No.4, Canada Western Amber Durum", "Wheat, CWAD, No.4, Canada Western Amber Durum"), "4506"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWAD, No.5, Canada Western Amber Durum", "Wheat, CWAD, No.5, Canada Western Amber Durum"), "4508"))

        ' Extra strong, 4630 and 4632, is listed before hard white spring, even though hard white
        ' spring has the lower codes, 4610 to 4616.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWES, No.1, Canada Western Extra Strong", "Wheat, CWES, No.1, Canada Western Extra Strong"), "4630"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWES, No.2, Canada Western Extra Strong", "Wheat, CWES, No.2, Canada Western Extra Strong"), "4632"))

        ' Hard white spring grades No. 1 to No. 4 take 4610 to 4616.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWHWS, No.1, Canada Western Hard White Spring", "Wheat, CWHWS, No.1, Canada Western Hard White Spring"), "4610"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWHWS, No.2, Canada Western Hard White Spring", "Wheat, CWHWS, No.2, Canada Western Hard White Spring"), "4612"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWHWS, No.3, Canada Western Hard White Spring", "Wheat, CWHWS, No.3, Canada Western Hard White Spring"), "4614"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWHWS, No.4, Canada Western Hard White Spring", "Wheat, CWHWS, No.4, Canada Western Hard White Spring"), "4616"))

        ' Red spring No. n is 4520 + 2 × (n − 1), so No. 4 is 4520 + 6 = 4526.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWRS, No.1, Canada Western Red Spring", "Wheat, CWRS, No.1, Canada Western Red Spring"), "4520"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWRS, No.2, Canada Western Red Spring", "Wheat, CWRS, No.2, Canada Western Red Spring"), "4522"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWRS, No.3, Canada Western Red Spring", "Wheat, CWRS, No.3, Canada Western Red Spring"), "4524"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWRS, No.4, Canada Western Red Spring", "Wheat, CWRS, No.4, Canada Western Red Spring"), "4526"))

        ' Red winter No. 1 and No. 2 are 4650 and 4652, the highest codes in the 4500 series.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWRW, No.1, Canada Western Red Winter", "Wheat, CWRW, No.1, Canada Western Red Winter"), "4650"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWRW, No.2, Canada Western Red Winter", "Wheat, CWRW, No.2, Canada Western Red Winter"), "4652"))

        ' Soft white spring grades No. 1 to No. 3 take 4580 to 4584. None of the 4500-series
        ' classes has a band, Organic, Pedigreed Seed or Feed entry.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWSWS, No.1, Canada Western Soft White Spring", "Wheat, CWSWS, No.1, Canada Western Soft White Spring"), "4580"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWSWS, No.2, Canada Western Soft White Spring", "Wheat, CWSWS, No.2, Canada Western Soft White Spring"), "4582"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Wheat, CWSWS, No.3, Canada Western Soft White Spring", "Wheat, CWSWS, No.3, Canada Western Soft White Spring"), "4584"))

        ' Container shrubs use one code per pot size, 7136 to 7144 in steps of 2. The pot-in-pot
        ' tree entries continue from 7146 to 7154.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Container Shrubs, Pot in Pot, 1 Gallon", "Container Shrubs, Pot in Pot, 1 Gallon"), "7136"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Container Shrubs, Pot in Pot, 2 Gallon", "Container Shrubs, Pot in Pot, 2 Gallon"), "7138"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Container Shrubs, Pot in Pot, 5 Gallon", "Container Shrubs, Pot in Pot, 5 Gallon"), "7140"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Container Shrubs, Pot in Pot, 7 Gallon", "Container Shrubs, Pot in Pot, 7 Gallon"), "7142"))
        ' The 10 gallon shrub, 7144, is the largest shrub size.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Container Shrubs, Pot in Pot, 10 Gallon", "Container Shrubs, Pot in Pot, 10 Gallon"), "7144"))
        ' The tree entries add a height or caliper to the pot size, and the step of 2 continues
        ' from the shrub codes. The 7 gallon tree is 7146, two above the 10 gallon shrub.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Trees, Pot in Pot, 7 Gallon, 6'-7' Height", "Trees, Pot in Pot, 7 Gallon, 6'-7' Height"), "7146"))
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Trees, Pot in Pot, 10 Gallon, 8'-9' Height", "Trees, Pot in Pot, 10 Gallon, 8'-9' Height"), "7148"))
        ' Inside a Visual Basic string literal, a doubled quote stands for one quote character.
        ' This description ends in a single inch mark after the caliper size. The ¼ and ½
        ' characters are outside ASCII, so saving this file in an encoding that lacks them would
        ' change the text.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Trees, Pot in Pot, 15 Gallon, 1 ¼"" Caliper", "Trees, Pot in Pot, 15 Gallon, 1 ¼"" Caliper"), "7150"))
        ' The 25 gallon tree is 7152, two above the 15 gallon tree. Its description ends in the
        ' same doubled-quote inch mark.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Trees, Pot in Pot, 25 Gallon, 1 ½"" Caliper", "Trees, Pot in Pot, 25 Gallon, 1 ½"" Caliper"), "7152"))
        ' The 45 gallon tree, 7154, is the last entry the method adds. The Sub returns nothing, so
        ' the caller reads every entry back from the list it passed in.
        lst.Add(New clsGXAgriStabilityCommodities(genmAgriStabilityCommodityType.Crops, utlCmn.Translate("Trees, Pot in Pot, 45 Gallon, 2"" Caliper", "Trees, Pot in Pot, 45 Gallon, 2"" Caliper"), "7154"))

    End Sub

End Class
End Namespace
