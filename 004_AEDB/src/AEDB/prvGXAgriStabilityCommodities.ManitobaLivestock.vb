' Fills a list supplied by the caller with a fixed catalogue of commodities: livestock, poultry,
' bees, fur animals, animal products and dairy quota. Each entry is built from the constant 3, a
' label returned by utlCmn.Translate from an English and a French text, and a four-digit code
' string. The single shared method only appends, so the caller owns the list and decides when and
' how often it is filled. Entries are added in strictly ascending code order from 7502 to 8976. As
' a result, every code is unique and the insertion order follows the codes, not the alphabetical
' order of the labels.
Namespace AEDB
Partial Friend Class prvGXAgriStabilityCommodities

    ''' <summary>
    ''' Adds 331 new objects to lst in one straight pass with no branching. If lst is Nothing, the
    ''' first Add throws a NullReferenceException before anything is added. Existing items are kept,
    ''' and a second call on the same list leaves every code present twice, because nothing checks
    ''' what is already there. Each Translate call is evaluated when its statement runs, so every
    ''' label is whatever Translate returned during this call. To get labels produced under
    ''' different conditions, call the method again on a fresh list.
    ''' </summary>
    Public Shared Sub LoadManitobaLivestock(ByVal lst As List(Of clsGXAgriStabilityCommodities))

        ' Every entry has the same shape: the constant 3 first, then Translate with the English
        ' text followed by the French text, then the code as a string literal. Because the codes
        ' are literals, nothing here parses or validates them, and a mistyped character would
        ' still compile. Every code is four digits long, so text order and numeric order agree;
        ' for example, "7502" sorts before "7504" either way.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Breeding, Hembras", "Alpaga, de reproduction, femelle"), "7502"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Breeding, Machos", "Alpaga, de reproduction, mâle"), "7504"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Cria, Hembras", "Alpaga, jeune reproductrice"), "7506"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Cria, Machos", "Alpaga, jeune reproducteur"), "7508"))
        ' Each camelid's fibre entry comes after its four animal classes, at 7516 and 7566, with
        ' unused codes left in between. A new entry belongs at the position its code dictates, so
        ' the ascending order is kept.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Fibre", "Alpacas, fibres"), "7516"))
        ' Llama codes are the alpaca codes plus 50, in the same sequence: breeding females 7502 to
        ' 7552, breeding males 7504 to 7554, cria females 7506 to 7556, cria males 7508 to 7558
        ' and fibre 7516 to 7566.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Breeding, Females", "Lama, de reproduction, femelle"), "7552"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Breeding, Males", "Lama, de reproduction, mâle"), "7554"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Cria, Females", "Lama, jeune reproductrice"), "7556"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Cria, Males", "Lama, jeune reproducteur"), "7558"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Fibre", "Lamas, fibres"), "7566"))
        ' Bee products and colonies occupy 7600 to 7616. The labels are not alphabetical, because
        ' the list follows the codes; anything that shows this list in insertion order therefore
        ' shows code order.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beeswax", "Cire d’abeille"), "7600"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bees, Pollen", "Abeilles, pollen"), "7603"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Honey", "Miel"), "7604"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Honey Bees", "Abeille mellifère"), "7606"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Honey Bees, Nuclear Colony", "Abeille mellifère, colonie fondatrice"), "7608"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Honey Bees, Package", "Abeille mellifère, colonie de départ"), "7610"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Leaf Cutter Bees", "Abeille coupe-feuille"), "7616"))
        ' Chicken entries run from 7654 to 7682 and mix layers, pullets, roosters, eggs and
        ' chicks. The generic egg entries at 7663 to 7665 sit inside this run only because of
        ' their codes.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Layers, Broiler Eggs for Hatching", "Poulet, pondeuse, oeuf à couver – poulet de type à griller"), "7654"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Layers, Eggs for Consumption", "Poulet, pondeuse, oeuf destiné à la consommation"), "7656"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Pullets", "Poulet, poulette"), "7658"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Roosters", "Poulet, coq"), "7660"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Eggs for Hatching", "Oeuf d’incubation"), "7663"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Eggs for Consumption", "Oeufs de consommation"), "7664"))
        ' Organic consumption eggs have their own code, 7665, one above conventional consumption
        ' eggs at 7664, so each variant is a separate item in the list.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Eggs for Consumption, Organic", "Oeufs de consommation, biologiques"), "7665"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Chicks", "Poulet, poussin"), "7667"))
        ' Purebred chickens repeat the four classes at 7654 to 7660 with codes shifted by 16: 7654
        ' to 7670, 7656 to 7672, 7658 to 7674 and 7660 to 7676.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Chickens, Layers, Broiler Eggs for Hatching", "Poulet, pure race, pondeuse, oeuf à couver – poulet de type à griller"), "7670"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Chickens, Layers, Eggs for Consumption", "Poulet, pure race, pondeuse, oeuf destiné à la consommation"), "7672"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred, Chickens, Pullets", "Poulet, pure race, poulette"), "7674"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred, Chickens, Roosters", "Poulet, pure race, coq"), "7676"))
        ' Hatched chicks are split by type, broilers at 7677 and layers at 7678. These are
        ' separate from the general chicks entry at 7667.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Broilers, Chicks Hatched", "Poulet, à griller, poussin né"), "7677"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Layers, Chicks Hatched", "Poulet, pondeuse, poussin né"), "7678"))
        ' Three weight classes sit on consecutive codes 7680 to 7682: up to 1.4 kg, over 1.4 up to
        ' 2.7 kg, and over 2.7 kg. By the English wording, a 2.7 kg bird is in the middle class
        ' and a 2.8 kg bird is in the last. The decimal points and commas in these labels are
        ' literal text passed to Translate, so nothing parses them and culture settings do not
        ' alter them.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens (up to 1.4 kg)", "Poulet, (jusqu'à 1,4 kg)"), "7680"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens (over 1.4 kg up to 2.7 kg)", "Poulet, (plus de 1,4 kg jusqu'à 2,7 kg)"), "7681"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens (over 2.7 kg)", "Poulet, (2,7 kg et plus)"), "7682"))
        ' Duck codes run from 7702 to 7714 and cover broilers, drakes, ducklings, eggs and hens.
        ' Codes in the gaps, such as 7704 and 7710, do not appear in this list.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Broilers", "Canard, à griller"), "7702"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Drakes", "Canard, mâle"), "7706"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Ducklings", "Canard, caneton"), "7708"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Eggs", "Oeufs de canard"), "7712"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Hens", "Canard, femelle"), "7714"))
        ' Emu entries use the labels Boomers and Flyers, which the French text renders as male and
        ' female. The five emu codes, 7727 to 7741, are not contiguous: there is a gap between
        ' chicks at 7729 and eggs at 7737.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Boomers", "Émeu, mâle"), "7727"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Chicks", "Émeu, poussin"), "7729"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Eggs", "Émeu, oeuf"), "7737"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Flyers", "Émeu, femelle"), "7739"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Slaughter", "Émeu, d’abattage"), "7741"))
        ' Geese codes run from 7752 to 7764. Within this species, code order happens to match
        ' alphabetical order of the English labels: Broilers, Eggs, Female, Ganders, Goslings.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Broilers", "Oie, à griller"), "7752"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Eggs", "Oie, oeufs"), "7758"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Female", "Oie, femelle"), "7760"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Ganders", "Oie, jars"), "7762"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Goslings", "Oie, poussin"), "7764"))
        ' Ostrich codes are exactly 50 below the matching rhea codes further down: chicks 7777 and
        ' 7827, eggs 7783 and 7833, hens 7785 and 7835, roosters 7787 and 7837, slaughter 7789 and
        ' 7839.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Chicks", "Autruche, poussin"), "7777"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Eggs", "Autruche, oeuf"), "7783"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Hens", "Autruche, femelle"), "7785"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Roosters", "Autruche, mâle"), "7787"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Slaughter", "Autruche, d’abattage"), "7789"))
        ' Partridge shares a four-class pattern with Silkies, Taiwanese chickens and quail.
        ' Broilers, pullets, roosters and eggs for hatching sit at offsets 0, 2, 3 and 5 from the
        ' group's first code: 7793, 7795, 7796 and 7798 here, and 7888, 7890, 7891 and 7893 for
        ' quail. The hens entry, 7800 here, is outside that pattern.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Partridge, Broilers", "Perdrix, à griller"), "7793"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Partridge, Pullets", "Perdrix, poulette"), "7795"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Partridge, Roosters", "Perdrix, mâle"), "7796"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Partridge, Eggs for Hatching", "Perdrix, oeufs d’incubation"), "7798"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Partridge, Hens", "Perdrix, femelle"), "7800"))
        ' Pheasant broilers are split by variety, Ring Neck at 7811 and White at 7813. Hens at
        ' 7812 fall between them because placement follows the code.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, Chicks", "Faisan, poussin"), "7804"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, Eggs", "Faisan, oeuf"), "7810"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, Ring Neck, Broilers", "Faisan de Colchide, à griller"), "7811"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, Hens", "Faisan, femelle"), "7812"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, White, Broilers", "Faisan Blanc à griller"), "7813"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, Rooster", "Faisan, mâle"), "7814"))
        ' Pigeon breeding stock is a single pair entry, 7825, rather than separate male and female
        ' entries.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pigeon, Squab Roasters", "Pigeon, pigeonneau"), "7818"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pigeon, Pullets", "Pigeon, poulette"), "7820"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pigeon, Breeding pair", "Pigeon, paire de reproduction"), "7825"))
        ' Rheas repeat the ostrich set of chicks, eggs, hens, roosters and slaughter, 50 codes
        ' higher.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rheas, Chicks", "Nandous – jeunes"), "7827"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rheas, Eggs", "Nandou, oeuf"), "7833"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rheas, Hens", "Nandou, femelle"), "7835"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rheas, Roosters", "Nandou, mâle"), "7837"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rheas, Slaughter", "Nandou, d’abattage"), "7839"))
        ' Silkies start the broilers, pullets, roosters and eggs pattern at 7842. Their hens and
        ' chicks, 7899 and 7900, appear much later, after quail, because those codes are higher.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Broilers", "Nègre-soie, à griller"), "7842"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Pullets", "Nègre-soie, poulette"), "7844"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Roosters", "Nègre-soie, mâle"), "7845"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Eggs for Hatching", "Nègre-soie, oeufs d’incubation"), "7847"))
        ' Purebred turkey classes, 7852 to 7860, come before the commercial turkey weight classes
        ' because their codes are lower than 7861.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Turkeys, Chicks", "Dinde, pure race, poussin"), "7852"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Turkeys, Eggs", "Dinde, pure race, oeuf"), "7856"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Turkeys, Hens", "Dinde, pure race, femelle"), "7858"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Turkeys, Toms", "Dinde, pure race, dindon"), "7860"))
        ' Five turkey weight classes use the odd codes 7861 to 7869, and each band's upper limit
        ' is the next band's lower limit. By the "up to" wording, a bird of exactly 8.5 kg falls
        ' in the 7863 band, while a 9 kg bird falls in the over 8.5 up to 10.8 kg band, 7865. The
        ' even codes between them are not used here.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys (up to 6.2 kg)", "Dinde, (jusqu'à 6,2 kg)"), "7861"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys (over 6.2 kg up to 8.5 kg)", "Dinde, (plus de 6,2 kg jusqu'à 8,5 kg)"), "7863"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys (over 8.5 kg up to 10.8 kg)", "Dinde, (plus de 8,5 kg jusqu'à 10,8 kg)"), "7865"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys (over 10.8 kg up to 13.3 kg)", "Dinde, (plus de 10,8 kg jusqu'à 13,3 kg)"), "7867"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys (over 13.3 kg)", "Dinde, (13,3 kg et plus)"), "7869"))
        ' After the weight classes come eggs, breeding poults, hens, broiler poults and toms, at
        ' 7870 to 7876. Poults are split by purpose into 7871 for breeding and 7873 for broilers.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Eggs", "Oeufs de dinde"), "7870"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Poults, Breeding", "Dinde, Poults, à reproduction"), "7871"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Hens", "Dinde, mi-lourde"), "7872"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Poults, Broilers", "Dindes, dindonneaux, à griller"), "7873"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Toms", "Dinde, lourde"), "7876"))
        ' Taiwanese chickens start with hens at 7877, then follow the broilers, pullets, roosters
        ' and eggs pattern at 7880 to 7885, and end with chicks at 7887, just before quail.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Hens", "Poulet, de Taïwan, femelle"), "7877"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Broilers", "Poulet, de Taïwan, à griller"), "7880"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Pullets", "Poulet, de Taïwan, poulette"), "7882"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Roosters", "Poulet, de Taïwan, mâle"), "7883"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Eggs for Hatching", "Poulet de Taïwan, oeufs d’incubation"), "7885"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Taiwanese Chickens, Chicks", "Poulet, de Taïwan, poussin"), "7887"))
        ' Quail have only the four-class pattern, 7888 to 7893, with no hens or chicks entries.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Quail, Broilers", "Caille, à griller"), "7888"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Quail, Pullets", "Caille, poulette"), "7890"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Quail, Roosters", "Caille, mâle"), "7891"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Quail, Eggs for Hatching", "Caille, oeufs d’incubation"), "7893"))
        ' These two Silkies classes are separated from the other Silkies entries at 7842 to 7847
        ' only by code order; moving them next to their species would break the ascending
        ' sequence.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Hens", "Nègre-soie, femelle"), "7899"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Silkies, Chicks", "Nègre-soie, poussin"), "7900"))
        ' Bison pair each class as male then female on adjacent even codes: breeding 7902 and
        ' 7904, calves 7908 and 7910, two-year-olds 7924 and 7926, yearlings 7928 and 7930.
        ' Two-year-olds come before yearlings only because of these codes.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Breeding, Bulls", "Bison, de reproduction, mâle"), "7902"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Breeding, Cows", "Bison, de reproduction, femelle"), "7904"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Calves, Bull", "Bisons mâles – veaux"), "7908"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Calves, Heifer", "Veaux de bison, génisses"), "7910"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Two Year Old, Bulls", "Bison, de deux ans, mâle"), "7924"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Two Year Old, Heifers", "Bison, de deux ans, femelle"), "7926"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Yearling, Bulls", "Bison, d’un an environ, mâle"), "7928"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Yearling, Heifers", "Bison, d’un an environ, femelle"), "7930"))
        ' Commercial beef starts with breeding bulls and cows at 8000 and 8002. Several later
        ' cattle ranges are laid out at fixed offsets from these codes.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Breeding, Bulls", "Bovin, taureau de reproduction"), "8000"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Breeding, Cows", "Bovin, vache de reproduction"), "8002"))
        ' Calves from birth to 300 lb form a single class, 8007, just below the first feeder band
        ' of 301 to 400 lb, so whole-pound weights pass from one to the other without overlap. The
        ' en dashes and typographic apostrophes in the labels are literal source characters, so
        ' the file must keep an encoding that preserves them or the label text changes.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Calves, Birth – 300 lb", "Veaux à viande, naissance, 300 lb"), "8007"))
        ' Feeder bands pair a heifer code with the steer code two above it; for example, 1001 to
        ' 1100 lb is 8014 for heifers and 8016 for steers. Bands from 1001 lb up come first
        ' because their codes, 8014 to 8030, are lower than those of the 301 to 1000 lb bands,
        ' 8032 to 8058.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 1001 – 1100 lb", "Bovin, d’engraissement, 1001 à 1100 lb, génisse"), "8014"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 1001 – 1100 lb", "Bovin, d’engraissement, 1001 à 1100 lb, bouvillon"), "8016"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 1101 – 1200 lb", "Bovin, d’engraissement, 1101 à 1200 lb, génisse"), "8018"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 1101 – 1200 lb", "Bovin, d’engraissement, 1101 à 1200 lb, bouvillon"), "8020"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 1201 – 1300 lb", "Bovin, d’engraissement, 1201 à 1300 lb, génisse"), "8022"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 1201 – 1300 lb", "Bovin, d’engraissement, 1201 à 1300 lb, bouvillon"), "8024"))
        ' Above 1300 lb the heifer and steer bands differ. Heifers have one open band, 1301 lb and
        ' over, at 8028. Steers get 1301 to 1400 lb at 8026 and 1401 lb and over at 8030. So a
        ' 1350 lb heifer maps to 8028 and a 1350 lb steer maps to 8026.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 1301 – 1400 lb", "Bovin, d’engraissement, 1301 à 1400 lb, bouvillon"), "8026"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifer, Feeder, 1301 + lb", "Bovin, d’engraissement, 1301 lb et plus, génisse"), "8028"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steer, Feeder, 1401 + lb", "Bovin, d’engraissement, 1401 lb et plus, bouvillon"), "8030"))
        ' The lighter bands resume the heifer-then-steer pairing at 8032 and 8034 for 301 to 400
        ' lb and continue in 100 lb steps up to 901 to 1000 lb at 8056 and 8058. For example, a
        ' 650 lb steer falls in 601 to 700 lb, code 8046, and a 1000 lb heifer maps to 8056.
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
        ' Feeder cows, replacement heifers and cattle semen close the commercial beef range at
        ' 8060 to 8063. Products such as semen use the same constructor shape as animal classes,
        ' so only the label and code tell them apart.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Feeder, Cows", "Bovin, d’engraissement, vache"), "8060"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Replacement Heifers (Bred animals)", "Bovin, génisse nécessaire à la relève"), "8062"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Semen", "Bovin, Semence"), "8063"))
        ' Purebred beef breeding bulls, breeding cows and calves are exactly 70 above their
        ' commercial counterparts: 8000 to 8070, 8002 to 8072 and 8007 to 8077. The embryo entry,
        ' 8071, sits between bulls and cows.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Breeding, Bulls", "Bovin, pure race, de reproduction, taureau"), "8070"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Embryo", "Bovin de race, embryon"), "8071"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Breeding, Cows", "Bovin, pure race, de reproduction, vache"), "8072"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Calves, Birth – 300 lb", "Bovin, pure race, d’engraissement, naissance – 300 lb, veaux"), "8077"))
        ' The purebred weight bands copy the commercial layout: 1001 lb and up first, at 8080 to
        ' 8096, then 301 to 1000 lb, at 8098 to 8124. The heifer code is two below the matching
        ' male code.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1001 – 1100 lb, Heifers", "Bovin, pure race, d’engraissement, 1001 à 1100 lb, génisse"), "8080"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1001 – 1100 lb, Bulls", "Bovin, pure race, d’engraissement, 1001 à 1100 lb, bouvillon"), "8082"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1101 – 1200 lb, Heifers", "Bovin, pure race, d’engraissement, 1101 à 1200 lb, génisse"), "8084"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1101 – 1200 lb, Bulls", "Bovin, pure race, d’engraissement, 1101 à 1200 lb, bouvillon"), "8086"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1201 – 1300 lb, Heifers", "Bovin, pure race, d’engraissement, 1201 à 1300 lb, génisse"), "8088"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, 1201 – 1300 lb, Bulls", "Bovin, pure race, d’engraissement, 1201 à 1300 lb, bouvillon"), "8090"))
        ' As in the commercial range, only the male side splits above 1300 lb: 8092 for 1301 to
        ' 1400 lb and 8096 for 1401 lb and over, against a single heifer entry for 1301 lb and
        ' over at 8094.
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
        ' For purebred beef, bred heifers (8127) and replacement heifers (8128) are separate
        ' classes. Commercial beef has a single replacement entry, 8062, whose label marks it as
        ' bred animals.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Heifers, Bred", "Bovin, pure race, génisse pleine"), "8127"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Replacement Heifers", "Bovin, pure race, génisse nécessaire à la relève"), "8128"))
        ' Leased breeding females, 8134, is the one entry whose label describes ownership rather
        ' than species, age or sex, and no species is named in its label.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Breeding Females, Leased (not owned)", "Femelles de reproduction, louées (non achetées)"), "8134"))
        ' The dairy quota entries for butterfat and milk, 8200 and 8202, come before the dairy
        ' animals. They are built with the same constructor as the livestock, so anything reading
        ' the list sees them as ordinary items.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy Quota, Butterfat", "Quota laitier, matière grasse du lait"), "8200"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy Quota, Milk", "Quota laitier, lait"), "8202"))
        ' Dairy breeding bulls and cows are 204 above their beef counterparts: 8000 to 8204 and
        ' 8002 to 8206. Dairy calves are split by sex at 8210 and 8212, instead of the single beef
        ' calf class defined by weight.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Breeding, Bulls", "Bovin laitier, taureau"), "8204"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Breeding, Cows", "Bovin laitier, vache"), "8206"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Calves, Heifer", "Veaux – femelles de race laitière"), "8210"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Calves, Steer", "Veaux – mâles de race laitière"), "8212"))
        ' Dairy feeder bands reuse the beef band layout 204 codes higher. For example, beef heifer
        ' 1001 to 1100 lb, 8014, becomes dairy 8218, and the last beef steer band, 8058, becomes
        ' 8262.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1001 – 1100 lb, Heifers", "Bovin laitier, d’engraissement, 1001 à 1100 lb, génisse"), "8218"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1001 – 1100 lb, Steers", "Bovin laitier, d’engraissement, 1001 à 1100 lb, bouvillon"), "8220"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1101 – 1200 lb, Heifers", "Bovin laitier, d’engraissement, 1101 à 1200 lb, génisse"), "8222"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1101 – 1200 lb, Steers", "Bovin laitier, d’engraissement, 1101 à 1200 lb, bouvillon"), "8224"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1201 – 1300 lb, Heifers", "Bovin laitier, d’engraissement, 1201 à 1300 lb, génisse"), "8226"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 1201 – 1300 lb, Steers", "Bovin laitier, d’engraissement, 1201 à 1300 lb, bouvillon"), "8228"))
        ' The same split above 1300 lb applies here: steers have 8230 and 8234, while heifers have
        ' only 8232.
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
        ' These two entries close the dairy feeder bands at 901 to 1000 lb. A 1000 lb dairy heifer
        ' maps to 8260, and at 1001 lb it moves to 8218, near the top of this block.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 901 – 1000 lb, Heifers", "Bovin laitier, d’engraissement, 901 à 1 000 lb, génisse"), "8260"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Feeder 901 – 1000 lb, Steers", "Bovin laitier, d’engraissement, 901 à 1 000 lb, bouvillon"), "8262"))
        ' Dairy replacement heifers, 8266, are the counterpart of beef 8062, again 204 higher.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy, Replacement Heifers", "Bovin laitier, génisse nécessaire à la relève"), "8266"))
        ' Purebred dairy breeding stock is 202 above purebred beef (8070 to 8272, 8072 to 8274)
        ' and 68 above commercial dairy (8204 to 8272, 8206 to 8274).
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Breeding, Bulls", "Bovin laitier, pure race, de reproduction, taureau"), "8272"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Breeding, Cows", "Bovin laitier, pure race, de reproduction, vache"), "8274"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Calves, Heifer", "Bovin laitier, pure race, veau, génisse"), "8278"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Calves, Steers", "Bovin laitier, pure race, veau, bouvillon"), "8280"))
        ' Purebred dairy weight bands repeat the purebred beef bands 202 codes higher, from 8080
        ' to 8282 through 8124 to 8326. As in purebred beef, the male English labels say Bulls.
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
        ' Bred and replacement heifers close purebred dairy at 8327 and 8328, which are purebred
        ' beef 8127 and 8128 plus 200.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Heifers, Bred", "Bovin laitier, pure race, génisse pleine"), "8327"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Dairy, Replacement Heifers", "Bovin laitier, pure race, génisse nécessaire à la relève"), "8328"))
        ' Deer classes pair bucks and does on codes two apart, so entries with odd codes fall
        ' between the pairs. Semen, 8419, comes before yearling bucks, and hunt bucks, 8421, sits
        ' between yearling bucks at 8420 and yearling does at 8422.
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
        ' Elk breeding, calf and semen codes are 50 above the deer codes: 8402 to 8452, 8404 to
        ' 8454, 8410 to 8460, 8412 to 8462 and 8419 to 8469. Velvet appears twice, once for the
        ' bulls producing it (8456) and once for the velvet itself (8470).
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
        ' Reindeer list bulls then cows on even codes for the breeding, calf, feeder and yearling
        ' classes, 8502 to 8518, plus a separate trained class at 8520.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Breeding, Bulls", "Caribou, de reproduction, mâle"), "8502"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Breeding, Cows", "Caribou, de reproduction, femelle"), "8504"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Calves, Bull", "Caribou, jeune mâle"), "8508"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Calves, Heifers", "Caribou, jeune, femelle"), "8510"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Feeder, Bulls", "Caribou, d’engraissement, mâle"), "8512"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Feeder, Heifers", "Caribou, d’engraissement, femelle"), "8514"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Yearling, Bulls", "Caribou, d’un an environ, mâle"), "8516"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Yearling, Heifers", "Caribou, d’un an environ, femelle"), "8518"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Trained", "Caribou, bien dressé"), "8520"))
        ' Each registered donkey class takes the code right after the unregistered class of the
        ' same sex; for example, jackass is 8550 and registered jackass is 8551. Registration is
        ' therefore a separate item, not an attribute of one entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Jackass", "Âne, mâle"), "8550"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Jackass, Registered", "Âne, mâle, enregistré"), "8551"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Jennys", "Âne, femelle"), "8552"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Jennys, Registered", "Âne, femelle, enregistré"), "8553"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Geldings", "Âne, châtré"), "8555"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mule, Mollys", "Mule, femelle"), "8556"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mule, Johns", "Mule, mâle"), "8557"))
        ' Mares appear twice, as breeding mares at 8558 and as mares at 8567, with distinct codes
        ' and distinct items.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Breeding, Mares", "Cheval, de reproduction"), "8558"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Breeding, Studs", "Cheval, de reproduction, entier"), "8560"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Semen", "Cheval, semence"), "8561"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Colts", "Cheval, poulain"), "8562"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Mares", "Cheval, jument"), "8567"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Geldings", "Cheval, châtré"), "8569"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Slaughter", "Cheval, d’abattage"), "8570"))
        ' Pregnant mare urine is a product with its own code, 8572, placed between the horse
        ' classes and the purebred horse classes.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pregnant Mare Urine Produced (PMU)", "Urine de jument gravide"), "8572"))
        ' Purebred horse breeding mares, studs and colts are 16 above the horse entries: 8558 to
        ' 8574, 8560 to 8576 and 8562 to 8578. Purebred slaughter, 8582, is 12 above horse
        ' slaughter.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Horses, Breeding, Mares", "Cheval, pure race, de reproduction, jument"), "8574"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Horses, Breeding, Studs", "Cheval, pure race, de reproduction, entier"), "8576"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Horses, Colts", "Cheval, pure race, poulain"), "8578"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Horses, Slaughter", "Cheval, pure race, d’abattage"), "8582"))
        ' Each fur species lists a for-pelts class first and then its breeding stock: chinchillas
        ' from 8600, fox from 8627 and mink from 8652.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chinchillas for Pelts", "Chinchilla, élevé pour la fourrure"), "8600"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chinchillas, Breeding, Females", "Chinchilla, de reproduction, femelle"), "8602"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chinchillas, Breeding, Males", "Chinchilla, de reproduction, mâle"), "8604"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Fox for Pelts", "Renard, élevé pour la fourrure"), "8627"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Fox, Breeding, Reynards", "Renard, de reproduction, mâle"), "8629"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Fox, Breeding, Vixens", "Renard, de reproduction, femelle"), "8631"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Fox, Pups", "Renard, renardeau"), "8637"))
        ' Mink codes are the fox codes plus 25 in every class: pelts 8627 to 8652, breeding 8629
        ' and 8631 to 8654 and 8656, young 8637 to 8662. The breeding sexes are in opposite order,
        ' males first for fox and females first for mink.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mink for Pelts", "Vison, élevé pour la fourrure"), "8652"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mink, Breeding, Females", "Vison, de reproduction, femelle"), "8654"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mink, Breeding, Males", "Vison, de reproduction, mâle"), "8656"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Mink, Kits", "Vison, visonneau"), "8662"))
        ' After breeding bucks, does and kits, rabbits are split into fryers at 8691 and stewers
        ' at 8693.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, Breeding, Bucks", "Lapins – mâles – géniteurs"), "8677"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, Breeding, Does", "Lapins – femelles – génitrices"), "8679"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, Kits", "Lapin, lapereau"), "8687"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, Fryers", "Lapin, frit"), "8691"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rabbits, Stewers", "Lapin, jarret"), "8693"))
        ' Hog breeding boars and sows are 100 below the wild boar breeding entries (8752 to 8852,
        ' 8754 to 8854) and 22 below the purebred hog breeding entries at 8774 and 8776.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Breeding, Boars", "Verrats – boucherie"), "8752"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Breeding, Sows", "Truies – boucherie"), "8754"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Gilts", "Porc, cochette"), "8755"))
        ' Hog feeder weight bands run on consecutive codes 8763 to 8770, and each band starts one
        ' pound above the previous band's top. For example, a 50 lb pig falls in 37 to 65 lb, code
        ' 8765, and a 230 lb pig falls in 221 to 240 lb, code 8770.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, Birth – 18 lb", "Porcs, naissance à 18 lb"), "8763"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 19 lb – 36 lb", "Porcs, 19 à 36 lb"), "8764"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 37 lb – 65 lb", "Porcs, 37 à 65 lb"), "8765"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 66 lb – 100 lb", "Porcs, 66 à 100 lb"), "8766"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 101 lb – 140 lb", "Porcs, 101 à 140 lb"), "8767"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 141 lb – 180 lb", "Porcs, 141 à 180 lb"), "8768"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 181 lb – 220 lb", "Porcs, 181 à 220 lb"), "8769"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 221 lb – 240 lb", "Porcs, 221 à 240 lb"), "8770"))
        ' Hog semen, 8771, follows the feeder bands directly because it has the next code.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Semen", "Porc, semence"), "8771"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Hogs, Breeding, Boars", "Porc, pure race, de reproduction, verrat"), "8774"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Hogs, Breeding, Sows", "Porc, pure race, de reproduction, truie"), "8776"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Hogs, Gilts", "Porc, pure race, cochette"), "8789"))
        ' The heaviest hog band, 241 to 260+ lb, has code 8791, so it is added after the purebred
        ' hog entries rather than next to the other bands. A 250 lb pig maps here.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Feeder, 241 lb – 260+ lb", "Porcs, 241 à 260+ lb"), "8791"))
        ' Wild boar breeding codes are the hog breeding codes plus 100. The remaining classes are
        ' listed in code order: 8856, 8858, 8862.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild Boar, Breeding, Boars", "Sanglier, de reproduction, verrat"), "8852"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild Boar, Breeding, Sows", "Sanglier, de reproduction, truie"), "8854"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild Boar, Finishers", "Sanglier, de finition"), "8856"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild Boar, Growers", "Sanglier, de croissance"), "8858"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wild Boar, Weanlings", "Sanglier, porcelet sevré"), "8862"))
        ' Goat kids are split by weight, with over 66 lb at 8910 and under 65 lb at 8912, so the
        ' heavier class has the lower code. Purebred goats repeat the same four classes, adding 14
        ' to the breeding codes and 10 to the kid codes.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Breeding, Bucks", "Chèvre, de reproduction, mâle"), "8902"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Breeding, Does", "Chèvre, de reproduction, femelle"), "8904"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Kids (>66 lbs)", "Chèvres, chevreaux (> 66 lb)"), "8910"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Kids (<65 lbs)", "Chèvres, chevreaux (< 65 lb)"), "8912"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred, Goats, Breeding, Bucks", "Chèvre, pure race, de reproduction, mâle"), "8916"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred, Goats, Breeding, Does", "Chèvre, pure race, de reproduction, femelle"), "8918"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Goats, Kids (>66 lbs)", "Chèvres de race, chevreaux (> 66 lb)"), "8920"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Goats, Kids (<65 lbs)", "Chèvres de race, chevreaux (< 65 lb)"), "8922"))
        ' Purebred sheep add 14 to the breeding codes (8952 to 8966, 8954 to 8968) and 10 to the
        ' lamb codes (8960 to 8970, 8962 to 8972), the same offsets used for goats.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Breeding, Ewes", "Mouton, de reproduction, brebis"), "8952"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Breeding, Rams", "Mouton, de reproduction, bélier"), "8954"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Feeder, Lambs", "Mouton, d’engraissement, agneau"), "8960"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Lambs", "Mouton, agneau (d’abattage)"), "8962"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Sheep, Breeding, Ewes", "Mouton, pure race, de reproduction, brebis"), "8966"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Sheep, Breeding, Rams", "Mouton, pure race, de reproduction, bélier"), "8968"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Sheep, Feeder, Lambs", "Mouton, pure race, d’engraissement, agneau"), "8970"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Sheep, Lambs", "Mouton, pure race, agneau"), "8972"))
        ' Wool, 8976, is the highest code and the last entry, so the list ends sorted. An entry
        ' with a higher code would go after this one to keep the ascending order.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Wool", "Laine"), "8976"))

    End Sub

End Class
End Namespace
