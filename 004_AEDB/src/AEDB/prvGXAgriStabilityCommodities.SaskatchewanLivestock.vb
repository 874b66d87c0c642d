' Appends a fixed catalogue of livestock, poultry, bee, fur-animal, dairy-quota and wool
' commodities to a list the caller supplies, one clsGXAgriStabilityCommodities object per Add
' call. Each object gets three constructor arguments: the integer 3, which every entry here
' shares; the result of Translate called with an English label first and a French label second;
' and a four-digit code passed as a string. The single shared method keeps no state of its own.
' Everything it produces lives in the caller's list, so the caller decides when that list is
' created, cleared or reused. Entries land in the order they are written, grouped by species
' rather than in strict code order, and some codes appear on more than one entry.
Namespace AEDB
Partial Class prvGXAgriStabilityCommodities

#Region "Class Data Definitions Load"
    ''' <summary>
    ''' Only appends to lst and never clears or inspects it first. Calling it twice on the same list
    ''' therefore adds every entry twice, and any items already in lst stay ahead of the new ones.
    ''' If lst is Nothing, the first lst.Add raises NullReferenceException before anything is added.
    ''' Translate runs once per entry during this call, so each object receives whatever Translate
    ''' returns at that moment, not at some later lookup. Because the method is Shared, callers need
    ''' no instance of prvGXAgriStabilityCommodities.
    ''' </summary>
    Public Shared Sub LoadSaskatchewanLivestock(ByVal lst As List(Of clsGXAgriStabilityCommodities))


        ' Each code is passed as a String such as "7502", not as an integer. Every code in this
        ' method has exactly four digits, so an ordinal string comparison between any two of them
        ' gives the same order as comparing them as numbers. For example, "7502" sorts before
        ' "8000" either way. In the alpaca block, breeding and cria codes rise by 2 from 7502 to
        ' 7508, female before male, and then jump to 7516 for fibre. The English labels keep
        ' "Hembras" and "Machos" as written.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Alpaca, Breeding, Hembras, N/A", "Alpaga, de reproduction, femelle, S/O"), "7502"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Alpaca, Breeding, Machos, N/A", "Alpaga, de reproduction, male, S/O"), "7504"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Alpaca, Cria, Hembras, N/A", "Alpaga, jeune reproductrice, S/O"), "7506"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Alpaca, Cria, Machos, N/A", "Alpaga, jeune reproducteur, S/O"), "7508"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Alpaca, Fibre, N/A", "Alpacas, fibres, S/O"), "7516"))

        ' The llama block repeats the alpaca layout exactly 50 higher. Adding 50 to an alpaca code
        ' gives the matching llama entry: breeding males 7504 become 7554, and fibre 7516 becomes
        ' 7566. The English labels here say Females and Males instead of the words used for
        ' alpacas. Matching on label text would therefore not pair the two species, but matching
        ' on code offset does.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Llama, Breeding, Females, N/A", "Lama, de reproduction, femelle, S/O"), "7552"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Llama, Breeding, Males, N/A", "Lama, de reproduction, male, S/O"), "7554"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Llama, Cria, Females, N/A", "Lama, jeune reproductrice, S/O"), "7556"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Llama, Cria, Males, N/A", "Lama, jeune reproducteur, S/O"), "7558"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Llama, Fibre, N/A", "Lamas, fibres, S/O"), "7566"))

        ' Bee codes run from 7606 to 7616 with gaps. Honey bees appear three times with different
        ' text after the species name: plain, nuclear colony and package. Each has its own code
        ' (7606, 7608, 7610), so that trailing part of the label is what tells the three apart.
        ' Leaf cutter bees at 7616 are the only other bee entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Honey Bees, N/A", "Abeille mellifere, S/O"), "7606"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Honey Bees, Nuclear Colony, N/A", "Abeille mellifere, colonie fondatrice, S/O"), "7608"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Honey Bees, Package, N/A", "Abeille mellifere, colonie de depart, S/O"), "7610"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Leaf Cutter Bees, N/A", "Abeille coupe-feuille, S/O"), "7616"))

        ' Chicken codes run from 7654 to 7667, not in even steps. Hatching 7663, the two egg
        ' entries 7664 and 7665, and chicks 7667 follow spent hens 7662. The two egg entries have
        ' labels starting with Eggs rather than Chickens. They sit inside this block by code and
        ' by position, but a list sorted by English label would place them apart from the other
        ' chicken entries.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, Layers, Broiler Eggs for Hatching, N/A", "Poulet, pondeuse, oeuf à couver-poulet de type à griller, S/O"), "7654"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, Layers, Eggs for Consumption, N/A", "Poulet, pondeuse, oeuf destiné à la consommation, S/O"), "7656"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, Pullets, N/A", "Poulet, poulette, S/O"), "7658"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, Roosters, N/A", "Poulet, coq, S/O"), "7660"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, Spent Hens, N/A", "Poulet, poule de reforme, S/O"), "7662"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, Hatching, N/A", "Oeuf d’incubation, S/O"), "7663"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Eggs for Consumption, N/A", "Oeufs de consommation, S/O"), "7664"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Eggs for Consumption, Organic, N/A", "Oeuf, de consommation, biologique, S/O"), "7665"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, Chicks, N/A", "Poulet, poussin, S/O"), "7667"))

        ' The purebred chicken entries mirror the first four chicken entries with codes 16 higher:
        ' 7654 becomes 7670, 7656 becomes 7672, 7658 becomes 7674 and 7660 becomes 7676. The
        ' punctuation of the labels differs within the block. The first two start "Purebred
        ' Chickens," and the next two start "Purebred, Chickens,". A prefix match on exact English
        ' text would therefore split this block in two.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Chickens, Layers, Broiler Eggs for Hatching, N/A", "Poulet, pure race, pondeuse, oeuf à couver-poulet de type à griller, S/O"), "7670"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Chickens, Layers, Eggs for Consumption, N/A", "Poulet, pure race, pondeuse, oeuf destiné à la consommation, S/O"), "7672"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred, Chickens, Pullets, N/A", "Poulet, pure race, poulette, S/O"), "7674"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred, Chickens, Roosters, N/A", "Poulet, pure race, coq, S/O"), "7676"))

        ' Hatched chicks are split by type, broilers at 7677 and layers at 7678. These sit beside
        ' the generic chicks entry 7667 above, giving three separate codes for chicks rather than
        ' one entry with a subtype.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, Broilers, Chicks Hatched, N/A", "Poulet, à griller, poussin né, S/O"), "7677"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, Layers, Chicks Hatched, N/A", "Poulet, pondeuse, poussin né, S/O"), "7678"))

        ' Three live-weight bands for chickens with touching limits: up to 1.4 kg is 7680, over
        ' 1.4 up to 2.7 kg is 7681, and over 2.7 kg is 7682. A 2.0 kg bird is over 1.4 and not
        ' over 2.7, so it maps to 7681. A bird of exactly 1.4 kg is "up to 1.4" and maps to 7680,
        ' and one of exactly 2.7 kg maps to 7681. The French labels give the same limits with a
        ' decimal comma, as 1,4 and 2,7.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, up to 1.4 kg", "Poulets, jusqu'à 1,4 kg"), "7680"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, over 1.4 kg up to 2.7 kg", "Poulets, de 1,4 kg à 2,7 kg"), "7681"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, over 2.7 kg", "Poulets, plus de 2,7 kg"), "7682"))

        ' Duck codes step unevenly (7702, 7706, 7708, 7712, 7714), and the values in between are
        ' not added by this method. Each duck code appears once. Eggs at 7712 carry a label that
        ' starts with "Ducks, Eggs", unlike the chicken egg entries above, which start with Eggs.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ducks, Broilers, N/A", "Canard, a griller, S/O"), "7702"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ducks, Drakes, N/A", "Canard, male, S/O"), "7706"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ducks, Ducklings, N/A", "Canard, caneton, S/O"), "7708"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ducks, Eggs, N/A", "Oeufs de canard, S/O"), "7712"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ducks, Hens, N/A", "Canard, femelle, S/O"), "7714"))

        ' From here on, the list holds pairs that share a code and an English label and differ
        ' only in the French text, mostly by accents or by the apostrophe character. In the emu
        ' block, 7727, 7729, 7737, 7739 and 7741 each appear twice. List.Add does not reject
        ' duplicates, so both objects of every pair end up in lst. Code that searches lst by code
        ' alone will find two matches for each of these values, and the first match is the one
        ' added first.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Emu, Boomers, N/A", "Emeu, male, S/O"), "7727"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Emu, Boomers, N/A", "Émeu, mâle, S/O"), "7727"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Emu, Chicks, N/A", "Emeu, poussin, S/O"), "7729"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Emu, Chicks, N/A", "Émeu, poussin, S/O"), "7729"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Emu, Eggs, N/A", "Emeu, Oeuf, S/O"), "7737"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Emu, Eggs, N/A", "Émeu, oeuf, S/O"), "7737"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Emu, Flyers, N/A", "Emeu, femelle, S/O"), "7739"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Emu, Flyers, N/A", "Émeu, femelle, S/O"), "7739"))
        ' For 7741 the accented French label comes first and the unaccented one second. This is
        ' the reverse of the four emu pairs above, where the unaccented spelling is added first. A
        ' pair's position therefore does not tell which spelling an object holds, and a
        ' first-match search by code returns a different spelling for 7741 than for 7727.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Emu, Slaughter, N/A", "Émeu, d’abattage, S/O"), "7741"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Emu, Slaughter, N/A", "Emeu, d'abattage, S/O"), "7741"))

        ' Goose codes run from 7752 to 7764, each appearing once, with eggs at 7758 between
        ' broilers and the adult birds. Goslings at 7764 close the block.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Geese, Broilers, N/A", "Oie, a griller, S/O"), "7752"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Geese, Eggs, N/A", "Oie, Oeufs, S/O"), "7758"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Geese, Female, N/A", "Oie, femelle, S/O"), "7760"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Geese, Ganders, N/A", "Oie, jars, S/O"), "7762"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Geese, Goslings, N/A", "Oie, poussin, S/O"), "7764"))

        ' Ostrich entries from 7777 to 7789 follow the emu pattern in part. Roosters 7787 and
        ' slaughter 7789 each appear twice with the same English label. For 7787 the first entry
        ' reads "male" and the second "mâle". For 7789 the first uses a typographic apostrophe and
        ' the second a straight one. Chicks 7777, eggs 7783 and hens 7785 appear once each.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ostrich, Chicks, N/A", "Autruche, poussin, S/O"), "7777"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ostrich, Eggs, N/A", "Autruche, oeuf, S/O"), "7783"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ostrich, Hens, N/A", "Autruche, femelle, S/O"), "7785"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ostrich, Roosters, N/A", "Autruche, male, S/O"), "7787"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ostrich, Roosters, N/A", "Autruche, mâle, S/O"), "7787"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ostrich, Slaughter, N/A", "Autruche, d’abattage, S/O"), "7789"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ostrich, Slaughter, N/A", "Autruche, d'abattage, S/O"), "7789"))

        ' Partridge codes are one apart for the first four entries, 7793 to 7796. Eggs for
        ' hatching follow at 7798, and hens jump to 7800 as the last entry. Spent hens 7797 and
        ' hens 7800 are separate codes, so a count of hens has to pick one of the two
        ' deliberately.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Partridge, Broilers, N/A", "Perdrix, à griller, S/O"), "7793"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Partridge, Pullets, N/A", "Perdrix, poulette, S/O"), "7795"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Partridge, Roosters, N/A", "Perdrix, mâle, S/O"), "7796"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Partridge, Spent Hens, N/A", "Perdrix, femelle de réforme, S/O"), "7797"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Partridge, Eggs for Hatching, N/A", "Perdrix, oeuf à couver, S/O"), "7798"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Partridge, Hens, N/A", "Perdrix, femelle, S/O"), "7800"))

        ' Pheasant entries follow ascending code order rather than grouping by label. Ring neck
        ' broilers 7811 and white broilers 7813 are interleaved with hens 7812 and rooster 7814,
        ' so the two broiler variants are not adjacent in lst.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pheasant, Chicks, N/A", "Faisan, poussin, S/O"), "7804"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pheasant, Eggs, N/A", "Faisan, Oeuf, S/O"), "7810"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pheasant, Ring Neck, Broilers, N/A", "Faisan de Colchide, à griller, S/O"), "7811"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pheasant, Hens, N/A", "Faisan, femelle, S/O"), "7812"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pheasant, White, Broilers, N/A", "Faisan Blanc à griller, S/O"), "7813"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pheasant, Rooster, N/A", "Faisan, male, S/O"), "7814"))

        ' Pigeons have three entries at 7818, 7820 and 7825, each added once. Breeding pair is one
        ' entry covering two birds under a single code.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pigeon, Squab Roasters, N/A", "Pigeon, pigeonneau, S/O"), "7818"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pigeon, Pullets, N/A", "Pigeon, poulette, S/O"), "7820"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pigeon, Breeding pair, N/A", "Pigeon, couple reproducteur, S/O"), "7825"))

        ' Rheas follow the emu and ostrich layout. Roosters 7837 and slaughter 7839 each appear
        ' twice, differing only by accent or apostrophe in the French text, while chicks 7827,
        ' eggs 7833 and hens 7835 appear once. As with ostriches, eggs sit six above chicks: 7777
        ' to 7783 there, 7827 to 7833 here.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rheas, Chicks, N/A", "Nandous - jeunes, S/O"), "7827"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rheas, Eggs, N/A", "Nandou, oeuf, S/O"), "7833"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rheas, Hens, N/A", "Nandou, femelle, S/O"), "7835"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rheas, Roosters, N/A", "Nandou, male, S/O"), "7837"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rheas, Roosters, N/A", "Nandou, mâle, S/O"), "7837"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rheas, Slaughter, N/A", "Nandou, d’abattage, S/O"), "7839"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rheas, Slaughter, N/A", "Nandou, d'abattage, S/O"), "7839"))

        ' Silkies are added in two separate places in this method. Broilers, pullets, roosters and
        ' hatching eggs (7842 to 7847) are added here. Hens 7899 and chicks 7900 are added after
        ' the quail entries further down. Because lst keeps the order of the Add calls, the
        ' Silkies entries are not contiguous in the list even though their codes are near each
        ' other.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Silkies, Broilers, N/A", "Nègre-soie, à griller, S/O"), "7842"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Silkies, Pullets, N/A", "Nègre-soie, poulette, S/O"), "7844"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Silkies, Roosters, N/A", "Nègre-soie, mâle, S/O"), "7845"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Silkies, Eggs for Hatching, N/A", "Nègre-soie, oeuf à couver, S/O"), "7847"))

        ' Purebred turkeys, 7852 to 7860, are added before the ordinary turkey entries, which is
        ' the opposite of the chicken order above. The block covers chicks, eggs, hens and toms,
        ' each once.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Turkeys, Chicks, N/A", "Dinde, pure race, poussin, S/O"), "7852"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Turkeys, Eggs, N/A", "Dinde, pure race, Oeuf, S/O"), "7856"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Turkeys, Hens, N/A", "Dinde, pure race, femelle, S/O"), "7858"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Turkeys, Toms, N/A", "Dinde, pure race, dindon, S/O"), "7860"))

        ' Turkey weight bands are interleaved with other turkey codes. Up to 6.2 kg is 7861, over
        ' 6.2 up to 8.5 is 7863, over 8.5 up to 10.8 is 7865, over 10.8 up to 13.3 is 7867, and
        ' over 13.3 is 7869. Broilers at 7862 sit between the first two bands. An 11.0 kg bird is
        ' over 10.8 and not over 13.3, so it maps to 7867. A bird of exactly 8.5 kg maps to 7863.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, up to 6.2 kg", "Dindes, jusqu'à 6,2 kg"), "7861"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, Broilers, N/A", "Dindes, à griller, S/O"), "7862"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, over 6.2 kg up to 8.5 kg", "Dindes, de 6,2 kg à 8,5 kg"), "7863"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, over 8.5 kg up to 10.8 kg", "Dindes, de 8,5 kg à 10,8 kg"), "7865"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, over 10.8 kg up to 13.3 kg", "Dindes, de 10,8 kg à 13,3 kg"), "7867"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, over 13.3 kg", "Dindes, plus de 13,3 kg"), "7869"))

        ' The remaining turkey codes fill the values after the weight bands in ascending order:
        ' eggs 7870, breeding poults 7871, hens 7872, broiler poults 7873, spent hens 7874 and
        ' toms 7876. Poults are split into breeding and broiler entries with adjacent odd codes.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, Eggs, N/A", "Oeufs de dinde, S/O"), "7870"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, Poults, Breeding, N/O", "Dindes, dindonneaux, reproducteurs, S/O"), "7871"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, Hens, N/A", "Dinde, mi-lourde, S/O"), "7872"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, Poults, Broilers, N/O", "Dindes, dindonneaux, à griller, S/O"), "7873"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, Spent Hens, N/A", "Dinde, femelle de reforme, S/O"), "7874"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, Toms, N/A", "Dinde, lourde, S/O"), "7876"))

        ' Taiwanese chickens run from 7877 to 7887. Hens at 7877 come before broilers 7880, and
        ' the remaining entries follow in code order. This block sits between the last turkey code
        ' 7876 and the quail codes, with no gap in code to 7877.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Taiwanese Chickens, Hens, N/A", "Poulet, de Taïwan, femelle, S/O"), "7877"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Taiwanese Chickens, Broilers, N/A", "Poulet, de Taïwan, à griller, S/O"), "7880"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Taiwanese Chickens, Pullets, N/A", "Poulet, de Taïwan, poulette, S/O"), "7882"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Taiwanese Chickens, Roosters, N/A", "Poulet, de Taïwan, mâle, S/O"), "7883"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Taiwanese Chickens, Eggs for Hatching, N/A", "Poulet de Taïwan, oeuf à couver, S/O"), "7885"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Taiwanese Chickens, Chicks, N/A", "Poulet, de Taïwan, poussin, S/O"), "7887"))

        ' Quail entries run from 7888 to 7893. The two remaining Silkies entries, 7899 and 7900,
        ' follow directly with no blank line, so the quail group visually absorbs them even though
        ' they belong to the Silkies codes added at 7842 to 7847.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Quail, Broilers, N/A", "Caille, à griller, S/O"), "7888"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Quail, Pullets, N/A", "Caille, poulette, S/O"), "7890"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Quail, Roosters, N/A", "Caille, mâle, S/O"), "7891"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Quail, Eggs for Hatching, N/A", "Caille, oeuf à couver, S/O"), "7893"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Silkies, Hens, N/A", "Nègre-soie, femelle, S/O"), "7899"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Silkies, Chicks, N/A", "Nègre-soie, poussin, S/O"), "7900"))

        ' Bison codes run from 7902 to 7930: breeding bulls and cows, then calves, then
        ' two-year-olds at 7924 and 7926 before yearlings at 7928 and 7930. In code order, the
        ' older group therefore comes before the younger one. Each age group lists the male entry
        ' first with the lower code, and the female entry is 2 higher.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bison, Breeding, Bulls, N/A", "Bison, de reproduction, male, S/O"), "7902"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bison, Breeding, Cows, N/A", "Bison, de reproduction, femelle, S/O"), "7904"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bison, Calves, Bull, N/A", "Bisons males - veaux, S/O"), "7908"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bison, Calves, Heifer, N/A", "Veaux de bison, genisses, S/O"), "7910"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bison, Two Year Old, Bulls, N/A", "Bison, de deux ans, male, S/O"), "7924"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bison, Two Year Old, Heifers, N/A", "Bison, de deux ans, femelle, S/O"), "7926"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bison, Yearling, Bulls, N/A", "Bison, d'un an environ, male, S/O"), "7928"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bison, Yearling, Heifers, N/A", "Bison, d'un an environ, femelle, S/O"), "7930"))
        ' Beef begins at 8000 directly after bison, with no blank line between them. Calves from
        ' birth to 300 lbs (8007) cover the weights below the first feeder band, since the feeder
        ' bands start at 301. A 250 lb calf therefore maps to 8007, not to any feeder code.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Bulls, Breeding, N/A", "Bovin, élevage, taureau, S/O"), "8000"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Cows, Breeding, N/A", "Bovin, élevage, vache, S/O"), "8002"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Calves, Heifer, N/A", "Bovin, veau, génisse, S/O"), "8006"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Calves, Birth to 300 lbs", "Veaux à viande, naissance - 300 lb"), "8007"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Calves, Steer, N/A", "Bovin, veau, bouvillon, S/O"), "8008"))
        ' The feeder bands alternate heifer then steer, with codes two apart, so adding 2 to a
        ' heifer code gives the steer of the same band. For example, 8014 and 8016 both cover 1001
        ' to 1100 lbs. Both the Add calls and the codes follow the text order of the lower limit,
        ' so 1001 comes before 301, and 8032 (301 to 400) is higher than 8014. A 650 lb steer
        ' falls in 601 to 700, which is 8046, and a heifer of the same weight is 8044.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifers, Feeder, 1001 - 1100 lbs", "Bovin, d’engraissement génisse, 1001 à 1100 lb"), "8014"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steers, Feeder, 1001 - 1100 lbs", "Bovin, d’engraissement bouvillon, 1001 à 1100 lb"), "8016"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifers, Feeder, 1101 - 1200 lbs", "Bovin, d’engraissement génisse, 1101 à 1200 lb"), "8018"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steers, Feeder, 1101 - 1200 lbs", "Bovin, d’engraissement bouvillon, 1101 à 1200 lb"), "8020"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifers, Feeder, 1201 - 1300 lbs", "Bovin, d’engraissement génisse, 1201 à 1300 lb"), "8022"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steers, Feeder, 1201 - 1300 lbs", "Bovin, d’engraissement bouvillon, 1201 à 1300 lb"), "8024"))
        ' The heifer and steer bands diverge at the top. Steers have 1301 to 1400 (8026) and then
        ' 1401 and over (8030), while heifers stop at 1301 and over (8028). A 1350 lb heifer
        ' therefore maps to 8028, a 1350 lb steer to 8026, and a 1450 lb steer to 8030. This is
        ' the only point in the beef bands where the heifer-plus-2 rule does not hold.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steers, Feeder, 1301 - 1400 lbs", "Bovin, d’engraissement bouvillon, 1301 à 1400 lb"), "8026"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifers, Feeder, 1301 lbs +", "Bovin, d’engraissement génisse, 1301 lb et plus"), "8028"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steers, Feeder, 1401 lbs +", "Bovin, d’engraissement bouvillon, 1401 lb et plus"), "8030"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifers, Feeder, 301 - 400 lbs", "Bovin, d’engraissement génisse, 301 à 400 lb"), "8032"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steers, Feeder, 301 - 400 lbs", "Bovin, d’engraissement bouvillon, 301 à 400 lb"), "8034"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifers, Feeder, 401 - 500 lbs", "Bovin, d’engraissement génisse, 401 à 500 lb"), "8036"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steers, Feeder, 401 - 500 lbs", "Bovin, d’engraissement bouvillon, 401 à 500 lb"), "8038"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifers, Feeder, 501 - 600 lbs", "Bovin, d’engraissement génisse, 501 à 600 lb"), "8040"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steers, Feeder, 501 - 600 lbs", "Bovin, d’engraissement bouvillon, 501 à 600 lb"), "8042"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifers, Feeder, 601 - 700 lbs", "Bovin, d’engraissement génisse, 601 à 700 lb"), "8044"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steers, Feeder, 601 - 700 lbs", "Bovin, d’engraissement bouvillon, 601 à 700 lb"), "8046"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifers, Feeder, 701 - 800 lbs", "Bovin, d’engraissement génisse, 701 à 800 lb"), "8048"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steers, Feeder, 701 - 800 lbs", "Bovin, d’engraissement bouvillon, 701 à 800 lb"), "8050"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifers, Feeder, 801 - 900 lbs", "Bovin, d’engraissement génisse, 801 à 900 lb"), "8052"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steers, Feeder, 801 - 900 lbs", "Bovin, d’engraissement bouvillon, 801 à 900 lb"), "8054"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifers, Feeder, 901 - 1000 lbs", "Bovin, d’engraissement génisse, 901 à 1000 lb"), "8056"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steers, Feeder, 901 - 1000 lbs", "Bovin, d’engraissement bouvillon, 901 à 1000 lb"), "8058"))
        ' Feeder cows 8060 and replacement heifers 8062 close the beef animal codes. Cattle semen
        ' follows at the odd code 8063. Its label starts with Cattle rather than Beef, so a prefix
        ' match on "Beef," would leave it out.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Feeder, Cows, N/A", "Bovin, d'engraissement, vache, S/O"), "8060"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Replacement Heifers, N/A", "Bovin, génisse nécessaire à la relève, S/O"), "8062"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Cattle, Semen, N/A", "Bovin, Semence, S/O"), "8063"))
        ' Purebred beef repeats the beef layout. Breeding and calf codes are 70 higher: bulls 8000
        ' become 8070, cows 8002 become 8072, and heifer calves 8006 become 8076. Every feeder
        ' band is 66 higher: 8014 becomes 8080, 8032 becomes 8098, and 8058 becomes 8124. The
        ' embryo entry takes the odd code 8071 between bulls and cows and has no beef counterpart.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Breeding, Bulls, N/A", "Bovin, pure race, de reproduction, taureau, S/O"), "8070"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Embryo, N/A", "Bovin de race, embryon, S/O"), "8071"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Breeding, Cows, N/A", "Bovin, pure race, de reproduction, vache, S/O"), "8072"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Calves, Heifer, N/A", "Bovin, pure race, veau, génisse, S/O"), "8076"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Calves, Steer, N/A", "Bovin, pure race, veau, bouvillon, S/O"), "8078"))
        ' The purebred feeder bands keep the same heifer-then-steer alternation and the same split
        ' at the top. A 1350 lb purebred steer maps to 8092 (beef 8026 plus 66), and a purebred
        ' heifer of that weight maps to 8094. The English labels read "Purebred Beef, Feeder
        ' Heifers," with no comma between Feeder and the sex, unlike the beef labels above.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Heifers, 1001 - 1100 lbs", "Bovin, pure race, d'engraissement, génisse, 1001 à 1100 lb"), "8080"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Steers, 1001 - 1100 lbs", "Bovin, pure race, d'engraissement, bouvillon, 1001 à 1100 lb"), "8082"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Heifers, 1101 - 1200 lbs", "Bovin, pure race, d'engraissement, génisse, 1101 à 1200 lb"), "8084"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Steers, 1101 - 1200 lbs", "Bovin, pure race, d'engraissement, bouvillon, 1101 à 1200 lb"), "8086"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Heifers, 1201 - 1300 lbs", "Bovin, pure race, d'engraissement, génisse, 1201 à 1300 lb"), "8088"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Steers, 1201 - 1300 lbs", "Bovin, pure race, d'engraissement, bouvillon, 1201 à 1300 lb"), "8090"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Steers, 1301 - 1400 lbs", "Bovin, pure race, d'engraissement, bouvillon, 1301 à 1400 lb"), "8092"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Heifers, 1301 lbs +", "Bovin, pure race, d'engraissement, génisse, 1301 lb et plus"), "8094"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Steers, 1401 lbs +", "Bovin, pure race, d'engraissement, bouvillon, 1401 lb et plus"), "8096"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Heifers, 301 - 400 lbs", "Bovin, pure race, d'engraissement, génisse, 301 à 400 lb"), "8098"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Steers, 301 - 400 lbs", "Bovin, pure race, d'engraissement, bouvillon, 301 à 400 lb"), "8100"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Heifers, 401 - 500 lbs", "Bovin, pure race, d'engraissement, génisse, 401 à 500 lb"), "8102"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Steers, 401 - 500 lbs", "Bovin, pure race, d'engraissement, bouvillon, 401 à 500 lb"), "8104"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Heifers, 501 - 600 lbs", "Bovin, pure race, d'engraissement, génisse, 501 à 600 lb"), "8106"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Steers, 501 - 600 lbs", "Bovin, pure race, d'engraissement, bouvillon, 501 à 600 lb"), "8108"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Heifers, 601 - 700 lbs", "Bovin, pure race, d'engraissement, génisse, 601 à 700 lb"), "8110"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Steers, 601 - 700 lbs", "Bovin, pure race, d'engraissement, bouvillon, 601 à 700 lb"), "8112"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Heifers, 701 - 800 lbs", "Bovin, pure race, d'engraissement, génisse, 701 à 800 lb"), "8114"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Steers, 701 - 800 lbs", "Bovin, pure race, d'engraissement, bouvillon, 701 à 800 lb"), "8116"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Heifers, 801 - 900 lbs", "Bovin, pure race, d'engraissement, génisse, 801 à 900 lb"), "8118"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Steers, 801 - 900 lbs", "Bovin, pure race, d'engraissement, bouvillon, 801 à 900 lb"), "8120"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Heifers, 901 - 1000 lbs", "Bovin, pure race, d'engraissement, génisse, 901 à 1000 lb"), "8122"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Feeder Steers, 901 - 1000 lbs", "Bovin, pure race, d'engraissement, bouvillon, 901 à 1000 lb"), "8124"))

        ' Bred heifers 8127 and replacement heifers 8128 close the purebred beef run. Replacement
        ' heifers are 66 above the beef replacement heifers at 8062, the same offset the feeder
        ' bands use.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Heifers, Bred, N/A", "Bovin, pure race, génisse pleine, S/O"), "8127"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Replacement Heifers, N/A", "Bovin, pure race, genisse necessaire a la releve, S/O"), "8128"))

        ' Two entries share code 8134 but have different English labels, leased breeding females
        ' and leased cows. Unlike the accent pairs elsewhere, the second object is not a spelling
        ' variant of the first. Both are added, so a search by code returns two differently
        ' labelled objects.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Breeding Females, Leased (not owned), N/A", "Bovin de reproduction, femelle, loué (non acheté), S/O"), "8134"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Cows, Leased (not owned), N/A", "Vaches, louées (non achetées), S/O"), "8134"))


        ' The dairy range opens with quota entries for butterfat 8200 and milk 8202, before any
        ' animals. Breeding stock and calves follow at 8204 to 8212, each 204 above its beef
        ' counterpart: beef bulls 8000 become 8204, and beef heifer calves 8006 become 8210.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy Quota, Butterfat, N/A", "Quota laitier, matiere grasse du lait, S/O"), "8200"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy Quota, Milk, N/A", "Quota laitier, lait, S/O"), "8202"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Breeding, Bulls, N/A", "Bovin laitier, taureau, S/O"), "8204"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Breeding, Cows, N/A", "Bovin laitier, vache, S/O"), "8206"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Calves, Heifer, N/A", "Veaux - femelles de race laitiere, S/O"), "8210"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Calves, Steer, N/A", "Veaux - males de race laitiere, S/O"), "8212"))
        ' The dairy feeder bands use the beef layout with codes 204 higher. Beef heifers at 1001
        ' to 1100 are 8014, and the dairy equivalent is 8218. Beef steers at 1401 and over are
        ' 8030, and dairy is 8234. The same heifer-then-steer alternation and the same split at
        ' 1301 hold, so a 1350 lb dairy steer maps to 8230 and a heifer of that weight to 8232.
        ' Dairy has no entry for calves from birth to 300 lbs.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Heifers, 1001 - 1100 lbs", "Bovin laitier, d'engraissement, génisse, 1001 à 1100 lb"), "8218"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Steers, 1001 - 1100 lbs", "Bovin laitier, d'engraissement, bouvillon, 1001 à 1100 lb"), "8220"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Heifers, 1101 - 1200 lbs", "Bovin laitier, d'engraissement, génisse, 1101 à 1200 lb"), "8222"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Steers, 1101 - 1200 lbs", "Bovin laitier, d'engraissement, bouvillon, 1101 à 1200 lb"), "8224"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Heifers, 1201 - 1300 lbs", "Bovin laitier, d'engraissement, génisse, 1201 à 1300 lb"), "8226"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Steers, 1201 - 1300 lbs", "Bovin laitier, d'engraissement, bouvillon, 1201 à 1300 lb"), "8228"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Steers, 1301 - 1400 lbs", "Bovin laitier, d'engraissement, bouvillon, 1301 à 1400 lb"), "8230"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Heifers, 1301 lbs +", "Bovin laitier, d'engraissement, génisse, 1301 lb et plus"), "8232"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Steers, 1401 lbs +", "Bovin laitier, d'engraissement, bouvillon, 1401 lb et plus"), "8234"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Heifers, 301 - 400 lbs", "Bovin laitier, d'engraissement, génisse, 301 à 400 lb"), "8236"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Steers, 301 - 400 lbs", "Bovin laitier, d'engraissement, bouvillon, 301 à 400 lb"), "8238"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Heifers, 401 - 500 lbs", "Bovin laitier, d'engraissement, génisse, 401 à 500 lb"), "8240"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Steers, 401 - 500 lbs", "Bovin laitier, d'engraissement, bouvillon, 401 à 500 lb"), "8242"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Heifers, 501 - 600 lbs", "Bovin laitier, d'engraissement, génisse, 501 à 600 lb"), "8244"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Steers, 501 - 600 lbs", "Bovin laitier, d'engraissement, bouvillon, 501 à 600 lb"), "8246"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Heifers, 601 - 700 lbs", "Bovin laitier, d'engraissement, génisse, 601 à 700 lb"), "8248"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Steers, 601 - 700 lbs", "Bovin laitier, d'engraissement, bouvillon, 601 à 700 lb"), "8250"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Heifers, 701 - 800 lbs", "Bovin laitier, d'engraissement, génisse, 701 à 800 lb"), "8252"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Steers, 701 - 800 lbs", "Bovin laitier, d'engraissement, bouvillon, 701 à 800 lb"), "8254"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Heifers, 801 - 900 lbs", "Bovin laitier, d'engraissement, génisse, 801 à 900 lb"), "8256"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Steers, 801 - 900 lbs", "Bovin laitier, d'engraissement, bouvillon, 801 à 900 lb"), "8258"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Heifers, 901 - 1000 lbs", "Bovin laitier, d'engraissement, génisse, 901 à 1000 lb"), "8260"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder Steers, 901 - 1000 lbs", "Bovin laitier, d'engraissement, bouvillon, 901 à 1000 lb"), "8262"))
        ' Dairy replacement heifers at 8266 are 204 above beef replacement heifers at 8062,
        ' matching the offset of the rest of the dairy block.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Replacement Heifers, N/A", "Bovin laitier, génisse necessaire a la releve, S/O"), "8266"))

        ' Purebred dairy breeding and calf codes are 68 above dairy: 8204 becomes 8272, and 8210
        ' becomes 8278. The feeder bands are 64 above dairy: 8218 becomes 8282, and 8262 becomes
        ' 8326. The English labels add a comma, as in "Purebred Dairy, Feeder, Heifers,", where
        ' the dairy labels read "Dairy, Feeder Heifers,".
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Breeding, Bulls, N/A", "Bovin laitier, pure race, de reproduction, taureau, S/O"), "8272"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Breeding, Cows, N/A", "Bovin laitier, pure race, de reproduction, vache, S/O"), "8274"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Calves, Heifer, N/A", "Bovin laitier, pure race, veau, génisse, S/O"), "8278"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Calves, Steer, N/A", "Bovin laitier, pure race, veau, bouvillon, S/O"), "8280"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Heifers, 1001 - 1100 lbs", "Bovin laitier, pure race, d'engraissement, génisse, 1001 à 1100 lb"), "8282"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Steers, 1001 - 1100 lbs", "Bovin laitier, pure race, d'engraissement, bouvillon, 1001 à 1100 lb"), "8284"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Heifers, 1101 - 1200 lbs", "Bovin laitier, pure race, d'engraissement, génisse, 1101 à 1200 lb"), "8286"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Steers, 1101 - 1200 lbs", "Bovin laitier, pure race, d'engraissement, bouvillon, 1101 à 1200 lb"), "8288"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Heifers, 1201 - 1300 lbs", "Bovin laitier, pure race, d'engraissement, génisse, 1201 à 1300 lb"), "8290"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Steers, 1201 - 1300 lbs", "Bovin laitier, pure race, d'engraissement, bouvillon, 1201 à 1300 lb"), "8292"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Steers, 1301 - 1400 lbs", "Bovin laitier, pure race, d'engraissement, bouvillon, 1301 à 1400 lb"), "8294"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Heifers, 1301 lbs +", "Bovin laitier, pure race, d'engraissement, génisse, 1301 lb et plus"), "8296"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Steers, 1401 lbs +", "Bovin laitier, pure race, d'engraissement, bouvillon, 1401 lb et plus"), "8298"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Heifers, 301 - 400 lbs", "Bovin laitier, pure race, d'engraissement, génisse, 301 à 400 lb"), "8300"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Steers, 301 - 400 lbs", "Bovin laitier, pure race, d'engraissement, bouvillon, 301 à 400 lb"), "8302"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Heifers, 401 - 500 lbs", "Bovin laitier, pure race, d'engraissement, génisse, 401 à 500 lb"), "8304"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Steers, 401 - 500 lbs", "Bovin laitier, pure race, d'engraissement, bouvillon, 401 à 500 lb"), "8306"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Heifers, 501 - 600 lbs", "Bovin laitier, pure race, d'engraissement, génisse, 501 à 600 lb"), "8308"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Steers, 501 - 600 lbs", "Bovin laitier, pure race, d'engraissement, bouvillon, 501 à 600 lb"), "8310"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Heifers, 601 - 700 lbs", "Bovin laitier, pure race, d'engraissement, génisse, 601 à 700 lb"), "8312"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Steers, 601 - 700 lbs", "Bovin laitier, pure race, d'engraissement, bouvillon, 601 à 700 lb"), "8314"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Heifers, 701 - 800 lbs", "Bovin laitier, pure race, d'engraissement, génisse, 701 à 800 lb"), "8316"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Steers, 701 - 800 lbs", "Bovin laitier, pure race, d'engraissement, bouvillon, 701 à 800 lb"), "8318"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Heifers, 801 - 900 lbs", "Bovin laitier, pure race, d'engraissement, génisse, 801 à 900 lb"), "8320"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Steers, 801 - 900 lbs", "Bovin laitier, pure race, d'engraissement, bouvillon, 801 à 900 lb"), "8322"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Heifers, 901 - 1000 lbs", "Bovin laitier, pure race, d'engraissement, génisse, 901 à 1000 lb"), "8324"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Feeder, Steers, 901 - 1000 lbs", "Bovin laitier, pure race, d'engraissement, bouvillon, 901 à 1000 lb"), "8326"))
        ' Bred heifers 8327 and replacement heifers 8328 close purebred dairy, in the same order
        ' as their purebred beef counterparts 8127 and 8128, and 200 above them.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Heifers, Bred, N/A", "Bovin laitier, pure race, génisse pleine, S/O"), "8327"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Replacement Heifers, N/A", "Bovin laitier, pure race, génisse necessaire a la releve, S/O"), "8328"))

        ' Deer codes run from 8402 to 8422. Breeding, fawn and feeder entries come in
        ' buck-then-doe pairs two apart, and semen takes the odd code 8419 after the feeders.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Breeding, Bucks, N/A", "Cerf, de reproduction, male, S/O"), "8402"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Breeding, Does, N/A", "Cerf, de reproduction, femelle, S/O"), "8404"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Fawn, Bucks, N/A", "Cerf, faon, male, S/O"), "8410"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Fawn, Does, N/A", "Cerf, faon, femelle, S/O"), "8412"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Feeder, Bucks, N/A", "Cerf, d'engraissement, male, S/O"), "8416"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Feeder, Does, N/A", "Cerf, d'engraissement, femelle, S/O"), "8418"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Semen, N/A", "Cerf, semence, S/O"), "8419"))

        ' Hunt bucks at 8421 sit between yearling bucks 8420 and yearling does 8422, because the
        ' Add calls follow ascending code. Red deer hunt bulls at 8436 stand alone and are the
        ' only red deer entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Yearling, Bucks, N/A", "Cerf, d'un an environ, male, S/O"), "8420"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Hunt, Bucks, N/A", "Cerf, mâle (chasse), S/O"), "8421"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Yearling, Does, N/A", "Cerf, d'un an environ, femelle, S/O"), "8422"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Red Deer, Hunt, Bulls, N/A", "Cerf élaphe, chasse, mâles, S/O"), "8436"))

        ' Elk entries follow ascending code. Hunt bulls 8453 fall between breeding bulls 8452 and
        ' breeding cows 8454, and semen 8469 and velvet 8470 fall between calves and yearlings.
        ' Bulls producing velvet (8456) and velvet itself (8470) are separate codes, so the animal
        ' and its product are counted apart.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Breeding, Bulls, N/A", "Wapiti, de reproduction, male, S/O"), "8452"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Hunt, Bulls, N/A", "Wapiti, chasse, mâles, S/O"), "8453"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Breeding, Cows, N/A", "Wapiti, de reproduction, femelle, S/O"), "8454"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Bulls Producing Velvet, N/A", "Wapiti, mâle, au bois recouvert de velours, S/O"), "8456"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Calves Born, N/A", "Wapiti, naissance, S/O"), "8458"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Calves, Bull, N/A", "Wapitis, faons males, S/O"), "8460"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Calves, Heifer, N/A", "Wapitis, faons femelles, S/O"), "8462"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Semen, N/A", "Wapiti, semence, S/O"), "8469"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Velvet, N/A", "Wapiti, velours, S/O"), "8470"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Yearling, Heifers, N/A", "Wapiti, d'un an environ, femelle, S/O"), "8474"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Yearling, Spikers, N/A", "Wapiti, d'un an environ, male, S/O"), "8476"))

        ' Reindeer use male-then-female pairs two apart from 8502 to 8518: breeding, calves,
        ' feeders and yearlings. Trained reindeer at 8520 is the only entry without a sex split.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Breeding, Bulls, N/A", "Caribou, de reproduction, male, S/O"), "8502"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Breeding, Cows, N/A", "Caribou, de reproduction, femelle, S/O"), "8504"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Calves, Bull, N/A", "Caribou, jeune male, S/O"), "8508"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Calves, Heifer, N/A", "Caribou, jeune, femelle, S/O"), "8510"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Feeder, Bulls, N/A", "Caribou, d'engraissement, male, S/O"), "8512"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Feeder, Heifers, N/A", "Caribou, d'engraissement, femelle, S/O"), "8514"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Yearling, Bulls, N/A", "Caribou, d'un an environ, male, S/O"), "8516"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Yearling, Heifers, N/A", "Caribou, d'un an environ, femelle, S/O"), "8518"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Trained, N/A", "Caribou, élevé, S/O"), "8520"))

        ' Donkeys have plain and registered variants one code apart: 8550 and 8551 for jacks, 8552
        ' and 8553 for jennys. Geldings follow at 8555. The registered labels end in Registered
        ' instead of N/A, so that word alone separates the entries of each pair.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Donkey, Jackass, N/A", "Ane, male, S/O"), "8550"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Donkey, Jackass, Registered", "Ane, male, Enregistré"), "8551"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Donkey, Jennys, N/A", "Ane, femelle, S/O"), "8552"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Donkey, Jennys, Registered", "Ane, femelle, Enregistrée"), "8553"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Donkey, Geldings, N/A", "Âne, châtré, S/O"), "8555"))

        ' Mules take 8556 and 8557, directly after donkey geldings, with female before male.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Mule, Mollys, N/A", "Mule, femelle, S/O"), "8556"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Mule, Johns, N/A", "Mule, mâle, S/O"), "8557"))

        ' Horse codes run from 8558 to 8570, followed by pregnant mare urine at 8572, a product
        ' entry rather than an animal. Purebred horses run from 8574 to 8582, with geldings 8575
        ' between breeding mares 8574 and studs 8576. Slaughter 8582 appears twice, differing only
        ' in the apostrophe character.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Horses, Breeding, Mares, N/A", "Cheval, de reproduction, jument, S/O"), "8558"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Horses, Breeding, Studs, N/A", "Cheval, de reproduction, entier, S/O"), "8560"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Horses, Semen, N/A", "Cheval, semence, S/O"), "8561"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Horses, Colts, N/A", "Cheval, poulain, S/O"), "8562"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Horses, Mares, N/A", "Cheval, jument, S/O"), "8567"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Horses, Geldings, N/A", "Cheval, châtré, S/O"), "8569"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Horses, Slaughter, N/A", "Cheval, d'abattage, S/O"), "8570"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pregnant Mare Urine Produced (PMU), N/A", "Urine de jument gravide, S/O"), "8572"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Horses, Breeding, Mares, N/A", "Cheval, pure race, de reproduction, jument, S/O"), "8574"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Horses, Geldings, N/A", "Cheval, pure race, châtré, S/O"), "8575"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Horses, Breeding, Studs, N/A", "Cheval, pure race, de reproduction, entier, S/O"), "8576"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Horses, Colts, N/A", "Cheval, pure race, poulain, S/O"), "8578"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Horses, Slaughter, N/A", "Cheval, pure race, d’abattage, S/O"), "8582"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Horses, Slaughter, N/A", "Cheval, pure race, d'abattage, S/O"), "8582"))

        ' Chinchilla codes run from 8600 to 8612, with the pelt entry first at 8600. Fox for pelts
        ' at 8627 appears twice, the first French label unaccented and the second accented. Other
        ' fox codes, 8629 to 8637, appear once.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chinchillas for Pelts, N/A", "Chinchilla, eleve pour la fourrure, S/O"), "8600"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chinchillas, Breeding, Females, N/A", "Chinchilla, de reproduction, femelle, S/O"), "8602"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chinchillas, Breeding, Males, N/A", "Chinchilla, de reproduction, male, S/O"), "8604"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chinchillas, Pet, N/A", "Chinchilla, animal de compagnie, S/O"), "8612"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Fox for Pelts, N/A", "Renard, eleve pour la fourrure, S/O"), "8627"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Fox for Pelts, N/A", "Renard, élevé pour la fourrure, S/O"), "8627"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Fox, Breeding, Reynards, N/A", "Renard, de reproduction, male, S/O"), "8629"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Fox, Breeding, Vixens, N/A", "Renard, de reproduction, femelle, S/O"), "8631"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Fox, Pups, N/A", "Renard, renardeau, S/O"), "8637"))

        ' Mink follow the fox layout: pelts first at 8652, then breeding females 8654 and males
        ' 8656, then kits 8662, each once.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Mink for Pelts, N/A", "Vison, eleve pour la fourrure, S/O"), "8652"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Mink, Breeding, Females, N/A", "Vison, de reproduction, femelle, S/O"), "8654"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Mink, Breeding, Males, N/A", "Vison, de reproduction, male, S/O"), "8656"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Mink, Kits, N/A", "Vison, visonneau, S/O"), "8662"))

        ' Rabbit kits at 8687 appear twice. Unlike the accent pairs, the two French labels use
        ' different words, lapereau and lapinot. Both objects are added, so a search for 8687
        ' returns two objects with different French text.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rabbits, Breeding, Bucks, N/A", "Lapins - males - geniteurs, S/O"), "8677"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rabbits, Breeding, Does, N/A", "Lapins - femelles - genitrices, S/O"), "8679"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rabbits, Broilers, N/A", "Lapin, a griller, S/O"), "8681"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rabbits, Kits, N/A", "Lapin, lapereau, S/O"), "8687"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rabbits, Kits, N/A", "Lapin, lapinot, S/O"), "8687"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rabbits, Fryers, N/A", "Lapins, à frire, S/O"), "8691"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rabbits, Stewers, N/A", "Lapins, à cuire, S/O"), "8693"))

        ' Breeding hogs come first, boars 8752 and sows 8754, followed by gilts 8755. Semen
        ' appears at 8771 after the feeder bands.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Breeding, Boars, N/A", "Porc, de reproduction, verrat, S/O"), "8752"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Breeding, Sows, N/A", "Porc, de reproduction, truie, S/O"), "8754"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Gilts, N/A", "Porc, cochette, S/O"), "8755"))
        ' The feeder weight bands use consecutive codes 8763 to 8770 and whole-pound limits: birth
        ' to 18, 19 to 36, 37 to 65, 66 to 100, 101 to 140, 141 to 180, 181 to 220 and 221 to 240.
        ' A 150 lb hog is between 141 and 180, so it maps to 8768. A 36 lb hog maps to 8764, and a
        ' 37 lb hog to 8765.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, Birth - 18 lbs", "Porcs, naissance - 18 lb"), "8763"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, 19 lbs - 36 lbs", "Porcs, 19 à 36 lb"), "8764"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, 37 lbs - 65 lbs", "Porcs, 37 à 65 lb"), "8765"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, 66 lbs - 100 lbs", "Porcs, 66 à 100 lb"), "8766"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, 101 lbs - 140 lbs", "Porcs, 101 à 140 lb"), "8767"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, 141 lbs - 180 lbs", "Porcs, 141 à 180 lb"), "8768"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, 181 lbs - 220 lbs", "Porcs, 181 à 220 lb"), "8769"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, 221 lbs - 240 lbs", "Porcs, 221 à 240 lb"), "8770"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Semen, N/A", "Porc, semence, S/O"), "8771"))
        ' Purebred hogs run from 8774 to 8789 and use stage names (finishers, growers, isoweans,
        ' weanlings) instead of the weight bands used for ordinary hogs. No offset maps one block
        ' onto the other.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Hogs, Breeding, Boars, N/A", "Porc, pure race, de reproduction, verrat, S/O"), "8774"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Hogs, Breeding, Sows, N/A", "Porc, pure race, de reproduction, truie, S/O"), "8776"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Hogs, Finishers, N/A", "Porc, pure race, de finition, S/O"), "8782"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Hogs, Growers, N/A", "Porc, pure race, de croissance, S/O"), "8784"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Hogs, Isoweans, N/A", "Porc, pure race, porcelet sevre en isolement, S/O"), "8786"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Hogs, Weanlings, N/A", "Porc, pure race, porcelet sevre, S/O"), "8788"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Hogs, Gilts, N/A", "Porc pure race, cochette, S/O"), "8789"))

        ' The top hog weight band is added here, after the purebred hogs, with code 8791. That is
        ' 21 above 8770, so a range check over 8763 to 8770 would miss it, and it sits after the
        ' purebred entries in lst.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, 241 lbs - 260+ lbs", "Porcs, 241 à 260 lb"), "8791"))

        ' Wild boar codes run from 8852 to 8862, using the purebred hog stage names: breeding
        ' boars and sows, then finishers, growers and weanlings, each once.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Wild Boar, Breeding, Boars, N/A", "Sanglier, de reproduction, verrat, S/O"), "8852"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Wild Boar, Breeding, Sows, N/A", "Sanglier, de reproduction, truie, S/O"), "8854"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Wild Boar, Finishers, N/A", "Sanglier, de finition, S/O"), "8856"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Wild Boar, Growers, N/A", "Sanglier, de croissance, S/O"), "8858"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Wild Boar, Weanlings, N/A", "Sanglier, porcelet sevre, S/O"), "8862"))

        ' Purebred goats are 14 above goats for breeding stock (8902 becomes 8916, 8904 becomes
        ' 8918) and 10 above for kids (8910 becomes 8920, 8912 becomes 8922). Purebred feeder kids
        ' at 8920 appear twice, differing only in accents and the apostrophe in the French text.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Goats, Breeding, Bucks, N/A", "Chèvre, de reproduction, mâle, S/O"), "8902"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Goats, Breeding, Does, N/A", "Chèvre, de reproduction, femelle, S/O"), "8904"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Goats, Feeder, Kids, N/A", "Chevre, d'engraissement, chevreau, S/O"), "8910"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Goats, Kids, N/A", "Chevre, chevreau, S/O"), "8912"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Goats, Breeding, Billies, N/A", "Chevre, pure race, de reproduction, male, S/O"), "8916"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Goats, Breeding, Nannies, N/A", "Chevre, pure race, de reproduction, femelle, S/O"), "8918"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Goats, Feeder, Kids, N/A", "Chèvre, pure race d’engraissement, chevreau, S/O"), "8920"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Goats, Feeder, Kids, N/A", "Chevre, pure race, d'engraissement, chevreau, S/O"), "8920"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Goats, Kids, N/A", "Chevre, pure race, chevreau, S/O"), "8922"))

        ' The sheep block is the goat block shifted by exactly 50: 8902 becomes 8952, 8910 becomes
        ' 8960, and 8920 becomes 8970. The purebred offsets of 14 and 10 also match. Purebred
        ' feeder lambs at 8970 appear twice with the same kind of French spelling difference as
        ' goat 8920.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Sheep, Breeding, Ewes, N/A", "Mouton, de reproduction, brebis, S/O"), "8952"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Sheep, Breeding, Rams, N/A", "Mouton, de reproduction, belier, S/O"), "8954"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Sheep, Feeder, Lambs, N/A", "Mouton, d'engraissement, agneau, S/O"), "8960"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Sheep, Lambs, N/A", "Mouton, agneau, S/O"), "8962"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Sheep, Breeding, Ewes, N/A", "Mouton, pure race, de reproduction, brebis, S/O"), "8966"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Sheep, Breeding, Rams, N/A", "Mouton, pure race, de reproduction, belier, S/O"), "8968"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Sheep, Feeder, Lambs, N/A", "Mouton, pure race, d’engraissement, agneau, S/O"), "8970"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Sheep, Feeder, Lambs, N/A", "Mouton, pure race, d'engraissement, agneau, S/O"), "8970"))
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Sheep, Lambs, N/A", "Mouton, pure race, agneau, S/O"), "8972"))

        ' Wool at 8976 is the last entry added and the highest code in this method. After a call
        ' on an empty list, it is therefore the final item in lst.
        lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Wool, N/A", "Laine, S/O"), "8976"))
    End Sub
#End Region

End Class
End Namespace
