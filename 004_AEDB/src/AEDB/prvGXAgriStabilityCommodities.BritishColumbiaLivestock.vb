' Fills a caller-supplied list with a fixed catalogue of livestock and animal-product commodities,
' creating one clsGXAgriStabilityCommodities per entry. Each entry is built from the constant 3, a
' bilingual label passed through utlCmn.Translate, and a four-digit code string. The single shared
' method keeps no state of its own: the caller owns the list, calls the method, and then reads the
' appended entries in the order they were added. Entries run in strictly ascending code order from
' "7502" to "8976", so the list comes out sorted by code with no later sort step.
Namespace AEDB
Partial Class prvGXAgriStabilityCommodities

    ''' <summary>
    ''' Appends to lst without clearing it, so any existing items stay in front. A second call with
    ''' the same list adds every entry again, leaving each code present twice. If lst is Nothing,
    ''' the first Add raises a NullReferenceException and nothing is added. The method's only effect
    ''' is on the passed list, which grows by 331 items per call.
    ''' </summary>
    Public Shared Sub LoadBritishColumbiaLivestock(lst As List(Of clsGXAgriStabilityCommodities))
        ' The first argument is 3 on every line of this method, so that value never distinguishes
        ' one entry here from another. The code is passed as a String, not a number. Because every
        ' code has four digits, text order and numeric order agree: "7930" sorts before "8000"
        ' either way, since '7' precedes '8'.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Breeding, Hembras", "Alpaga, de reproduction, femelle"), "7502"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Breeding, Machos", "Alpaga, de reproduction, mâle"), "7504"))
        ' The young alpaca classes take 7506 and 7508, the next even numbers after the breeding
        ' pair at 7502 and 7504. Codes in this block step by two. Odd codes such as 7603 or 7663
        ' appear further down, where an entry sits between two even neighbours.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Cria, Hembras", "Alpaga, jeune reproductrice"), "7506"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Cria, Machos", "Alpaga, jeune reproducteur"), "7508"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Fibre", "Alpacas, fibres"), "7516"))
        ' The llama entries mirror the alpaca block one for one, with codes exactly 50 higher:
        ' 7502 becomes 7552, 7508 becomes 7558, and fibre moves from 7516 to 7566. Nothing
        ' enforces this pattern, because the codes are plain literals, so editing one block does
        ' not change the other.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Breeding, Females", "Lama, de reproduction, femelle"), "7552"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Breeding, Males", "Lama, de reproduction, mâle"), "7554"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Cria, Females", "Lama, jeune reproductrice"), "7556"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Cria, Males", "Lama, jeune reproducteur"), "7558"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Fibre", "Lamas, fibres"), "7566"))
        ' Bee products and colonies occupy 7600 to 7616. A new entry here must take a code between
        ' its neighbours to keep the list ascending; for example, anything from 7611 to 7615 fits
        ' between package bees at 7610 and leaf cutter bees at 7616.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beeswax", "Cire d’abeille"), "7600"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bees, Pollen", "Abeilles, pollen"), "7603"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Honey", "Miel"), "7604"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Honey Bees", "Abeille mellifère"), "7606"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Honey Bees, Nuclear Colony", "Abeille mellifère, colonie fondatrice"), "7608"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Honey Bees, Package", "Abeille mellifère, colonie de départ"), "7610"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Leaf Cutter Bees", "Abeille coupe-feuille"), "7616"))
        ' Chicken and egg entries begin at 7654. Each description goes through Translate once,
        ' when its object is built, and nothing here re-reads it. A list filled earlier therefore
        ' keeps whatever wording it received at that time.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Layers, Broiler Eggs for Hatching", "Poulet, pondeuse, oeuf à couver – poulet de type à griller"), "7654"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Layers, Eggs for Consumption", "Poulet, pondeuse, oeuf destiné à la consommation"), "7656"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Pullets", "Poulet, poulette"), "7658"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Roosters", "Poulet, coq"), "7660"))
        ' The generic egg entries (7663, 7664, 7665) sit inside the chicken block because their
        ' codes fall there, not because of their wording. Position in this list always follows the
        ' code, never the label.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Eggs for Hatching", "Oeuf d’incubation"), "7663"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Eggs for Consumption", "Oeufs de consommation"), "7664"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Eggs for Consumption, Organic", "Oeufs de consommation, biologiques"), "7665"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Chicks", "Poulet, poussin"), "7667"))
        ' The purebred chicken entries repeat the four commercial chicken labels above, with codes
        ' 16 higher: 7654 becomes 7670, 7656 becomes 7672, 7658 becomes 7674 and 7660 becomes
        ' 7676.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Chickens, Layers, Broiler Eggs for Hatching", "Poulet, pure race, pondeuse, oeuf à couver – poulet de type à griller"), "7670"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Chickens, Layers, Eggs for Consumption", "Poulet, pure race, pondeuse, oeuf destiné à la consommation"), "7672"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred, Chickens, Pullets", "Poulet, pure race, poulette"), "7674"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred, Chickens, Roosters", "Poulet, pure race, coq"), "7676"))
        ' The two hatched-chick entries use the consecutive codes 7677 and 7678. No number is free
        ' between them, or between 7678 and the weight classes starting at 7680 other than 7679.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Broilers, Chicks Hatched", "Poulet, à griller, poussin né"), "7677"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Layers, Chicks Hatched", "Poulet, pondeuse, poussin né"), "7678"))
        ' Three weight classes split chickens at 1.4 kg and 2.7 kg, using the consecutive codes
        ' 7680, 7681 and 7682. By the English labels, a 1.4 kg bird belongs to 7680, a 2.0 kg bird
        ' to 7681, and anything above 2.7 kg to 7682. The method does no weighing itself; it only
        ' supplies the three choices.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens (up to 1.4 kg)", "Poulet, (jusqu'à 1,4 kg)"), "7680"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens (over 1.4 kg up to 2.7 kg)", "Poulet, (plus de 1,4 kg jusqu'à 2,7 kg)"), "7681"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens (over 2.7 kg)", "Poulet, (2,7 kg et plus)"), "7682"))
        ' Duck codes jump from 7682 to 7702. Within the block the codes are 7702, 7706, 7708, 7712
        ' and 7714, so some gaps are four wide rather than two.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Broilers", "Canard, à griller"), "7702"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Drakes", "Canard, mâle"), "7706"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Ducklings", "Canard, caneton"), "7708"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Eggs", "Oeufs de canard"), "7712"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Hens", "Canard, femelle"), "7714"))
        ' Emu entries use only odd codes from 7727 to 7741, with nothing between 7729 and 7737. A
        ' lookup for a code such as 7731 finds no match among the entries this method adds.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Boomers", "Émeu, mâle"), "7727"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Chicks", "Émeu, poussin"), "7729"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Eggs", "Émeu, oeuf"), "7737"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Flyers", "Émeu, femelle"), "7739"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Slaughter", "Émeu, d’abattage"), "7741"))
        ' Geese use even codes from 7752. Eggs at 7758 come before the female, gander and gosling
        ' entries purely because of the code.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Broilers", "Oie, à griller"), "7752"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Eggs", "Oie, oeufs"), "7758"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Female", "Oie, femelle"), "7760"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Ganders", "Oie, jars"), "7762"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Goslings", "Oie, poussin"), "7764"))
        ' Ostrich codes follow a layout that the rhea block repeats exactly 50 higher. Chicks come
        ' first, eggs are six higher, and hens, roosters and slaughter follow two apart each. For
        ' example, ostrich slaughter is 7789 and rhea slaughter is 7839.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Chicks", "Autruche, poussin"), "7777"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Eggs", "Autruche, oeuf"), "7783"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Hens", "Autruche, femelle"), "7785"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Roosters", "Autruche, mâle"), "7787"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Slaughter", "Autruche, d’abattage"), "7789"))
        ' Partridge entries mix odd and even codes from 7793 to 7800. Roosters at 7796 and
        ' hatching eggs at 7798 fall between pullets and hens, so those numbers set the label
        ' order inside the block.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Partridge, Broilers", "Perdrix, à griller"), "7793"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Partridge, Pullets", "Perdrix, poulette"), "7795"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Partridge, Roosters", "Perdrix, mâle"), "7796"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Partridge, Eggs for Hatching", "Perdrix, oeufs d’incubation"), "7798"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Partridge, Hens", "Perdrix, femelle"), "7800"))
        ' Pheasant codes are one apart from 7810 to 7814, so the ring-neck and white broiler
        ' entries interleave with the hen and rooster entries. No number in that run is free for
        ' another pheasant entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, Chicks", "Faisan, poussin"), "7804"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, Eggs", "Faisan, oeuf"), "7810"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, Ring Neck, Broilers", "Faisan de Colchide, à griller"), "7811"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, Hens", "Faisan, femelle"), "7812"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, White, Broilers", "Faisan Blanc à griller"), "7813"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, Rooster", "Faisan, mâle"), "7814"))
        ' Pigeon entries use 7818, 7820 and 7825, leaving 7821 to 7824 and 7826 unused before the
        ' rhea chicks at 7827.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pigeon, Squab Roasters", "Pigeon, pigeonneau"), "7818"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pigeon, Pullets", "Pigeon, poulette"), "7820"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pigeon, Breeding pair", "Pigeon, paire de reproduction"), "7825"))
        ' The rhea block keeps the ostrich spacing: eggs six above chicks, then adult classes and
        ' slaughter two apart.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rheas, Chicks", "Nandous – jeunes"), "7827"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rheas, Eggs", "Nandou, oeuf"), "7833"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rheas, Hens", "Nandou, femelle"), "7835"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rheas, Roosters", "Nandou, mâle"), "7837"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rheas, Slaughter", "Nandou, d’abattage"), "7839"))
        ' Only four Silkies entries appear here, 7842 to 7847. The hen and chick entries for the
        ' same bird sit at 7899 and 7900, separated by the turkey, Taiwanese chicken and quail
        ' blocks, because placement follows code order.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Broilers", "Nègre-soie, à griller"), "7842"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Pullets", "Nègre-soie, poulette"), "7844"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Roosters", "Nègre-soie, mâle"), "7845"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Eggs for Hatching", "Nègre-soie, oeufs d’incubation"), "7847"))
        ' Purebred turkey entries (7852 to 7860) come before the commercial turkey classes. This
        ' is the reverse of the chicken block, where the purebred entries follow the commercial
        ' ones; the code decides in both cases.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Turkeys, Chicks", "Dinde, pure race, poussin"), "7852"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Turkeys, Eggs", "Dinde, pure race, oeuf"), "7856"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Turkeys, Hens", "Dinde, pure race, femelle"), "7858"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Turkeys, Toms", "Dinde, pure race, dindon"), "7860"))
        ' Five turkey weight classes use the odd codes 7861 to 7869, with cut points at 6.2, 8.5,
        ' 10.8 and 13.3 kg. Reading the English labels, a 9.0 kg bird falls in the third class
        ' (over 8.5 up to 10.8), code 7865. A bird of exactly 13.3 kg falls in the fourth, 7867.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys (up to 6.2 kg)", "Dinde, (jusqu'à 6,2 kg)"), "7861"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys (over 6.2 kg up to 8.5 kg)", "Dinde, (plus de 6,2 kg jusqu'à 8,5 kg)"), "7863"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys (over 8.5 kg up to 10.8 kg)", "Dinde, (plus de 8,5 kg jusqu'à 10,8 kg)"), "7865"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys (over 10.8 kg up to 13.3 kg)", "Dinde, (plus de 10,8 kg jusqu'à 13,3 kg)"), "7867"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys (over 13.3 kg)", "Dinde, (13,3 kg et plus)"), "7869"))
        ' The even codes from 7870 interleave with the odd weight codes above, so turkey entries
        ' fill ten of the sixteen numbers from 7861 to 7876. The unused ones are 7862, 7864, 7866,
        ' 7868, 7874 and 7875.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Eggs", "Oeufs de dinde"), "7870"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Poults, Breeding", "Dinde, Poults, à reproduction"), "7871"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Hens", "Dinde, mi-lourde"), "7872"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Poults, Broilers", "Dindes, dindonneaux, à griller"), "7873"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Toms", "Dinde, lourde"), "7876"))
        ' The Taiwanese chicken entries start at 7877, straight after turkey toms at 7876, with no
        ' gap between the blocks.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Hens", "Poulet, de Taïwan, femelle"), "7877"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Broilers", "Poulet, de Taïwan, à griller"), "7880"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Pullets", "Poulet, de Taïwan, poulette"), "7882"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Roosters", "Poulet, de Taïwan, mâle"), "7883"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Eggs for Hatching", "Poulet de Taïwan, oeufs d’incubation"), "7885"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Chicks", "Poulet, de Taïwan, poussin"), "7887"))
        ' The quail entries follow the Taiwanese chicks at 7887 without a gap. The next free run
        ' before the remaining Silkies entries is 7894 to 7898.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Quail, Broilers", "Caille, à griller"), "7888"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Quail, Pullets", "Caille, poulette"), "7890"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Quail, Roosters", "Caille, mâle"), "7891"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Quail, Eggs for Hatching", "Caille, oeufs d’incubation"), "7893"))
        ' By label, these two Silkies entries belong with the block at 7842 to 7847, but their
        ' codes place them here. A caller that wants entries grouped by animal must group them
        ' itself, since this list keeps code order.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Hens", "Nègre-soie, femelle"), "7899"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Chicks", "Nègre-soie, poussin"), "7900"))
        ' Bison entries run from 7902 to 7930. There is nothing between the calves at 7910 and the
        ' two-year-old classes at 7924.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Breeding, Bulls", "Bison, de reproduction, mâle"), "7902"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Breeding, Cows", "Bison, de reproduction, femelle"), "7904"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Calves, Bull", "Bisons mâles – veaux"), "7908"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Calves, Heifer", "Veaux de bison, génisses"), "7910"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Two Year Old, Bulls", "Bison, de deux ans, mâle"), "7924"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Two Year Old, Heifers", "Bison, de deux ans, femelle"), "7926"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Yearling, Bulls", "Bison, d’un an environ, mâle"), "7928"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Yearling, Heifers", "Bison, d’un an environ, femelle"), "7930"))
        ' Beef cattle open the 8000 range. Breeding stock takes 8000 and 8002, and calves from
        ' birth to 300 lb take 8007. The feeder classes below begin at 301 lb, so for both heifers
        ' and steers the labels cover every whole-pound weight from birth upward without overlap.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Breeding, Bulls", "Bovin, taureau de reproduction"), "8000"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Breeding, Cows", "Bovin, vache de reproduction"), "8002"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Calves, Birth – 300 lb", "Veaux à viande, naissance, 300 lb"), "8007"))
        ' Feeder classes come in pairs, heifer first on an even code and steer two higher; for
        ' example, the 1001 – 1100 lb band gives heifer 8014 and steer 8016. The pairs follow code
        ' order, not weight order. The 1001 lb and heavier bands (8014 to 8030) come before the
        ' 301 – 400 lb band at 8032, so a display sorted by weight needs its own sort.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 1001 – 1100 lb", "Bovin, d’engraissement, 1001 à 1100 lb, génisse"), "8014"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 1001 – 1100 lb", "Bovin, d’engraissement, 1001 à 1100 lb, bouvillon"), "8016"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 1101 – 1200 lb", "Bovin, d’engraissement, 1101 à 1200 lb, génisse"), "8018"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 1101 – 1200 lb", "Bovin, d’engraissement, 1101 à 1200 lb, bouvillon"), "8020"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 1201 – 1300 lb", "Bovin, d’engraissement, 1201 à 1300 lb, génisse"), "8022"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 1201 – 1300 lb", "Bovin, d’engraissement, 1201 à 1300 lb, bouvillon"), "8024"))
        ' The top bands differ by sex. Steers have a separate 1301 – 1400 lb class (8026) and an
        ' open 1401 + class (8030), while heifers stop at an open 1301 + class (8028). By these
        ' labels a 1350 lb steer falls in 8026 and a 1350 lb heifer in 8028, which is why this
        ' stretch breaks the heifer-then-steer pairing.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 1301 – 1400 lb", "Bovin, d’engraissement, 1301 à 1400 lb, bouvillon"), "8026"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 1301 + lb", "Bovin, d’engraissement, 1301 lb et plus, génisse"), "8028"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 1401 + lb", "Bovin, d’engraissement, 1401 lb et plus, bouvillon"), "8030"))
        ' The lighter feeder bands resume the heifer/steer pairing in 100 lb steps from 301 lb,
        ' with codes rising by four per band. The 301 – 400 lb band is 8032/8034, the 401 – 500 lb
        ' band is 8036/8038, and so on up to 901 – 1000 lb at 8056/8058.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 301 – 400 lb", "Bovin, d’engraissement, 301 à 400 lb, génisse"), "8032"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 301 – 400 lb", "Bovin, d’engraissement, 301 à 400 lb, bouvillon"), "8034"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 401 – 500 lb", "Bovin, d’engraissement, 401 à 500 lb, génisse"), "8036"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 401 – 500 lb", "Bovin, d’engraissement, 401 à 500 lb, bouvillon"), "8038"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 501 – 600 lb", "Bovin, d’engraissement, 501 à 600 lb, génisse"), "8040"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 501 – 600 lb", "Bovin, d’engraissement, 501 à 600 lb, bouvillon"), "8042"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 601 – 700 lb", "Bovin, d’engraissement, 601 à 700 lb, génisse"), "8044"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 601 – 700 lb", "Bovin, d’engraissement, 601 à 700 lb, bouvillon"), "8046"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 701 – 800 lb", "Bovin, d’engraissement, 701 à 800 lb, génisse"), "8048"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 701 – 800 lb", "Bovin, d’engraissement, 701 à 800 lb, bouvillon"), "8050"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 801 – 900 lb", "Bovin, d’engraissement, 801 à 900 lb, génisse"), "8052"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 801 – 900 lb", "Bovin, d’engraissement, 801 à 900 lb, bouvillon"), "8054"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 901 – 1000 lb", "Bovin, d’engraissement, 901 à 1000 lb, génisse"), "8056"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 901 – 1000 lb", "Bovin, d’engraissement, 901 à 1000 lb, bouvillon"), "8058"))
        ' Feeder cows and bred replacement heifers take 8060 and 8062, after all the weight
        ' classes, and cattle semen follows at 8063.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Feeder, Cows", "Bovin, d’engraissement, vache"), "8060"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Replacement Heifers (Bred animals)", "Bovin, génisse nécessaire à la relève"), "8062"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Semen", "Bovin, Semence"), "8063"))
        ' Purebred beef repeats the commercial breeding and calf entries at codes 70 higher: bulls
        ' move from 8000 to 8070, cows from 8002 to 8072 and calves from 8007 to 8077. The embryo
        ' entry at 8071 has no commercial counterpart in this list.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Breeding, Bulls", "Bovin, pure race, de reproduction, taureau"), "8070"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Embryo", "Bovin de race, embryon"), "8071"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Breeding, Cows", "Bovin, pure race, de reproduction, vache"), "8072"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Calves, Birth – 300 lb", "Bovin, pure race, d’engraissement, naissance – 300 lb, veaux"), "8077"))
        ' The purebred weight classes sit 66 above the commercial ones rather than 70. For
        ' example, 1001 – 1100 lb heifers move from 8014 to 8080, and the open 1401 + class moves
        ' from 8030 to 8096. Here the male classes are labelled Bulls where the commercial block
        ' says Steer.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1001 – 1100 lb, Heifers", "Bovin, pure race, d’engraissement, 1001 à 1100 lb, génisse"), "8080"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1001 – 1100 lb, Bulls", "Bovin, pure race, d’engraissement, 1001 à 1100 lb, bouvillon"), "8082"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1101 – 1200 lb, Heifers", "Bovin, pure race, d’engraissement, 1101 à 1200 lb, génisse"), "8084"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1101 – 1200 lb, Bulls", "Bovin, pure race, d’engraissement, 1101 à 1200 lb, bouvillon"), "8086"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1201 – 1300 lb, Heifers", "Bovin, pure race, d’engraissement, 1201 à 1300 lb, génisse"), "8088"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1201 – 1300 lb, Bulls", "Bovin, pure race, d’engraissement, 1201 à 1300 lb, bouvillon"), "8090"))
        ' As in the commercial block, the bands from 1301 lb up split by sex: bulls at 8092 (1301
        ' – 1400) and 8096 (1401 +), heifers only at 8094 (1301 +).
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1301 – 1400 lb, Bulls", "Bovin, pure race, d’engraissement, 1301 à 1400 lb, bouvillon"), "8092"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1301 lb +, Heifers", "Bovin, pure race, d’engraissement, 1301 lb et plus, génisse"), "8094"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1401 lbs +, Bulls", "Bovin, pure race, d’engraissement, 1401 lb et plus, bouvillon"), "8096"))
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
        ' Purebred beef has two separate heifer entries here, bred at 8127 and replacement at
        ' 8128, while the commercial block has a single replacement entry at 8062. The two blocks
        ' therefore stop lining up one to one at this point.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Heifers, Bred", "Bovin, pure race, génisse pleine"), "8127"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Replacement Heifers", "Bovin, pure race, génisse nécessaire à la relève"), "8128"))
        ' The leased breeding-female entry at 8134 is the last code below the dairy range, which
        ' starts at 8200.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Breeding Females, Leased (not owned)", "Femelles de reproduction, louées (non achetées)"), "8134"))
        ' The dairy quota entries for butterfat and milk come first in the dairy range, ahead of
        ' the animal classes, because their codes are lower.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy Quota, Butterfat", "Quota laitier, matière grasse du lait"), "8200"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy Quota, Milk", "Quota laitier, lait"), "8202"))
        ' Dairy breeding stock takes 8204 and 8206, and calves take 8210 and 8212. The calves
        ' follow the same heifer-then-steer order as the feeder bands below.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Breeding, Bulls", "Bovin laitier, taureau"), "8204"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Breeding, Cows", "Bovin laitier, vache"), "8206"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Calves, Heifer", "Veaux – femelles de race laitière"), "8210"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Calves, Steer", "Veaux – mâles de race laitière"), "8212"))
        ' The dairy feeder bands repeat the beef feeder layout at codes exactly 204 higher. For
        ' example, 1001 – 1100 lb heifers move from 8014 to 8218, and 901 – 1000 lb steers from
        ' 8058 to 8262. The heavy bands are listed before the light ones here as well.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1001 – 1100 lb, Heifers", "Bovin laitier, d’engraissement, 1001 à 1100 lb, génisse"), "8218"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1001 – 1100 lb, Steers", "Bovin laitier, d’engraissement, 1001 à 1100 lb, bouvillon"), "8220"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1101 – 1200 lb, Heifers", "Bovin laitier, d’engraissement, 1101 à 1200 lb, génisse"), "8222"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1101 – 1200 lb, Steers", "Bovin laitier, d’engraissement, 1101 à 1200 lb, bouvillon"), "8224"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1201 – 1300 lb, Heifers", "Bovin laitier, d’engraissement, 1201 à 1300 lb, génisse"), "8226"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1201 – 1300 lb, Steers", "Bovin laitier, d’engraissement, 1201 à 1300 lb, bouvillon"), "8228"))
        ' The dairy top bands keep the same split by sex: steers at 8230 (1301 – 1400) and 8234
        ' (1401 +), heifers at 8232 (1301 +).
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1301 – 1400 lb, Steers", "Bovin laitier, d’engraissement, 1301 à 1400 lb, bouvillon"), "8230"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1301 lb +, Heifers", "Bovin laitier, d’engraissement, 1301 lb et plus, génisse"), "8232"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1401 lb +, Steers", "Bovin laitier, d’engraissement, 1401 lb et plus, bouvillon"), "8234"))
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
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 901 – 1000 lb, Heifers", "Bovin laitier, d’engraissement, 901 à 1 000 lb, génisse"), "8260"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 901 – 1000 lb, Steers", "Bovin laitier, d’engraissement, 901 à 1 000 lb, bouvillon"), "8262"))
        ' Commercial dairy has a single replacement-heifer entry at 8266. Codes 8263 to 8265 are
        ' unused between it and the 901 – 1000 lb steers at 8262.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Replacement Heifers", "Bovin laitier, génisse nécessaire à la relève"), "8266"))
        ' Purebred dairy spans 8272 to 8328. Its weight classes sit exactly 64 above the
        ' commercial dairy ones; for example, 1001 – 1100 lb heifers move from 8218 to 8282, and
        ' 901 – 1000 lb bulls from 8262 to 8326.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Breeding, Bulls", "Bovin laitier, pure race, de reproduction, taureau"), "8272"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Breeding, Cows", "Bovin laitier, pure race, de reproduction, vache"), "8274"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Calves, Heifer", "Bovin laitier, pure race, veau, génisse"), "8278"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Calves, Steers", "Bovin laitier, pure race, veau, bouvillon"), "8280"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1001 – 1100 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 1001 à 1100 lb, génisse"), "8282"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1001 – 1100 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 1001 à 1100 lb, bouvillon"), "8284"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1101 – 1200 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 1101 à 1200 lb, génisse"), "8286"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1101 – 1200 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 1101 à 1200 lb, bouvillon"), "8288"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1201 – 1300 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 1201 à 1300 lb, génisse"), "8290"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1201 – 1300 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 1201 à 1300 lb, bouvillon"), "8292"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1301 – 1400 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 1301 à 1400 lb, bouvillon"), "8294"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1301 lb +, Heifers", "Bovin laitier, pure race, d’engraissement, 1301 lb et plus, génisse"), "8296"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, 1401 lb +, Bulls", "Bovin laitier, pure race, d’engraissement, 1401 lb et plus, bouvillon"), "8298"))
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
        ' The bred and replacement purebred dairy heifers at 8327 and 8328 mirror the purebred
        ' beef pair at 8127 and 8128, exactly 200 lower.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Heifers, Bred", "Bovin laitier, pure race, génisse pleine"), "8327"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Replacement Heifers", "Bovin laitier, pure race, génisse nécessaire à la relève"), "8328"))
        ' Deer take even codes from 8402 to 8422 for the age and sex classes. The odd codes 8419
        ' and 8421 are used for semen and hunt bucks, which is why Semen sits between feeder does
        ' and yearling bucks.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Breeding, Bucks", "Cerf, de reproduction, mâle"), "8402"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Breeding, Does", "Cerf, de reproduction, femelle"), "8404"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Fawn, Bucks", "Cerf, faon, mâle"), "8410"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Fawn, Does", "Cerf, faon, femelle"), "8412"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Feeder, Bucks", "Cerf, d’engraissement, mâle"), "8416"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Feeder, Does", "Cerf, d’engraissement, femelle"), "8418"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Semen", "Cerf, semence"), "8419"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Yearling, Bucks", "Cerf, d’un an environ, mâle"), "8420"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Hunt, Bucks", "Cerf, mâle (chasse)"), "8421"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Yearling, Does", "Cerf, d’un an environ, femelle"), "8422"))
        ' Elk breeding bulls and cows sit 50 above their deer counterparts (8402 becomes 8452,
        ' 8404 becomes 8454). Hunt bulls take the odd code 8453, and velvet-related entries take
        ' 8456 and 8470.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Breeding, Bulls", "Wapiti, de reproduction, mâle"), "8452"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Hunt, Bulls", "Wapiti, chasse, mâles"), "8453"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Breeding, Cows", "Wapiti, de reproduction, femelle"), "8454"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Bulls Producing Velvet", "Wapiti, mâle, au bois recouvert de velours"), "8456"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Calves, Bull", "Wapitis, faons mâles"), "8460"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Calves, Heifer", "Wapitis, faons femelles"), "8462"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Semen", "Wapiti, semence"), "8469"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Velvet", "Wapiti, velours"), "8470"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Yearling, Heifers", "Wapiti, d’un an environ, femelle"), "8474"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Yearling, Spikers", "Wapiti, d’un an environ, mâle"), "8476"))
        ' Reindeer entries step by two from 8502 to 8518 through the breeding, calf, feeder and
        ' yearling classes, each as a bull/heifer pair. The trained-animal entry at 8520 ends the
        ' block.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Breeding, Bulls", "Caribou, de reproduction, mâle"), "8502"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Breeding, Cows", "Caribou, de reproduction, femelle"), "8504"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Calves, Bull", "Caribou, jeune mâle"), "8508"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Calves, Heifers", "Caribou, jeune, femelle"), "8510"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Feeder, Bulls", "Caribou, d’engraissement, mâle"), "8512"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Feeder, Heifers", "Caribou, d’engraissement, femelle"), "8514"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Yearling, Bulls", "Caribou, d’un an environ, mâle"), "8516"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Yearling, Heifers", "Caribou, d’un an environ, femelle"), "8518"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Trained", "Caribou, bien dressé"), "8520"))
        ' Donkey, mule and horse entries share the run from 8550 to 8582. Each registered donkey
        ' class takes the number right after its unregistered class (8550 then 8551, 8552 then
        ' 8553), leaving no free number inside either pair.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Jackass", "Âne, mâle"), "8550"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Jackass, Registered", "Âne, mâle, enregistré"), "8551"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Jennys", "Âne, femelle"), "8552"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Jennys, Registered", "Âne, femelle, enregistré"), "8553"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Geldings", "Âne, châtré"), "8555"))
        ' The two mule entries, 8556 and 8557, fill the gap between donkey geldings at 8555 and
        ' horse breeding mares at 8558 exactly.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mule, Mollys", "Mule, femelle"), "8556"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mule, Johns", "Mule, mâle"), "8557"))
        ' Horse entries interleave odd codes: semen at 8561 sits between studs and colts, and
        ' mares, geldings and slaughter take 8567, 8569 and 8570.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Breeding, Mares", "Cheval, de reproduction"), "8558"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Breeding, Studs", "Cheval, de reproduction, entier"), "8560"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Semen", "Cheval, semence"), "8561"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Colts", "Cheval, poulain"), "8562"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Mares", "Cheval, jument"), "8567"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Geldings", "Cheval, châtré"), "8569"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Slaughter", "Cheval, d’abattage"), "8570"))
        ' The urine product at 8572 sits between the commercial and purebred horse entries only
        ' because of its code.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pregnant Mare Urine Produced (PMU)", "Urine de jument gravide"), "8572"))
        ' The purebred horse entries take 8574, 8576, 8578 and 8582, leaving 8579 to 8581 unused
        ' between colts and slaughter. There is no purebred gelding entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Horses, Breeding, Mares", "Cheval, pure race, de reproduction, jument"), "8574"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Horses, Breeding, Studs", "Cheval, pure race, de reproduction, entier"), "8576"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Horses, Colts", "Cheval, pure race, poulain"), "8578"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Horses, Slaughter", "Cheval, pure race, d’abattage"), "8582"))
        ' Fur-bearing animals run from 8600 to 8662. Chinchilla, fox and mink each list a pelt
        ' entry first, then breeding stock, then young where the list has them; chinchilla has no
        ' young entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chinchillas for Pelts", "Chinchilla, élevé pour la fourrure"), "8600"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chinchillas, Breeding, Females", "Chinchilla, de reproduction, femelle"), "8602"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chinchillas, Breeding, Males", "Chinchilla, de reproduction, mâle"), "8604"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Fox for Pelts", "Renard, élevé pour la fourrure"), "8627"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Fox, Breeding, Reynards", "Renard, de reproduction, mâle"), "8629"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Fox, Breeding, Vixens", "Renard, de reproduction, femelle"), "8631"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Fox, Pups", "Renard, renardeau"), "8637"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mink for Pelts", "Vison, élevé pour la fourrure"), "8652"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mink, Breeding, Females", "Vison, de reproduction, femelle"), "8654"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mink, Breeding, Males", "Vison, de reproduction, mâle"), "8656"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mink, Kits", "Vison, visonneau"), "8662"))
        ' Rabbit entries use only odd codes, 8677 to 8693, and list two further classes after the
        ' kits.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, Breeding, Bucks", "Lapins – mâles – géniteurs"), "8677"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, Breeding, Does", "Lapins – femelles – génitrices"), "8679"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, Kits", "Lapin, lapereau"), "8687"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, Fryers", "Lapin, frit"), "8691"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, Stewers", "Lapin, jarret"), "8693"))
        ' Hog entries run from 8752 to 8791. Breeding boars and sows come first, gilts take 8755
        ' directly after the sows, and the feeder weight classes begin at 8763.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Breeding, Boars", "Verrats – boucherie"), "8752"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Breeding, Sows", "Truies – boucherie"), "8754"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Gilts", "Porc, cochette"), "8755"))
        ' The feeder hog classes are contiguous in whole pounds and use consecutive codes: birth –
        ' 18 lb is 8763, 19 – 36 lb is 8764, and so on to 221 – 240 lb at 8770. By these labels a
        ' 100 lb hog falls in 8766 and a 101 lb hog in 8767.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, Birth – 18 lb", "Porcs, naissance à 18 lb"), "8763"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 19 lb – 36 lb", "Porcs, 19 à 36 lb"), "8764"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 37 lb – 65 lb", "Porcs, 37 à 65 lb"), "8765"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 66 lb – 100 lb", "Porcs, 66 à 100 lb"), "8766"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 101 lb – 140 lb", "Porcs, 101 à 140 lb"), "8767"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 141 lb – 180 lb", "Porcs, 141 à 180 lb"), "8768"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 181 lb – 220 lb", "Porcs, 181 à 220 lb"), "8769"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 221 lb – 240 lb", "Porcs, 221 à 240 lb"), "8770"))
        ' Semen at 8771 and the purebred entries at 8774, 8776 and 8789 separate the heaviest
        ' feeder class from the other weight classes in the list.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Semen", "Porc, semence"), "8771"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Hogs, Breeding, Boars", "Porc, pure race, de reproduction, verrat"), "8774"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Hogs, Breeding, Sows", "Porc, pure race, de reproduction, truie"), "8776"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Hogs, Gilts", "Porc, pure race, cochette"), "8789"))
        ' By its label, this class continues the weight sequence that ended at 8770, but its code
        ' 8791 is above the purebred gilts at 8789. It therefore appears last among the hog
        ' entries.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 241 lb – 260+ lb", "Porcs, 241 à 260+ lb"), "8791"))
        ' Wild boar entries run from 8852 to 8862, with 8860 unused between growers and weanlings.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild Boar, Breeding, Boars", "Sanglier, de reproduction, verrat"), "8852"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild Boar, Breeding, Sows", "Sanglier, de reproduction, truie"), "8854"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild Boar, Finishers", "Sanglier, de finition"), "8856"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild Boar, Growers", "Sanglier, de croissance"), "8858"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild Boar, Weanlings", "Sanglier, porcelet sevré"), "8862"))
        ' Goat entries pair commercial codes 8902 to 8912 with purebred codes 8916 to 8922.
        ' Purebred breeding stock is 14 higher (8902 becomes 8916, 8904 becomes 8918), and
        ' purebred kids are 10 higher (8910 becomes 8920, 8912 becomes 8922).
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Breeding, Bucks", "Chèvre, de reproduction, mâle"), "8902"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Breeding, Does", "Chèvre, de reproduction, femelle"), "8904"))
        ' The heavier kid class takes the lower code (8910) and the lighter one the higher code
        ' (8912). This reverses the light-to-heavy code order used for the hog feeder bands.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Kids (>66 lbs)", "Chèvres, chevreaux (> 66 lb)"), "8910"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Kids (<65 lbs)", "Chèvres, chevreaux (< 65 lb)"), "8912"))
        ' The purebred goat entries here and the purebred kid entries below keep the commercial
        ' order exactly, so each purebred code can be found from its commercial partner with the
        ' offsets above.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred, Goats, Breeding, Bucks", "Chèvre, pure race, de reproduction, mâle"), "8916"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred, Goats, Breeding, Does", "Chèvre, pure race, de reproduction, femelle"), "8918"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Goats, Kids (>66 lbs)", "Chèvres de race, chevreaux (> 66 lb)"), "8920"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Goats, Kids (<65 lbs)", "Chèvres de race, chevreaux (< 65 lb)"), "8922"))
        ' Sheep use the same offsets as goats. Each purebred code is 14 higher for breeding stock
        ' (ewes 8952 becomes 8966, rams 8954 becomes 8968) and 10 higher for lambs (feeder lambs
        ' 8960 becomes 8970, lambs 8962 becomes 8972).
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Breeding, Ewes", "Mouton, de reproduction, brebis"), "8952"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Breeding, Rams", "Mouton, de reproduction, bélier"), "8954"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Feeder, Lambs", "Mouton, d’engraissement, agneau"), "8960"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Lambs", "Mouton, agneau (d’abattage)"), "8962"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Sheep, Breeding, Ewes", "Mouton, pure race, de reproduction, brebis"), "8966"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Sheep, Breeding, Rams", "Mouton, pure race, de reproduction, bélier"), "8968"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Sheep, Feeder, Lambs", "Mouton, pure race, d’engraissement, agneau"), "8970"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Sheep, Lambs", "Mouton, pure race, agneau"), "8972"))
        ' Wool at 8976 is the last and highest code in the catalogue. A caller needing the upper
        ' bound can take the final element, and any new entry with a higher code belongs after
        ' this line to keep the list ascending.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wool", "Laine"), "8976"))
    End Sub

End Class
End Namespace
