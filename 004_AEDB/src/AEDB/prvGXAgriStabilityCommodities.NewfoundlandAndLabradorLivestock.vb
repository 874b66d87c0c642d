Namespace AEDB
Partial Friend Class prvGXAgriStabilityCommodities

    ''' <summary>
    ''' Appends this province's livestock and animal-product commodities to lst, one entry per code,
    ''' in ascending code order. It never clears lst and never checks whether a code is already
    ''' present, so calling it twice on the same list adds every entry a second time. A null lst
    ''' throws NullReferenceException at the first Add, before anything is appended. Every entry
    ''' gets the same first argument, 3, so within this list entries differ only by display name and
    ''' code.
    ''' </summary>
    Public Shared Sub LoadNewfoundlandAndLabradorLivestock(ByVal lst As List(Of clsGXAgriStabilityCommodities))
        ' Translate runs here, while the list is being filled, and the constructor receives only
        ' the single string it returns, not both languages. Codes are string literals, not
        ' numbers, so each is passed exactly as written.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Breeding, Hembras", "Alpaga, de reproduction, femelle"), "7502"))
        ' Male breeding alpacas take 7504, two above the females at 7502. The first four alpaca
        ' entries step by 2 and alternate female then male within each stage, so breeding stock
        ' holds 7502–7504 and cria hold 7506–7508.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Breeding, Machos", "Alpaga, de reproduction, mâle"), "7504"))
        ' Cria reuse the breeding pattern 4 codes higher: 7502 becomes 7506 for females and 7504
        ' becomes 7508 for males. Swapping a female line with its male line would put the higher
        ' code first and break ascending order.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Cria, Hembras", "Alpaga, jeune reproductrice"), "7506"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Cria, Machos", "Alpaga, jeune reproducteur"), "7508"))
        ' Fibre jumps from 7508 to 7516, so 7509–7515 are not added by this method. It is the only
        ' alpaca entry that names a product rather than an animal, and it has no sex split.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Fibre", "Alpacas, fibres"), "7516"))
        ' Llama codes mirror the alpaca codes 50 higher, e.g. 7502 becomes 7552 and 7516 becomes
        ' 7566, so a new alpaca entry would pair with the llama code 50 above it.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Breeding, Females", "Lama, de reproduction, femelle"), "7552"))
        ' The llama lines keep the same five roles as the alpaca lines in the same order: breeding
        ' female, breeding male, cria female, cria male, fibre. That is what lets the fourth
        ' alpaca line, 7508, pair with the fourth llama line, 7558.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Breeding, Males", "Lama, de reproduction, mâle"), "7554"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Cria, Females", "Lama, jeune reproductrice"), "7556"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Cria, Males", "Lama, jeune reproducteur"), "7558"))
        ' After llama fibre at 7566 the next code is beeswax at 7600, so 7567–7599 are empty here.
        ' A new entry in that range would go between this line and beeswax.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Fibre", "Lamas, fibres"), "7566"))
        ' Bee products and bee stock share the 7600–7616 range. Honey at 7604 sits between pollen
        ' and the live bees because entries follow code order, not product type.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beeswax", "Cire d’abeille"), "7600"))
        ' Pollen at 7603 is the only odd code among the bee entries, so the bee range has no fixed
        ' step. A new bee entry has to be placed by comparing its code with its neighbours, not by
        ' adding a step.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bees, Pollen", "Abeilles, pollen"), "7603"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Honey", "Miel"), "7604"))
        ' The three honey bee entries, 7606, 7608 and 7610, step by 2 and share the "Honey Bees"
        ' prefix. Each later one adds a qualifier after a comma.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Honey Bees", "Abeille mellifère"), "7606"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Honey Bees, Nuclear Colony", "Abeille mellifère, colonie fondatrice"), "7608"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Honey Bees, Package", "Abeille mellifère, colonie de départ"), "7610"))
        ' Leaf cutter bees jump 6 codes from package bees at 7610, the widest gap inside the bee
        ' range. 7616 is the last bee code before the chicken entries start at 7654.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Leaf Cutter Bees", "Abeille coupe-feuille"), "7616"))
        ' Commercial chicken layer and breeder entries. The purebred entries further down reuse
        ' this layout 16 higher: 7654 becomes 7670, 7656 becomes 7672, 7658 becomes 7674 and 7660
        ' becomes 7676.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Layers, Broiler Eggs for Hatching", "Poulet, pondeuse, oeuf à couver – poulet de type à griller"), "7654"))
        ' Consumption eggs from layers take 7656, two above hatching eggs at 7654. All four
        ' commercial chicken lines in this run use even codes from 7654 to 7660, stepping by 2.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Layers, Eggs for Consumption", "Poulet, pondeuse, oeuf destiné à la consommation"), "7656"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Pullets", "Poulet, poulette"), "7658"))
        ' Roosters at 7660 end the step-of-2 run. 7661 and 7662 are skipped, and the generic egg
        ' codes that follow step by 1 instead.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Roosters", "Poulet, coq"), "7660"))
        ' Generic egg entries with no species in the name sit in the chicken block because their
        ' codes, 7663–7665, fall between the chicken codes.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Eggs for Hatching", "Oeuf d’incubation"), "7663"))
        ' The generic egg codes are consecutive, 7663, 7664 and 7665, so no free code lies between
        ' hatching and consumption eggs or between plain and organic consumption eggs. The only
        ' free code before chicks at 7667 is 7666.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Eggs for Consumption", "Oeufs de consommation"), "7664"))
        ' Organic consumption eggs have their own code, 7665, rather than a flag on 7664, so the
        ' organic distinction is carried only by the name and the code.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Eggs for Consumption, Organic", "Oeufs de consommation, biologiques"), "7665"))
        ' Chicks at 7667 name their species although they sit among the species-less egg entries.
        ' They are separate from the hatched-chick entries at 7677 and 7678.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Chicks", "Poulet, poussin"), "7667"))
        ' Purebred counterparts of 7654–7660, each 16 higher, in the same order.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Chickens, Layers, Broiler Eggs for Hatching", "Poulet, pure race, pondeuse, oeuf à couver – poulet de type à griller"), "7670"))
        ' 7672 is 7656 plus 16 and pairs with commercial consumption eggs. The name only adds
        ' "Purebred" in front of the commercial name.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Chickens, Layers, Eggs for Consumption", "Poulet, pure race, pondeuse, oeuf destiné à la consommation"), "7672"))
        ' Pullets and roosters continue the plus-16 pairing, 7658 to 7674 and 7660 to 7676, so all
        ' four purebred chicken codes are even.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred, Chickens, Pullets", "Poulet, pure race, poulette"), "7674"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred, Chickens, Roosters", "Poulet, pure race, coq"), "7676"))
        ' Hatched chicks are split into broilers at 7677 and layers at 7678, which are consecutive
        ' codes. Counting 7667, three distinct codes describe chicks.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Broilers, Chicks Hatched", "Poulet, à griller, poussin né"), "7677"))
        ' Layer chicks hatched at 7678 end the chicken stock entries. 7679 is skipped before the
        ' weight brackets begin at 7680.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Layers, Chicks Hatched", "Poulet, pondeuse, poussin né"), "7678"))
        ' Chicken weight brackets. Each upper bound is inclusive and the next bracket starts just
        ' above it. A 1.4 kg bird is 7680, a 1.5 kg bird is 7681, a 2.7 kg bird is still 7681, and
        ' a 2.8 kg bird is 7682.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens (up to 1.4 kg)", "Poulet, (jusqu'à 1,4 kg)"), "7680"))
        ' The middle bracket names both bounds, so it covers more than 1.4 kg up to and including
        ' 2.7 kg. The three bracket codes run consecutively from 7680 to 7682, lightest first.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens (over 1.4 kg up to 2.7 kg)", "Poulet, (plus de 1,4 kg jusqu'à 2,7 kg)"), "7681"))
        ' The top bracket has no upper bound, so any weight above 2.7 kg, such as 4 kg, maps to
        ' 7682.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens (over 2.7 kg)", "Poulet, (2,7 kg et plus)"), "7682"))
        ' From here each species is a block of consecutive codes: ducks 7702–7714, emu 7727–7741,
        ' geese 7752–7764, ostrich 7777–7789, partridge 7793–7800, pheasant 7804–7814. Within a
        ' block, entries follow code order, not life stage.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Broilers", "Canard, à griller"), "7702"))
        ' Duck codes are even but irregular: 7702, 7706, 7708, 7712, 7714. 7704 and 7710 are
        ' skipped, so the step between neighbours is either 4 or 2.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Drakes", "Canard, mâle"), "7706"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Ducklings", "Canard, caneton"), "7708"))
        ' Eggs at 7712 come between ducklings and hens because entries follow code order, which
        ' puts the one product line inside the animal lines.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Eggs", "Oeufs de canard"), "7712"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Hens", "Canard, femelle"), "7714"))
        ' Emu codes are all odd: 7727, 7729, 7737, 7739, 7741. The duck block ends at 7714, so
        ' 7715–7726 are unused here.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Boomers", "Émeu, mâle"), "7727"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Chicks", "Émeu, poussin"), "7729"))
        ' Emu eggs jump 8 codes from chicks at 7729, leaving 7730–7736 unused.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Eggs", "Émeu, oeuf"), "7737"))
        ' Boomers at 7727 and flyers at 7739 are the two sexed emu entries, and the French labels
        ' mark them male and female. Code order places chicks and eggs between them.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Flyers", "Émeu, femelle"), "7739"))
        ' Slaughter emu at 7741 closes the emu block. The ostrich and rhea blocks below also end
        ' on a slaughter entry with an odd code.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Slaughter", "Émeu, d’abattage"), "7741"))
        ' Geese switch back to even codes, running from broilers at 7752 to goslings at 7764.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Broilers", "Oie, à griller"), "7752"))
        ' Eggs at 7758 sit 6 above broilers, leaving 7753–7757 unused. Females, ganders and
        ' goslings then step by 2.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Eggs", "Oie, oeufs"), "7758"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Female", "Oie, femelle"), "7760"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Ganders", "Oie, jars"), "7762"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Goslings", "Oie, poussin"), "7764"))
        ' Ostrich chicks at 7777 open an odd-coded block of five entries. The ostrich and rhea
        ' blocks have the same roles in the same order: chicks, eggs, hens, roosters, slaughter.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Chicks", "Autruche, poussin"), "7777"))
        ' Eggs at 7783 are 6 above chicks. Hens, roosters and slaughter then step by 2 up to 7789.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Eggs", "Autruche, oeuf"), "7783"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Hens", "Autruche, femelle"), "7785"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Roosters", "Autruche, mâle"), "7787"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Slaughter", "Autruche, d’abattage"), "7789"))
        ' Partridge, Silkies, Taiwanese chickens and quail share one layout: broilers at a code b,
        ' pullets at b+2, roosters at b+3 and eggs for hatching at b+5. For partridge b is 7793,
        ' which gives 7795, 7796 and 7798.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Partridge, Broilers", "Perdrix, à griller"), "7793"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Partridge, Pullets", "Perdrix, poulette"), "7795"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Partridge, Roosters", "Perdrix, mâle"), "7796"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Partridge, Eggs for Hatching", "Perdrix, oeufs d’incubation"), "7798"))
        ' Partridge hens at 7800 are broilers plus 7. The other blocks that share the layout do
        ' not put hens at that offset: Taiwanese hens are 7877, Silkies hens 7899, and quail have
        ' no hens entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Partridge, Hens", "Perdrix, femelle"), "7800"))
        ' Pheasant chicks at 7804 open the pheasant block, and eggs at 7810 are 6 higher. From
        ' eggs onward the codes run consecutively through 7814, so 7805–7809 are the only free
        ' pheasant codes.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, Chicks", "Faisan, poussin"), "7804"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, Eggs", "Faisan, oeuf"), "7810"))
        ' Pheasant entries interleave by code, so the two broiler types at 7811 and 7813 are
        ' separated by hens at 7812.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, Ring Neck, Broilers", "Faisan de Colchide, à griller"), "7811"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, Hens", "Faisan, femelle"), "7812"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, White, Broilers", "Faisan Blanc à griller"), "7813"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, Rooster", "Faisan, mâle"), "7814"))
        ' The pigeon codes are 7818, 7820 and 7825. Pigeons have no eggs or slaughter entry, and
        ' the breeding pair is a single entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pigeon, Squab Roasters", "Pigeon, pigeonneau"), "7818"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pigeon, Pullets", "Pigeon, poulette"), "7820"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pigeon, Breeding pair", "Pigeon, paire de reproduction"), "7825"))
        ' Each rhea code is the ostrich code for the same role plus 50: 7777 becomes 7827, 7783
        ' becomes 7833 and 7789 becomes 7839.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rheas, Chicks", "Nandous – jeunes"), "7827"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rheas, Eggs", "Nandou, oeuf"), "7833"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rheas, Hens", "Nandou, femelle"), "7835"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rheas, Roosters", "Nandou, mâle"), "7837"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rheas, Slaughter", "Nandou, d’abattage"), "7839"))
        ' Only part of the Silkies entries is here, 7842–7847. Hens and chicks have codes 7899 and
        ' 7900, so they appear after quail.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Broilers", "Nègre-soie, à griller"), "7842"))
        ' Silkies follow the shared layout from broilers at 7842: plus 2 gives 7844, plus 3 gives
        ' 7845 and plus 5 gives 7847. These four codes are also the partridge codes plus 49.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Pullets", "Nègre-soie, poulette"), "7844"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Roosters", "Nègre-soie, mâle"), "7845"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Eggs for Hatching", "Nègre-soie, oeufs d’incubation"), "7847"))
        ' Purebred turkey stock, 7852–7860, comes before the commercial weight brackets because
        ' its codes are lower.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Turkeys, Chicks", "Dinde, pure race, poussin"), "7852"))
        ' Purebred turkey eggs are 4 above chicks at 7852. Hens and toms then step by 2, so the
        ' block ends at 7860, just below the first weight bracket at 7861.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Turkeys, Eggs", "Dinde, pure race, oeuf"), "7856"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Turkeys, Hens", "Dinde, pure race, femelle"), "7858"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Turkeys, Toms", "Dinde, pure race, dindon"), "7860"))
        ' Turkey weight brackets use odd codes 7861–7869, and each upper bound is inclusive. A 6.2
        ' kg bird is 7861, 6.3 kg is 7863, 10.8 kg is 7865, 13.3 kg is 7867, and 13.4 kg is 7869.
        ' Turkey eggs and poults take the codes right after, 7870–7876.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys (up to 6.2 kg)", "Dinde, (jusqu'à 6,2 kg)"), "7861"))
        ' The turkey bracket bounds are 6.2, 8.5, 10.8 and 13.3 kg. The first two steps are 2.3 kg
        ' each and the last is 2.5 kg.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys (over 6.2 kg up to 8.5 kg)", "Dinde, (plus de 6,2 kg jusqu'à 8,5 kg)"), "7863"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys (over 8.5 kg up to 10.8 kg)", "Dinde, (plus de 8,5 kg jusqu'à 10,8 kg)"), "7865"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys (over 10.8 kg up to 13.3 kg)", "Dinde, (plus de 10,8 kg jusqu'à 13,3 kg)"), "7867"))
        ' The top turkey bracket has no upper bound. Its code, 7869, is the last odd code of the
        ' bracket run, and eggs follow at 7870 with no gap.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys (over 13.3 kg)", "Dinde, (13,3 kg et plus)"), "7869"))
        ' Turkey eggs at 7870 and hens at 7872 are each 14 above their purebred counterparts at
        ' 7856 and 7858. Commercial toms at 7876 are 16 above purebred toms, so the offset does
        ' not hold for every role.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Eggs", "Oeufs de dinde"), "7870"))
        ' Breeding poults at 7871 and broiler poults at 7873 take odd codes that interleave with
        ' hens at 7872, so the two poult entries are not adjacent in the list.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Poults, Breeding", "Dinde, Poults, à reproduction"), "7871"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Hens", "Dinde, mi-lourde"), "7872"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Poults, Broilers", "Dindes, dindonneaux, à griller"), "7873"))
        ' Toms at 7876 skip 7874 and 7875, and 7876 is the last turkey code.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Toms", "Dinde, lourde"), "7876"))
        ' Taiwanese chicken codes, 7877–7887, fall between turkey toms at 7876 and quail at 7888,
        ' so this block sits there.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Hens", "Poulet, de Taïwan, femelle"), "7877"))
        ' Taiwanese hens sit at 7877, three below broilers at 7880, ahead of the shared broiler,
        ' pullet, rooster and egg layout. That layout then gives 7882, 7883 and 7885.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Broilers", "Poulet, de Taïwan, à griller"), "7880"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Pullets", "Poulet, de Taïwan, poulette"), "7882"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Roosters", "Poulet, de Taïwan, mâle"), "7883"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Eggs for Hatching", "Poulet de Taïwan, oeufs d’incubation"), "7885"))
        ' Chicks at 7887 are 2 above eggs for hatching and 1 below quail broilers at 7888, so no
        ' free code remains between the two species.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Chicks", "Poulet, de Taïwan, poussin"), "7887"))
        ' Quail codes are the Silkies codes for the same roles plus 46: 7842 becomes 7888, 7844
        ' becomes 7890, 7845 becomes 7891 and 7847 becomes 7893.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Quail, Broilers", "Caille, à griller"), "7888"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Quail, Pullets", "Caille, poulette"), "7890"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Quail, Roosters", "Caille, mâle"), "7891"))
        ' Eggs for hatching at 7893 are the last quail entry, and quail have no hens or chicks
        ' here. 7894–7898 are unused before Silkies hens.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Quail, Eggs for Hatching", "Caille, oeufs d’incubation"), "7893"))
        ' Silkies hens and chicks belong with the Silkies block above but are kept here because of
        ' their codes, 7899 and 7900. Moving them would break ascending code order.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Hens", "Nègre-soie, femelle"), "7899"))
        ' Silkies chicks at 7900 are followed by bison at 7902, so 7901 is the only free code
        ' between them.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Chicks", "Nègre-soie, poussin"), "7900"))
        ' Bison codes run by code rather than by age. Two-year-olds at 7924/7926 come before
        ' yearlings at 7928/7930.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Breeding, Bulls", "Bison, de reproduction, mâle"), "7902"))
        ' Bison list bulls before cows, 7902 then 7904. The beef, dairy, deer, red deer and
        ' reindeer breeding pairs also put the male code first.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Breeding, Cows", "Bison, de reproduction, femelle"), "7904"))
        ' Bison calves are split by sex at 7908 and 7910, whereas commercial beef calves below
        ' share one weight bracket. 7905–7907 are skipped.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Calves, Bull", "Bisons mâles – veaux"), "7908"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Calves, Heifer", "Veaux de bison, génisses"), "7910"))
        ' The jump from 7910 to 7924 leaves 7911–7923 unused between calves and two-year-olds.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Two Year Old, Bulls", "Bison, de deux ans, mâle"), "7924"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Two Year Old, Heifers", "Bison, de deux ans, femelle"), "7926"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Yearling, Bulls", "Bison, d’un an environ, mâle"), "7928"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Yearling, Heifers", "Bison, d’un an environ, femelle"), "7930"))
        ' Commercial beef. Breeding stock and calves come first, then feeder weight brackets in
        ' heifer/steer pairs. Each heifer code is even and its steer code is 2 higher, e.g. 8014
        ' and 8016.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Breeding, Bulls", "Bovin, taureau de reproduction"), "8000"))
        ' Beef breeding bulls and cows at 8000 and 8002 are the bison codes plus 98. Purebred beef
        ' breeding stock adds 70 to these codes, and dairy breeding stock adds 204.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Breeding, Cows", "Bovin, vache de reproduction"), "8002"))
        ' Calves cover birth to 300 lb. The first feeder bracket starts at 301 lb, so a 300 lb
        ' animal is 8007 and a 301 lb animal is 8032 or 8034.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Calves, Birth – 300 lb", "Veaux à viande, naissance, 300 lb"), "8007"))
        ' The feeder brackets with the lowest codes are the heaviest ones, 1001 lb and up. The
        ' 301–400 lb bracket starts later at 8032, so list order is not weight order.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 1001 – 1100 lb", "Bovin, d’engraissement, 1001 à 1100 lb, génisse"), "8014"))
        ' In the heavy brackets up to 1201–1300 lb, each steer code is its heifer code plus 2:
        ' 8014/8016, 8018/8020 and 8022/8024. Each bracket pair moves up by 4 from the previous
        ' pair.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 1001 – 1100 lb", "Bovin, d’engraissement, 1001 à 1100 lb, bouvillon"), "8016"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 1101 – 1200 lb", "Bovin, d’engraissement, 1101 à 1200 lb, génisse"), "8018"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 1101 – 1200 lb", "Bovin, d’engraissement, 1101 à 1200 lb, bouvillon"), "8020"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 1201 – 1300 lb", "Bovin, d’engraissement, 1201 à 1300 lb, génisse"), "8022"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 1201 – 1300 lb", "Bovin, d’engraissement, 1201 à 1300 lb, bouvillon"), "8024"))
        ' Steers have a 1301–1400 lb bracket and a separate 1401 lb and up bracket. The top heifer
        ' bracket is 1301 lb and up. A 1350 lb heifer is 8028, a 1350 lb steer is 8026, and a 1450
        ' lb steer is 8030.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 1301 – 1400 lb", "Bovin, d’engraissement, 1301 à 1400 lb, bouvillon"), "8026"))
        ' At 1301 lb the heifer and steer brackets stop lining up, and this is the one place where
        ' the order breaks: the steer at 8026 comes before the heifer at 8028.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 1301 + lb", "Bovin, d’engraissement, 1301 lb et plus, génisse"), "8028"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 1401 + lb", "Bovin, d’engraissement, 1401 lb et plus, bouvillon"), "8030"))
        ' After the 1301 lb and up entries end at 8030, the brackets restart at the lightest
        ' range, 301–400 lb. The heifer-then-steer order and the step of 4 per pair then continue
        ' up to 901–1000 lb at 8056/8058.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 301 – 400 lb", "Bovin, d’engraissement, 301 à 400 lb, génisse"), "8032"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 301 – 400 lb", "Bovin, d’engraissement, 301 à 400 lb, bouvillon"), "8034"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 401 – 500 lb", "Bovin, d’engraissement, 401 à 500 lb, génisse"), "8036"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 401 – 500 lb", "Bovin, d’engraissement, 401 à 500 lb, bouvillon"), "8038"))
        ' The bracket bounds are whole pounds, with each range ending in 00 and the next starting
        ' in 01. A 600 lb heifer is therefore 8040 and a 601 lb heifer is 8044.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 501 – 600 lb", "Bovin, d’engraissement, 501 à 600 lb, génisse"), "8040"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 501 – 600 lb", "Bovin, d’engraissement, 501 à 600 lb, bouvillon"), "8042"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 601 – 700 lb", "Bovin, d’engraissement, 601 à 700 lb, génisse"), "8044"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 601 – 700 lb", "Bovin, d’engraissement, 601 à 700 lb, bouvillon"), "8046"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 701 – 800 lb", "Bovin, d’engraissement, 701 à 800 lb, génisse"), "8048"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 701 – 800 lb", "Bovin, d’engraissement, 701 à 800 lb, bouvillon"), "8050"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 801 – 900 lb", "Bovin, d’engraissement, 801 à 900 lb, génisse"), "8052"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 801 – 900 lb", "Bovin, d’engraissement, 801 à 900 lb, bouvillon"), "8054"))
        ' The 901–1000 lb pair closes the light-to-heavy run. A 1000 lb steer is 8058, and a 1001
        ' lb steer goes back to the first bracket in the list, 8016.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 901 – 1000 lb", "Bovin, d’engraissement, 901 à 1000 lb, génisse"), "8056"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 901 – 1000 lb", "Bovin, d’engraissement, 901 à 1000 lb, bouvillon"), "8058"))
        ' Entries not tied to a weight bracket follow the feeder block: feeder cows, replacement
        ' heifers and semen, 8060–8063.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Feeder, Cows", "Bovin, d’engraissement, vache"), "8060"))
        ' Replacement heifers at 8062, like feeder cows at 8060, have no weight range, and 8061 is
        ' skipped.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Replacement Heifers (Bred animals)", "Bovin, génisse nécessaire à la relève"), "8062"))
        ' Semen is named for cattle in general rather than for beef, and it takes the odd code
        ' 8063. No semen entry appears in the dairy block.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Semen", "Bovin, Semence"), "8063"))
        ' Purebred beef uses bulls where commercial beef has steers. Each feeder bracket code is
        ' the commercial code plus 66, e.g. 8014 becomes 8080, 8026 becomes 8092 and 8058 becomes
        ' 8124.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Breeding, Bulls", "Bovin, pure race, de reproduction, taureau"), "8070"))
        ' The embryo entry, 8071, sits between purebred bulls and cows because of its code, and it
        ' has no commercial beef counterpart in this list.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Embryo", "Bovin de race, embryon"), "8071"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Breeding, Cows", "Bovin, pure race, de reproduction, vache"), "8072"))
        ' The purebred calf bracket is birth to 300 lb, like commercial calves at 8007, but here
        ' the code is 70 higher, 8077, not 66.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Calves, Birth – 300 lb", "Bovin, pure race, d’engraissement, naissance – 300 lb, veaux"), "8077"))
        ' Purebred feeders start with 1001–1100 lb at 8080, just as commercial feeders start at
        ' 8014, and the step of 4 per pair carries on to 8090.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1001 – 1100 lb, Heifers", "Bovin, pure race, d’engraissement, 1001 à 1100 lb, génisse"), "8080"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1001 – 1100 lb, Bulls", "Bovin, pure race, d’engraissement, 1001 à 1100 lb, bouvillon"), "8082"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1101 – 1200 lb, Heifers", "Bovin, pure race, d’engraissement, 1101 à 1200 lb, génisse"), "8084"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1101 – 1200 lb, Bulls", "Bovin, pure race, d’engraissement, 1101 à 1200 lb, bouvillon"), "8086"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1201 – 1300 lb, Heifers", "Bovin, pure race, d’engraissement, 1201 à 1300 lb, génisse"), "8088"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1201 – 1300 lb, Bulls", "Bovin, pure race, d’engraissement, 1201 à 1300 lb, bouvillon"), "8090"))
        ' As with commercial 8026, bulls of 1301–1400 lb at 8092 come before heifers of 1301 lb
        ' and up at 8094.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1301 – 1400 lb, Bulls", "Bovin, pure race, d’engraissement, 1301 à 1400 lb, bouvillon"), "8092"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1301 lb +, Heifers", "Bovin, pure race, d’engraissement, 1301 lb et plus, génisse"), "8094"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1401 lbs +, Bulls", "Bovin, pure race, d’engraissement, 1401 lb et plus, bouvillon"), "8096"))
        ' The light brackets restart at 8098 for 301–400 lb, which is commercial 8032 plus 66.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 301 – 400 lb, Heifers", "Bovin, pure race, d’engraissement, 301 à 400 lb, génisse"), "8098"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 301 – 400 lb, Bulls", "Bovin, pure race, d’engraissement, 301 à 400 lb, bouvillon"), "8100"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 401 – 500 lb, Heifers", "Bovin, pure race, d’engraissement, 401 à 500 lb, génisse"), "8102"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 401 – 500 lb, Bulls", "Bovin, pure race, d’engraissement, 401 à 500 lb, bouvillon"), "8104"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 501 – 600 lb, Heifers", "Bovin, pure race, d’engraissement, 501 à 600 lb, génisse"), "8106"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 501 – 600 lb, Bulls", "Bovin, pure race, d’engraissement, 501 à 600 lb, bouvillon"), "8108"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 601 – 700 lb, Heifers", "Bovin, pure race, d’engraissement, 601 à 700 lb, génisse"), "8110"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 601 – 700 lb, Bulls", "Bovin, pure race, d’engraissement, 601 à 700 lb, bouvillon"), "8112"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 701 – 800 lb, Heifers", "Bovin, pure race, d’engraissement, 701 à 800 lb, génisse"), "8114"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 701 – 800 lb, Bulls", "Bovin, pure race, d’engraissement, 701 à 800 lb, bouvillon"), "8116"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 801 – 900 lb, Heifers", "Bovin, pure race, d’engraissement, 801 à 900 lb, génisse"), "8118"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 801 – 900 lb, Bulls", "Bovin, pure race, d’engraissement, 801 à 900 lb, bouvillon"), "8120"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 901 – 1000 lb, Heifers", "Bovin, pure race, d’engraissement, 901 à 1000 lb, génisse"), "8122"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 901 – 1000 lb, Bulls", "Bovin, pure race, d’engraissement, 901 à 1000 lb, bouvillon"), "8124"))
        ' Bred heifers at 8127 and replacement heifers at 8128 are consecutive. Replacement
        ' heifers are 66 above commercial 8062, and there is no separate commercial bred-heifer
        ' line.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Heifers, Bred", "Bovin, pure race, génisse pleine"), "8127"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Replacement Heifers", "Bovin, pure race, génisse nécessaire à la relève"), "8128"))
        ' Leased breeding females at 8134 name no species and sit after purebred beef only because
        ' of their code. Dairy quota starts at 8200.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Breeding Females, Leased (not owned)", "Femelles de reproduction, louées (non achetées)"), "8134"))
        ' Dairy quota entries, 8200 and 8202, share this list with live animals and sort ahead of
        ' them by code.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy Quota, Butterfat", "Quota laitier, matière grasse du lait"), "8200"))
        ' Milk quota at 8202 is 2 above butterfat quota. Neither quota entry names an animal, and
        ' dairy breeding bulls follow at 8204.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy Quota, Milk", "Quota laitier, lait"), "8202"))
        ' Commercial dairy. Calves are split by sex at 8210/8212 instead of a birth–300 lb
        ' bracket. Feeder brackets keep the beef heifer-then-steer layout, with each dairy code
        ' equal to the matching beef code plus 204, e.g. 8014 becomes 8218 and 8058 becomes 8262.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Breeding, Bulls", "Bovin laitier, taureau"), "8204"))
        ' Dairy breeding cows at 8206 are bulls plus 2, the same step as beef. 8207–8209 are
        ' unused before calves at 8210.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Breeding, Cows", "Bovin laitier, vache"), "8206"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Calves, Heifer", "Veaux – femelles de race laitière"), "8210"))
        ' Dairy steer calves at 8212 are heifer calves plus 2. Purebred dairy calves at 8278 and
        ' 8280 add 68 to these, the same offset as purebred dairy breeding stock.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Calves, Steer", "Veaux – mâles de race laitière"), "8212"))
        ' The first dairy feeder pair, 8218/8220, starts 6 above the steer calves at 8212, leaving
        ' 8213–8217 unused.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1001 – 1100 lb, Heifers", "Bovin laitier, d’engraissement, 1001 à 1100 lb, génisse"), "8218"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1001 – 1100 lb, Steers", "Bovin laitier, d’engraissement, 1001 à 1100 lb, bouvillon"), "8220"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1101 – 1200 lb, Heifers", "Bovin laitier, d’engraissement, 1101 à 1200 lb, génisse"), "8222"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1101 – 1200 lb, Steers", "Bovin laitier, d’engraissement, 1101 à 1200 lb, bouvillon"), "8224"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1201 – 1300 lb, Heifers", "Bovin laitier, d’engraissement, 1201 à 1300 lb, génisse"), "8226"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1201 – 1300 lb, Steers", "Bovin laitier, d’engraissement, 1201 à 1300 lb, bouvillon"), "8228"))
        ' Dairy keeps the beef swap at 1301 lb: steers of 1301–1400 lb at 8230 come before heifers
        ' of 1301 lb and up at 8232, then steers of 1401 lb and up at 8234.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1301 – 1400 lb, Steers", "Bovin laitier, d’engraissement, 1301 à 1400 lb, bouvillon"), "8230"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1301 lb +, Heifers", "Bovin laitier, d’engraissement, 1301 lb et plus, génisse"), "8232"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1401 lb +, Steers", "Bovin laitier, d’engraissement, 1401 lb et plus, bouvillon"), "8234"))
        ' The dairy light brackets restart at 8236 for 301–400 lb, which is 8032 plus 204.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 301 – 400 lb, Heifers", "Bovin laitier, d’engraissement, 301 à 400 lb, génisse"), "8236"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 301 – 400 lb, Steers", "Bovin laitier, d’engraissement, 301 à 400 lb, bouvillon"), "8238"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 401 – 500 lb, Heifers", "Bovin laitier, d’engraissement, 401 à 500 lb, génisse"), "8240"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 401 – 500 lb, Steers", "Bovin laitier, d’engraissement, 401 à 500 lb, bouvillon"), "8242"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 501 – 600 lb, Heifers", "Bovin laitier, d’engraissement, 501 à 600 lb, génisse"), "8244"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 501 – 600 lb, Steers", "Bovin laitier, d’engraissement, 501 à 600 lb, bouvillon"), "8246"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 601 – 700 lb, Heifers", "Bovin laitier, d’engraissement, 601 à 700 lb, génisse"), "8248"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 601 – 700 lb, Steers", "Bovin laitier, d’engraissement, 601 à 700 lb, bouvillon"), "8250"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 701 – 800 lb, Heifers", "Bovin laitier, d’engraissement, 701 à 800 lb, génisse"), "8252"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 701 – 800 lb, Steers", "Bovin laitier, d’engraissement, 701 à 800 lb, bouvillon"), "8254"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 801 – 900 lb, Heifers", "Bovin laitier, d’engraissement, 801 à 900 lb, génisse"), "8256"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 801 – 900 lb, Steers", "Bovin laitier, d’engraissement, 801 à 900 lb, bouvillon"), "8258"))
        ' Each dairy pair still moves up by 4, so the 901–1000 lb pair lands at 8260/8262 as the
        ' last feeder pair.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 901 – 1000 lb, Heifers", "Bovin laitier, d’engraissement, 901 à 1 000 lb, génisse"), "8260"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 901 – 1000 lb, Steers", "Bovin laitier, d’engraissement, 901 à 1 000 lb, bouvillon"), "8262"))
        ' Dairy replacement heifers at 8266 are 4 above the last feeder steer. Unlike beef, dairy
        ' has no feeder cow entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Replacement Heifers", "Bovin laitier, génisse nécessaire à la relève"), "8266"))
        ' Purebred dairy uses bulls where commercial dairy has steers. Each feeder bracket code is
        ' the commercial dairy code plus 64, e.g. 8218 becomes 8282 and 8262 becomes 8326.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Breeding, Bulls", "Bovin laitier, pure race, de reproduction, taureau"), "8272"))
        ' Purebred dairy breeding stock is commercial dairy plus 68 (8204 to 8272, 8206 to 8274),
        ' not the plus 64 used for the feeder brackets.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Breeding, Cows", "Bovin laitier, pure race, de reproduction, vache"), "8274"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Calves, Heifer", "Bovin laitier, pure race, veau, génisse"), "8278"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Calves, Steers", "Bovin laitier, pure race, veau, bouvillon"), "8280"))
        ' The purebred dairy feeders start at 8282, two above the steer calves at 8280, so only
        ' 8281 lies between them.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1001 – 1100 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 1001 à 1100 lb, génisse"), "8282"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1001 – 1100 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 1001 à 1100 lb, bouvillon"), "8284"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1101 – 1200 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 1101 à 1200 lb, génisse"), "8286"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1101 – 1200 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 1101 à 1200 lb, bouvillon"), "8288"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1201 – 1300 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 1201 à 1300 lb, génisse"), "8290"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1201 – 1300 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 1201 à 1300 lb, bouvillon"), "8292"))
        ' The 1301 lb swap holds here as well: bulls of 1301–1400 lb at 8294 come before heifers
        ' of 1301 lb and up at 8296.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1301 – 1400 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 1301 à 1400 lb, bouvillon"), "8294"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1301 lb +, Heifers", "Bovin laitier, pure race, d’engraissement, 1301 lb et plus, génisse"), "8296"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1401 lb +, Bulls", "Bovin laitier, pure race, d’engraissement, 1401 lb et plus, bouvillon"), "8298"))
        ' The light brackets restart at 8300, which is commercial dairy 8236 plus 64.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 301 – 400 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 301 à 400 lb, génisse"), "8300"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 301 – 400 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 301 à 400 lb, bouvillon"), "8302"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 401 – 500 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 401 à 500 lb, génisse"), "8304"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 401 – 500 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 401 à 500 lb, bouvillon"), "8306"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 501 – 600 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 501 à 600 lb, génisse"), "8308"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 501 – 600 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 501 à 600 lb, bouvillon"), "8310"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 601 – 700 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 601 à 700 lb, génisse"), "8312"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 601 – 700 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 601 à 700 lb, bouvillon"), "8314"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 701 – 800 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 701 à 800 lb, génisse"), "8316"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 701 – 800 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 701 à 800 lb, bouvillon"), "8318"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 801 – 900 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 801 à 900 lb, génisse"), "8320"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 801 – 900 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 801 à 900 lb, bouvillon"), "8322"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 901 – 1000 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 901 à 1000 lb, génisse"), "8324"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 901 – 1000 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 901 à 1000 lb, bouvillon"), "8326"))
        ' Bred heifers at 8327 and replacement heifers at 8328 are the purebred beef codes 8127
        ' and 8128 plus 200.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Heifers, Bred", "Bovin laitier, pure race, génisse pleine"), "8327"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Replacement Heifers", "Bovin laitier, pure race, génisse nécessaire à la relève"), "8328"))
        ' Deer codes run 8402–8422, and red deer continue straight on from 8423 to 8436. Deer,
        ' Hunt, Bucks at 8421 sits between yearling bucks at 8420 and yearling does at 8422
        ' because entries follow code order.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Breeding, Bucks", "Cerf, de reproduction, mâle"), "8402"))
        ' Deer does at 8404 follow bucks at 8402. Fawns then jump to 8410, leaving 8405–8409
        ' unused.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Breeding, Does", "Cerf, de reproduction, femelle"), "8404"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Fawn, Bucks", "Cerf, faon, mâle"), "8410"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Fawn, Does", "Cerf, faon, femelle"), "8412"))
        ' Feeder deer at 8416 and 8418 keep the buck-then-doe order with a step of 2. Semen at
        ' 8419 falls between them and the yearlings at 8420.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Feeder, Bucks", "Cerf, d’engraissement, mâle"), "8416"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Feeder, Does", "Cerf, d’engraissement, femelle"), "8418"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Semen", "Cerf, semence"), "8419"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Yearling, Bucks", "Cerf, d’un an environ, mâle"), "8420"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Hunt, Bucks", "Cerf, mâle (chasse)"), "8421"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Yearling, Does", "Cerf, d’un an environ, femelle"), "8422"))
        ' Red deer breeding bulls and cows use consecutive codes, 8423 and 8424, unlike the step
        ' of 2 used for deer breeding stock.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Red Deer, Breeding, Bulls", "Cerf élaphe, de reproduction, mâle"), "8423"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Red Deer, Breeding, Cows", "Cerf élaphe, de reproduction, femelle"), "8424"))
        ' Velvet-producing bulls at 8425 and the velvet product at 8432 are separate codes. The
        ' animal and its product are listed as distinct commodities.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Red Deer, Bulls, Producing Velvet", "Cerf élaphe, mâle, au bois recouvert de velours"), "8425"))
        ' Red deer calves are also consecutive, 8426 and 8427, so the velvet-producing bull code
        ' 8425 is the only code between breeding cows and calves.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Red Deer, Calves Bull", "Cerf élaphe, jeune mâle"), "8426"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Red Deer, Calves Heifer", "Cerf élaphe, jeune femelle"), "8427"))
        ' Only heifers have a red deer feeder entry, at 8430, and 8428 and 8429 are unused.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Red Deer, Feeder, Heifers", "Cerf élaphe, d’engraissement, femelle"), "8430"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Red Deer, Semen", "Cerf élaphe, semence"), "8431"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Red Deer, Velvet", "Cerf élaphe, velours"), "8432"))
        ' Red deer yearlings are consecutive, 8433 and 8434, with the male named as spikers. Hunt
        ' bulls at 8436 skip 8435 and end the red deer block.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Red Deer, Yearling, Heifers", "Cerf élaphe, d’un an environ, femelle"), "8433"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Red Deer, Yearling, Spikers", "Cerf élaphe, d’un an environ, mâle"), "8434"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Red Deer, Hunt, Bulls", "Cerf élaphe, chasse, mâles"), "8436"))
        ' Reindeer codes run 8502–8520. Trained reindeer at 8520 is the last reindeer entry and
        ' has no sex split.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Breeding, Bulls", "Caribou, de reproduction, mâle"), "8502"))
        ' The first four reindeer codes are the bison codes plus 600: 7902 to 8502, 7904 to 8504,
        ' 7908 to 8508 and 7910 to 8510.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Breeding, Cows", "Caribou, de reproduction, femelle"), "8504"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Calves, Bull", "Caribou, jeune mâle"), "8508"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Calves, Heifers", "Caribou, jeune, femelle"), "8510"))
        ' Reindeer feeder and yearling pairs step by 2 from 8512 to 8518, each male before female.
        ' Bison have no feeder entries, and their yearlings sit at 7928/7930.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Feeder, Bulls", "Caribou, d’engraissement, mâle"), "8512"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Feeder, Heifers", "Caribou, d’engraissement, femelle"), "8514"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Yearling, Bulls", "Caribou, d’un an environ, mâle"), "8516"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Yearling, Heifers", "Caribou, d’un an environ, femelle"), "8518"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Trained", "Caribou, bien dressé"), "8520"))
        ' For donkeys, the registered entry is the unregistered code plus 1: 8550 becomes 8551 and
        ' 8552 becomes 8553. Geldings at 8555 have no registered variant.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Jackass", "Âne, mâle"), "8550"))
        ' Registered jackasses at 8551 come directly after unregistered ones at 8550, so each
        ' registered variant is adjacent to its base entry in the list.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Jackass, Registered", "Âne, mâle, enregistré"), "8551"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Jennys", "Âne, femelle"), "8552"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Jennys, Registered", "Âne, femelle, enregistré"), "8553"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Geldings", "Âne, châtré"), "8555"))
        ' Mules use consecutive codes, 8556 and 8557, immediately after donkey geldings at 8555.
        ' 8554 is the only unused code in the donkey and mule range.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mule, Mollys", "Mule, femelle"), "8556"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mule, Johns", "Mule, mâle"), "8557"))
        ' Horses. Breeding mares at 8558 and plain mares at 8567 are separate codes, so both names
        ' must stay distinct.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Breeding, Mares", "Cheval, de reproduction"), "8558"))
        ' Breeding studs at 8560 are mares plus 2. Semen at 8561 falls between studs and colts
        ' because of its code.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Breeding, Studs", "Cheval, de reproduction, entier"), "8560"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Semen", "Cheval, semence"), "8561"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Colts", "Cheval, poulain"), "8562"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Mares", "Cheval, jument"), "8567"))
        ' Geldings at 8569 and slaughter horses at 8570 are consecutive. Pregnant mare urine
        ' follows at 8572, after 8571 is skipped.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Geldings", "Cheval, châtré"), "8569"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Slaughter", "Cheval, d’abattage"), "8570"))
        ' Pregnant mare urine, 8572, is a product code placed among the horse entries by its
        ' number.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pregnant Mare Urine Produced (PMU)", "Urine de jument gravide"), "8572"))
        ' Purebred horses, 8574–8582, include breeding stock, colts and slaughter, with no gelding
        ' or plain mare entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Horses, Breeding, Mares", "Cheval, pure race, de reproduction, jument"), "8574"))
        ' Purebred horse breeding stock and colts are the commercial codes plus 16 (8558 to 8574,
        ' 8560 to 8576, 8562 to 8578). Purebred slaughter at 8582 is commercial slaughter plus 12.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Horses, Breeding, Studs", "Cheval, pure race, de reproduction, entier"), "8576"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Horses, Colts", "Cheval, pure race, poulain"), "8578"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Horses, Slaughter", "Cheval, pure race, d’abattage"), "8582"))
        ' Fur-bearing species each start with a "for Pelts" entry, whose code is lower than that
        ' species' breeding stock: chinchilla 8600, fox 8627, mink 8652.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chinchillas for Pelts", "Chinchilla, élevé pour la fourrure"), "8600"))
        ' The fur and rabbit codes follow fixed offsets. Fox codes are the chinchilla codes plus
        ' 27 (8600 to 8627), and mink codes are the fox codes plus 25. The rabbit codes 8677, 8679
        ' and 8687 are the mink codes 8652, 8654 and 8662 plus 25.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chinchillas, Breeding, Females", "Chinchilla, de reproduction, femelle"), "8602"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chinchillas, Breeding, Males", "Chinchilla, de reproduction, mâle"), "8604"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Fox for Pelts", "Renard, élevé pour la fourrure"), "8627"))
        ' Breeding reynards at 8629 and vixens at 8631 are the pelts code plus 2 and plus 4, the
        ' same positions chinchilla breeding stock takes relative to 8600.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Fox, Breeding, Reynards", "Renard, de reproduction, mâle"), "8629"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Fox, Breeding, Vixens", "Renard, de reproduction, femelle"), "8631"))
        ' Pups at 8637 are 10 above fox for pelts. Chinchillas have no young-animal entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Fox, Pups", "Renard, renardeau"), "8637"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mink for Pelts", "Vison, élevé pour la fourrure"), "8652"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mink, Breeding, Females", "Vison, de reproduction, femelle"), "8654"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mink, Breeding, Males", "Vison, de reproduction, mâle"), "8656"))
        ' Mink kits at 8662 are 10 above mink for pelts, the same step as fox pups.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mink, Kits", "Vison, visonneau"), "8662"))
        ' Rabbit codes run 8677–8693. Breeding stock comes first, then kits, fryers and stewers.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, Breeding, Bucks", "Lapins – mâles – géniteurs"), "8677"))
        ' Rabbit does at 8679 are bucks plus 2. Kits then jump 8 to 8687, fryers are 4 above kits,
        ' and stewers are 2 above fryers.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, Breeding, Does", "Lapins – femelles – génitrices"), "8679"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, Kits", "Lapin, lapereau"), "8687"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, Fryers", "Lapin, frit"), "8691"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, Stewers", "Lapin, jarret"), "8693"))
        ' Hogs. Breeding stock and gilts come first, then feeder weight brackets, semen, purebred
        ' stock and finally the heaviest feeder bracket.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Breeding, Boars", "Verrats – boucherie"), "8752"))
        ' Breeding sows at 8754 are boars plus 2, and gilts take the very next code, 8755.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Breeding, Sows", "Truies – boucherie"), "8754"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Gilts", "Porc, cochette"), "8755"))
        ' Feeder hog brackets are whole-pound ranges with no gaps, each with a consecutive code
        ' from 8763 to 8770. An 18 lb pig is 8763, 19 lb is 8764, 36 lb is 8764, and 37 lb is
        ' 8765.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, Birth – 18 lb", "Porcs, naissance à 18 lb"), "8763"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 19 lb – 36 lb", "Porcs, 19 à 36 lb"), "8764"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 37 lb – 65 lb", "Porcs, 37 à 65 lb"), "8765"))
        ' The feeder bracket widths vary. Birth–18 lb and 19–36 lb are 18 lb each, 37–65 lb is 29
        ' lb and 66–100 lb is 35 lb. The next three ranges are 40 lb each, and 221–240 lb is only
        ' 20 lb.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 66 lb – 100 lb", "Porcs, 66 à 100 lb"), "8766"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 101 lb – 140 lb", "Porcs, 101 à 140 lb"), "8767"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 141 lb – 180 lb", "Porcs, 141 à 180 lb"), "8768"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 181 lb – 220 lb", "Porcs, 181 à 220 lb"), "8769"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 221 lb – 240 lb", "Porcs, 221 à 240 lb"), "8770"))
        ' Hog semen at 8771 comes right after the 221–240 lb bracket. The consecutive bracket
        ' codes therefore stop at 8770, and the heavier bracket takes a later code.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Semen", "Porc, semence"), "8771"))
        ' Purebred hog breeding stock is commercial plus 22 (8752 to 8774, 8754 to 8776), but
        ' purebred gilts at 8789 are commercial gilts plus 34.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Hogs, Breeding, Boars", "Porc, pure race, de reproduction, verrat"), "8774"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Hogs, Breeding, Sows", "Porc, pure race, de reproduction, truie"), "8776"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Hogs, Gilts", "Porc, pure race, cochette"), "8789"))
        ' The 241 lb and up feeder bracket has code 8791. It therefore comes after the purebred
        ' hogs, not next to the 221–240 lb bracket at 8770.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 241 lb – 260+ lb", "Porcs, 241 à 260+ lb"), "8791"))
        ' Wild boar, 8852–8862, is kept apart from hogs by its own code range.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild Boar, Breeding, Boars", "Sanglier, de reproduction, verrat"), "8852"))
        ' Each wild boar breeding code is the hog code plus 100, so 8752 becomes 8852 and 8754
        ' becomes 8854. Finishers come before growers because 8856 is below 8858.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild Boar, Breeding, Sows", "Sanglier, de reproduction, truie"), "8854"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild Boar, Finishers", "Sanglier, de finition"), "8856"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild Boar, Growers", "Sanglier, de croissance"), "8858"))
        ' Weanlings at 8862 come last by code, after 8859–8861 are skipped.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild Boar, Weanlings", "Sanglier, porcelet sevré"), "8862"))
        ' Goats, 8902–8922, with purebred goats after commercial goats.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Breeding, Bucks", "Chèvre, de reproduction, mâle"), "8902"))
        ' Goat does at 8904 follow bucks at 8902. The kid entries then jump to 8910.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Breeding, Does", "Chèvre, de reproduction, femelle"), "8904"))
        ' Kids over 66 lb take the lower code, 8910, and kids under 65 lb take the higher one,
        ' 8912, so these two lines run heaviest first.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Kids (>66 lbs)", "Chèvres, chevreaux (> 66 lb)"), "8910"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Kids (<65 lbs)", "Chèvres, chevreaux (< 65 lb)"), "8912"))
        ' Purebred goat breeding codes add 14 to the commercial ones (8902 to 8916, 8904 to 8918).
        ' Purebred kid codes add 10 (8910 to 8920, 8912 to 8922).
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred, Goats, Breeding, Bucks", "Chèvre, pure race, de reproduction, mâle"), "8916"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred, Goats, Breeding, Does", "Chèvre, pure race, de reproduction, femelle"), "8918"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Goats, Kids (>66 lbs)", "Chèvres de race, chevreaux (> 66 lb)"), "8920"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Goats, Kids (<65 lbs)", "Chèvres de race, chevreaux (< 65 lb)"), "8922"))
        ' Sheep, 8952–8972, with purebred sheep after commercial sheep. Wool at 8976 has the
        ' highest code in the list, so it stays last.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Breeding, Ewes", "Mouton, de reproduction, brebis"), "8952"))
        ' Every sheep code is the goat code in the same position plus 50; for example, 8902
        ' becomes 8952 and 8922 becomes 8972. Sheep therefore repeat the purebred offsets of 14
        ' for breeding stock and 10 for young stock. Sheep list ewes before rams, while goats list
        ' bucks first.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Breeding, Rams", "Mouton, de reproduction, bélier"), "8954"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Feeder, Lambs", "Mouton, d’engraissement, agneau"), "8960"))
        ' Slaughter lambs at 8962 are 2 above feeder lambs at 8960, matching the two goat kid
        ' entries at 8910 and 8912.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Lambs", "Mouton, agneau (d’abattage)"), "8962"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Sheep, Breeding, Ewes", "Mouton, pure race, de reproduction, brebis"), "8966"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Sheep, Breeding, Rams", "Mouton, pure race, de reproduction, bélier"), "8968"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Sheep, Feeder, Lambs", "Mouton, pure race, d’engraissement, agneau"), "8970"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Sheep, Lambs", "Mouton, pure race, agneau"), "8972"))
        ' Wool at 8976 is 4 above purebred lambs. It names a product rather than an animal and has
        ' no sex or purebred split.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wool", "Laine"), "8976"))
    End Sub
End Class
End Namespace
