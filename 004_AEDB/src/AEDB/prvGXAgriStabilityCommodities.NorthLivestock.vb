' Fills a list supplied by the caller with livestock, poultry, bee, fur and animal-product
' entries. Each entry is built from three things: the constant 3, an English and French label pair
' passed through Translate, and a four-digit code string. LoadNorthLivestock is Shared, so it
' needs no instance. It only appends to the list: it never clears, reads or checks it, and it
' keeps no state between calls. Entries are added in strictly ascending code order from 7502 to
' 8976, with blank lines marking species groups, so after the call the list holds these codes
' sorted.
Namespace AEDB
Partial Friend Class prvGXAgriStabilityCommodities

  ''' <summary>
  ''' Adds one new clsGXAgriStabilityCommodities to lst for each line below, in source order.
  ''' Nothing is removed or checked, so calling this twice on the same list adds every code twice.
  ''' Calling it after another loader puts these entries after that loader's entries. If lst is
  ''' Nothing, the first Add raises a NullReferenceException after its arguments are evaluated, so
  ''' no entry is added.
  ''' </summary>
  Public Shared Sub LoadNorthLivestock(ByVal lst As List(Of clsGXAgriStabilityCommodities))
    ' Each constructor call takes three arguments in fixed order: the number 3, then Translate
    ' with the English text first and the French text second, then the code as a String. Every
    ' line in this method passes 3 as the first argument. Every code here is exactly four digits,
    ' so text order and numeric order agree; for example "7502" sorts before "7504" either way. A
    ' code of another length would break that agreement.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Alpaca, Breeding, Hembras", "Alpaga, de reproduction, femelle"), "7502"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Alpaca, Breeding, Machos", "Alpaga, de reproduction, mâle"), "7504"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Alpaca, Cria, Hembras", "Alpaga, jeune reproductrice"), "7506"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Alpaca, Cria, Machos", "Alpaga, jeune reproducteur"), "7508"))
    ' Fibre codes sit apart from the animal codes. Alpaca animals use 7502 to 7508 in steps of 2,
    ' and fibre jumps to 7516. Llama repeats the same layout exactly 50 higher: 7552 to 7558, then
    ' fibre at 7566. A new camelid entry should take an unused code inside its own block so the
    ' list stays in ascending order.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Alpaca, Fibre", "Alpacas, fibres"), "7516"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Llama, Breeding, Females", "Lama, de reproduction, femelle"), "7552"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Llama, Breeding, Males", "Lama, de reproduction, mâle"), "7554"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Llama, Cria, Females", "Lama, jeune reproductrice"), "7556"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Llama, Cria, Males", "Lama, jeune reproducteur"), "7558"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Llama, Fibre", "Lamas, fibres"), "7566"))



    ' Bees and bee products fill 7600 to 7616. The French labels use the typographic apostrophe ’
    ' (as in "Cire d’abeille") and, further down, the en dash –. Saving this file in an encoding
    ' that cannot hold those characters would change the text passed to Translate.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beeswax", "Cire d’abeille"), "7600"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bees, Pollen", "Abeilles, pollen"), "7603"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Honey", "Miel"), "7604"))
    ' Honey and pollen are products, and the honey bee lines are kinds of stock. All of them share
    ' one block and are told apart only by code and label.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Honey Bees", "Abeille mellifère"), "7606"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Honey Bees, Nuclear Colony", "Abeille mellifère, colonie fondatrice"), "7608"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Honey Bees, Package", "Abeille mellifère, colonie de départ"), "7610"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Leaf Cutter Bees", "Abeille coupe-feuille"), "7616"))


    ' Chicken layer, egg and bird entries occupy 7654 to 7682. Codes mostly step by 2, with odd
    ' codes such as 7663 and 7665 placed between even neighbours. A new chicken entry can take any
    ' unused code in this range, as long as the line goes at its numeric position.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, Layers, Broiler Eggs for Hatching", "Poulet, pondeuse, oeuf à couver – poulet de type à griller"), "7654"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, Layers, Eggs for Consumption", "Poulet, pondeuse, oeuf destiné à la consommation"), "7656"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, Pullets", "Poulet, poulette"), "7658"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, Roosters", "Poulet, coq"), "7660"))
    ' These hatching and consumption egg lines name no species. The duck, emu, goose, ostrich,
    ' pheasant, rhea and turkey egg lines further down name the bird in their label.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Eggs for Hatching", "Oeuf d’incubation"), "7663"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Eggs for Consumption", "Oeufs de consommation"), "7664"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Eggs for Consumption, Organic", "Oeufs de consommation, biologiques"), "7665"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, Chicks", "Poulet, poussin"), "7667"))
    ' The purebred chicken lines repeat the four plain categories, each exactly 16 codes higher.
    ' For example, 7654 becomes 7670, 7656 becomes 7672, 7658 becomes 7674 and 7660 becomes 7676.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Chickens, Layers, Broiler Eggs for Hatching", "Poulet, pure race, pondeuse, oeuf à couver – poulet de type à griller"), "7670"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Chickens, Layers, Eggs for Consumption", "Poulet, pure race, pondeuse, oeuf destiné à la consommation"), "7672"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred, Chickens, Pullets", "Poulet, pure race, poulette"), "7674"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred, Chickens, Roosters", "Poulet, pure race, coq"), "7676"))
    ' Hatched chicks are split into broiler (7677) and layer (7678). These are separate from the
    ' plain chicks entry at 7667, which sits ten codes earlier between the egg lines and the
    ' purebred lines.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, Broilers, Chicks Hatched", "Poulet, à griller, poussin né"), "7677"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens, Layers, Chicks Hatched", "Poulet, pondeuse, poussin né"), "7678"))
    ' By their labels, the three chicken weight bands cover the scale without overlap: up to 1.4
    ' kg, over 1.4 up to 2.7 kg, and over 2.7 kg. A bird of exactly 2.7 kg matches the middle
    ' label (7681). One of 2.71 kg matches the last label (7682).
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens (up to 1.4 kg)", "Poulet, (jusqu'à 1,4 kg)"), "7680"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens (over 1.4 kg up to 2.7 kg)", "Poulet, (plus de 1,4 kg jusqu'à 2,7 kg)"), "7681"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chickens (over 2.7 kg)", "Poulet, (2,7 kg et plus)"), "7682"))

    ' From here to 7900, the other poultry and game birds follow with no blank lines between
    ' species. The runs are ducks 7702–7714, emu 7727–7741, geese 7752–7764, ostrich 7777–7789,
    ' partridge 7793–7800 and pheasant 7804–7814. Codes rise within each run, but the labels are
    ' not in alphabetical order.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ducks, Broilers", "Canard, à griller"), "7702"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ducks, Drakes", "Canard, mâle"), "7706"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ducks, Ducklings", "Canard, caneton"), "7708"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ducks, Eggs", "Oeufs de canard"), "7712"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ducks, Hens", "Canard, femelle"), "7714"))
    ' Emu males and females are labelled Boomers (7727) and Flyers (7739), placed on either side
    ' of chicks and eggs by code.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Emu, Boomers", "Émeu, mâle"), "7727"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Emu, Chicks", "Émeu, poussin"), "7729"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Emu, Eggs", "Émeu, oeuf"), "7737"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Emu, Flyers", "Émeu, femelle"), "7739"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Emu, Slaughter", "Émeu, d’abattage"), "7741"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Geese, Broilers", "Oie, à griller"), "7752"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Geese, Eggs", "Oie, oeufs"), "7758"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Geese, Female", "Oie, femelle"), "7760"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Geese, Ganders", "Oie, jars"), "7762"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Geese, Goslings", "Oie, poussin"), "7764"))
    ' Ostrich and rhea line up entry for entry, exactly 50 codes apart: chicks 7777 and 7827, eggs
    ' 7783 and 7833, hens 7785 and 7835, roosters 7787 and 7837, slaughter 7789 and 7839. Emu uses
    ' different spacing, so codes for a new ratite entry cannot be derived from the emu block.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ostrich, Chicks", "Autruche, poussin"), "7777"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ostrich, Eggs", "Autruche, oeuf"), "7783"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ostrich, Hens", "Autruche, femelle"), "7785"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ostrich, Roosters", "Autruche, mâle"), "7787"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Ostrich, Slaughter", "Autruche, d’abattage"), "7789"))
    ' Partridge uses odd and even codes back to back (7795, 7796). Its hens come last at 7800,
    ' after hatching eggs at 7798.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Partridge, Broilers", "Perdrix, à griller"), "7793"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Partridge, Pullets", "Perdrix, poulette"), "7795"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Partridge, Roosters", "Perdrix, mâle"), "7796"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Partridge, Eggs for Hatching", "Perdrix, oeufs d’incubation"), "7798"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Partridge, Hens", "Perdrix, femelle"), "7800"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pheasant, Chicks", "Faisan, poussin"), "7804"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pheasant, Eggs", "Faisan, oeuf"), "7810"))
    ' Pheasant broilers are split into Ring Neck (7811) and White (7813). Hens (7812) and roosters
    ' (7814) sit between and after them so the codes stay in ascending order.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pheasant, Ring Neck, Broilers", "Faisan de Colchide, à griller"), "7811"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pheasant, Hens", "Faisan, femelle"), "7812"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pheasant, White, Broilers", "Faisan Blanc à griller"), "7813"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pheasant, Rooster", "Faisan, mâle"), "7814"))
    ' Pigeon entries run 7818 to 7825. The rhea block starts right after at 7827, with no blank
    ' line between them.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pigeon, Squab Roasters", "Pigeon, pigeonneau"), "7818"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pigeon, Pullets", "Pigeon, poulette"), "7820"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pigeon, Breeding pair", "Pigeon, paire de reproduction"), "7825"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rheas, Chicks", "Nandous – jeunes"), "7827"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rheas, Eggs", "Nandou, oeuf"), "7833"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rheas, Hens", "Nandou, femelle"), "7835"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rheas, Roosters", "Nandou, mâle"), "7837"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rheas, Slaughter", "Nandou, d’abattage"), "7839"))
    ' Silkies appear in two places. Broilers, pullets, roosters and hatching eggs are at 7842 to
    ' 7847. Hens and chicks are at 7899 and 7900, placed after the quail block because of their
    ' codes. A new silkies line goes where its code falls, not beside other silkies labels.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Silkies, Broilers", "Nègre-soie, à griller"), "7842"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Silkies, Pullets", "Nègre-soie, poulette"), "7844"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Silkies, Roosters", "Nègre-soie, mâle"), "7845"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Silkies, Eggs for Hatching", "Nègre-soie, oeufs d’incubation"), "7847"))
    ' Purebred turkeys take 7852 to 7860, before the plain turkey weight bands, because their
    ' codes are lower.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Turkeys, Chicks", "Dinde, pure race, poussin"), "7852"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Turkeys, Eggs", "Dinde, pure race, oeuf"), "7856"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Turkeys, Hens", "Dinde, pure race, femelle"), "7858"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Turkeys, Toms", "Dinde, pure race, dindon"), "7860"))
    ' The five turkey weight bands use odd codes 7861 to 7869 in steps of 2, split at 6.2, 8.5,
    ' 10.8 and 13.3 kg. By the labels, a bird of exactly 6.2 kg falls in the first band (7861), a
    ' 9 kg bird in the third (7865), and a 14 kg bird in the last (7869).
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys (up to 6.2 kg)", "Dinde, (jusqu'à 6,2 kg)"), "7861"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys (over 6.2 kg up to 8.5 kg)", "Dinde, (plus de 6,2 kg jusqu'à 8,5 kg)"), "7863"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys (over 8.5 kg up to 10.8 kg)", "Dinde, (plus de 8,5 kg jusqu'à 10,8 kg)"), "7865"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys (over 10.8 kg up to 13.3 kg)", "Dinde, (plus de 10,8 kg jusqu'à 13,3 kg)"), "7867"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys (over 13.3 kg)", "Dinde, (13,3 kg et plus)"), "7869"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, Eggs", "Oeufs de dinde"), "7870"))
    ' Turkey eggs, poults, hens and toms fill 7870 to 7876 after the weight bands. Hens at 7872
    ' sit between breeding poults at 7871 and broiler poults at 7873, so these lines are not
    ' grouped by label.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, Poults, Breeding", "Dinde, Poults, à reproduction"), "7871"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, Hens", "Dinde, mi-lourde"), "7872"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, Poults, Broilers", "Dindes, dindonneaux, à griller"), "7873"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Turkeys, Toms", "Dinde, lourde"), "7876"))
    ' Taiwanese chickens take 7877 to 7887 and quail take 7888 to 7893, with no blank line between
    ' the two species.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Taiwanese Chickens, Hens", "Poulet, de Taïwan, femelle"), "7877"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Taiwanese Chickens, Broilers", "Poulet, de Taïwan, à griller"), "7880"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Taiwanese Chickens, Pullets", "Poulet, de Taïwan, poulette"), "7882"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Taiwanese Chickens, Roosters", "Poulet, de Taïwan, mâle"), "7883"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Taiwanese Chickens, Eggs for Hatching", "Poulet de Taïwan, oeufs d’incubation"), "7885"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Taiwanese Chickens, Chicks", "Poulet, de Taïwan, poussin"), "7887"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Quail, Broilers", "Caille, à griller"), "7888"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Quail, Pullets", "Caille, poulette"), "7890"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Quail, Roosters", "Caille, mâle"), "7891"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Quail, Eggs for Hatching", "Caille, oeufs d’incubation"), "7893"))
    ' These two silkies lines close the poultry range. 7900 is the last code before the bison
    ' block starts at 7902.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Silkies, Hens", "Nègre-soie, femelle"), "7899"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Silkies, Chicks", "Nègre-soie, poussin"), "7900"))


    ' The bison block runs 7902 to 7930. Calves at 7908 and 7910 are followed by a jump to 7924
    ' for two-year-olds, then yearlings at 7928 and 7930. The order follows the codes, not the
    ' animals' age.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bison, Breeding, Bulls", "Bison, de reproduction, mâle"), "7902"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bison, Breeding, Cows", "Bison, de reproduction, femelle"), "7904"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bison, Calves, Bull", "Bisons mâles – veaux"), "7908"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bison, Calves, Heifer", "Veaux de bison, génisses"), "7910"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bison, Two Year Old, Bulls", "Bison, de deux ans, mâle"), "7924"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bison, Two Year Old, Heifers", "Bison, de deux ans, femelle"), "7926"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bison, Yearling, Bulls", "Bison, d’un an environ, mâle"), "7928"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Bison, Yearling, Heifers", "Bison, d’un an environ, femelle"), "7930"))


    ' Beef cattle run from 8000 to 8063. Feeder bands come in heifer and steer pairs where the
    ' heifer's code is 2 below the steer's. For example, the 1001–1100 lb heifer is 8014 and the
    ' steer is 8016.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Breeding, Bulls", "Bovin, taureau de reproduction"), "8000"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Breeding, Cows", "Bovin, vache de reproduction"), "8002"))
    ' The calf entry covers birth to 300 lb in one band (8007). By the labels, the lightest feeder
    ' bands therefore start at 301 lb (8032 and 8034).
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Calves, Birth – 300 lb", "Veaux à viande, naissance, 300 lb"), "8007"))
    ' Feeder bands are ordered by the text of the weight, not its value. The "1001" bands (8014)
    ' come before the "301" bands (8032) because "1" sorts before "3" as text, and the codes rise
    ' along that text order. A new band must take its code from where its label text falls, not
    ' from its weight.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifer, Feeder, 1001 – 1100 lb", "Bovin, d’engraissement, 1001 à 1100 lb, génisse"), "8014"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steer, Feeder, 1001 – 1100 lb", "Bovin, d’engraissement, 1001 à 1100 lb, bouvillon"), "8016"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifer, Feeder, 1101 – 1200 lb", "Bovin, d’engraissement, 1101 à 1200 lb, génisse"), "8018"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steer, Feeder, 1101 – 1200 lb", "Bovin, d’engraissement, 1101 à 1200 lb, bouvillon"), "8020"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifer, Feeder, 1201 – 1300 lb", "Bovin, d’engraissement, 1201 à 1300 lb, génisse"), "8022"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steer, Feeder, 1201 – 1300 lb", "Bovin, d’engraissement, 1201 à 1300 lb, bouvillon"), "8024"))
    ' Above 1300 lb the sexes split differently. Steers have a 1301–1400 band (8026) and an open
    ' 1401+ band (8030), while heifers have a single open 1301+ band (8028). By the labels, a 1350
    ' lb heifer falls in 8028, a 1350 lb steer in 8026, and a 1450 lb steer in 8030.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steer, Feeder, 1301 – 1400 lb", "Bovin, d’engraissement, 1301 à 1400 lb, bouvillon"), "8026"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifer, Feeder, 1301 + lb", "Bovin, d’engraissement, 1301 lb et plus, génisse"), "8028"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steer, Feeder, 1401 + lb", "Bovin, d’engraissement, 1401 lb et plus, bouvillon"), "8030"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifer, Feeder, 301 – 400 lb", "Bovin, d’engraissement, 301 à 400 lb, génisse"), "8032"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steer, Feeder, 301 – 400 lb", "Bovin, d’engraissement, 301 à 400 lb, bouvillon"), "8034"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifer, Feeder, 401 – 500 lb", "Bovin, d’engraissement, 401 à 500 lb, génisse"), "8036"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steer, Feeder, 401 – 500 lb", "Bovin, d’engraissement, 401 à 500 lb, bouvillon"), "8038"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifer, Feeder, 501 – 600 lb", "Bovin, d’engraissement, 501 à 600 lb, génisse"), "8040"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steer, Feeder, 501 – 600 lb", "Bovin, d’engraissement, 501 à 600 lb, bouvillon"), "8042"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifer, Feeder, 601 – 700 lb", "Bovin, d’engraissement, 601 à 700 lb, génisse"), "8044"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steer, Feeder, 601 – 700 lb", "Bovin, d’engraissement, 601 à 700 lb, bouvillon"), "8046"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifer, Feeder, 701 – 800 lb", "Bovin, d’engraissement, 701 à 800 lb, génisse"), "8048"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steer, Feeder, 701 – 800 lb", "Bovin, d’engraissement, 701 à 800 lb, bouvillon"), "8050"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifer, Feeder, 801 – 900 lb", "Bovin, d’engraissement, 801 à 900 lb, génisse"), "8052"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steer, Feeder, 801 – 900 lb", "Bovin, d’engraissement, 801 à 900 lb, bouvillon"), "8054"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Heifer, Feeder, 901 – 1000 lb", "Bovin, d’engraissement, 901 à 1000 lb, génisse"), "8056"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Steer, Feeder, 901 – 1000 lb", "Bovin, d’engraissement, 901 à 1000 lb, bouvillon"), "8058"))
    ' Feeder cows (8060), replacement heifers (8062) and semen (8063) close the beef block. The
    ' odd code 8063 slots in directly after 8062.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Feeder, Cows", "Bovin, d’engraissement, vache"), "8060"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Beef, Replacement Heifers (Bred animals)", "Bovin, génisse nécessaire à la relève"), "8062"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Cattle, Semen", "Bovin, Semence"), "8063"))


    ' Purebred beef runs 8070 to 8134, with feeder bands at 8080 to 8124 in the same text order
    ' and heifer-then-bull pairing as plain beef. The shift from plain beef is 66 for feeder bands
    ' (8014 to 8080) but 70 for breeding bulls (8000 to 8070). Purebred codes cannot be computed
    ' from one offset and must be read line by line.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Breeding, Bulls", "Bovin, pure race, de reproduction, taureau"), "8070"))
    ' The embryo entry takes the odd code 8071, between breeding bulls at 8070 and breeding cows
    ' at 8072.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Embryo", "Bovin de race, embryon"), "8071"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Breeding, Cows", "Bovin, pure race, de reproduction, vache"), "8072"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Calves, Birth – 300 lb", "Bovin, pure race, d’engraissement, naissance – 300 lb, veaux"), "8077"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 1001 – 1100 lb, Heifers", "Bovin, pure race, d’engraissement, 1001 à 1100 lb, génisse"), "8080"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 1001 – 1100 lb, Bulls", "Bovin, pure race, d’engraissement, 1001 à 1100 lb, bouvillon"), "8082"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 1101 – 1200 lb, Heifers", "Bovin, pure race, d’engraissement, 1101 à 1200 lb, génisse"), "8084"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 1101 – 1200 lb, Bulls", "Bovin, pure race, d’engraissement, 1101 à 1200 lb, bouvillon"), "8086"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 1201 – 1300 lb, Heifers", "Bovin, pure race, d’engraissement, 1201 à 1300 lb, génisse"), "8088"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 1201 – 1300 lb, Bulls", "Bovin, pure race, d’engraissement, 1201 à 1300 lb, bouvillon"), "8090"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 1301 – 1400 lb, Bulls", "Bovin, pure race, d’engraissement, 1301 à 1400 lb, bouvillon"), "8092"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 1301 lb +, Heifers", "Bovin, pure race, d’engraissement, 1301 lb et plus, génisse"), "8094"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 1401 lbs +, Bulls", "Bovin, pure race, d’engraissement, 1401 lb et plus, bouvillon"), "8096"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 301 – 400 lb, Heifers", "Bovin, pure race, d’engraissement, 301 à 400 lb, génisse"), "8098"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 301 – 400 lb, Bulls", "Bovin, pure race, d’engraissement, 301 à 400 lb, bouvillon"), "8100"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 401 – 500 lb, Heifers", "Bovin, pure race, d’engraissement, 401 à 500 lb, génisse"), "8102"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 401 – 500 lb, Bulls", "Bovin, pure race, d’engraissement, 401 à 500 lb, bouvillon"), "8104"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 501 – 600 lb, Heifers", "Bovin, pure race, d’engraissement, 501 à 600 lb, génisse"), "8106"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 501 – 600 lb, Bulls", "Bovin, pure race, d’engraissement, 501 à 600 lb, bouvillon"), "8108"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 601 – 700 lb, Heifers", "Bovin, pure race, d’engraissement, 601 à 700 lb, génisse"), "8110"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 601 – 700 lb, Bulls", "Bovin, pure race, d’engraissement, 601 à 700 lb, bouvillon"), "8112"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 701 – 800 lb, Heifers", "Bovin, pure race, d’engraissement, 701 à 800 lb, génisse"), "8114"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 701 – 800 lb, Bulls", "Bovin, pure race, d’engraissement, 701 à 800 lb, bouvillon"), "8116"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 801 – 900 lb, Heifers", "Bovin, pure race, d’engraissement, 801 à 900 lb, génisse"), "8118"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 801 – 900 lb, Bulls", "Bovin, pure race, d’engraissement, 801 à 900 lb, bouvillon"), "8120"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 901 – 1000 lb, Heifers", "Bovin, pure race, d’engraissement, 901 à 1000 lb, génisse"), "8122"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, 901 – 1000 lb, Bulls", "Bovin, pure race, d’engraissement, 901 à 1000 lb, bouvillon"), "8124"))
    ' Bred heifers (8127) and replacement heifers (8128) take consecutive codes after the last
    ' feeder band at 8124.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Heifers, Bred", "Bovin, pure race, génisse pleine"), "8127"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Beef, Replacement Heifers", "Bovin, pure race, génisse nécessaire à la relève"), "8128"))
    ' Leased breeding females (8134) name no species. The line sits here only because its code
    ' follows 8128 and comes before the dairy range at 8200.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Breeding Females, Leased (not owned)", "Femelles de reproduction, louées (non achetées)"), "8134"))



    ' The dairy block, 8200 to 8266, starts with two quota entries, butterfat and milk, ahead of
    ' the animal entries.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy Quota, Butterfat", "Quota laitier, matière grasse du lait"), "8200"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy Quota, Milk", "Quota laitier, lait"), "8202"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Breeding, Bulls", "Bovin laitier, taureau"), "8204"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Breeding, Cows", "Bovin laitier, vache"), "8206"))
    ' Dairy calves are split into heifer (8210) and steer (8212) with no weight range. The dairy
    ' feeder bands start at 301 lb.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Calves, Heifer", "Veaux – femelles de race laitière"), "8210"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Calves, Steer", "Veaux – mâles de race laitière"), "8212"))
    ' Dairy feeder bands repeat the beef layout: text-ordered weights, heifer before steer, 2
    ' codes apart, running 8218 to 8262. The shift from beef feeder codes is 204 (8014 to 8218),
    ' which differs again from the purebred steps.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 1001 – 1100 lb, Heifers", "Bovin laitier, d’engraissement, 1001 à 1100 lb, génisse"), "8218"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 1001 – 1100 lb, Steers", "Bovin laitier, d’engraissement, 1001 à 1100 lb, bouvillon"), "8220"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 1101 – 1200 lb, Heifers", "Bovin laitier, d’engraissement, 1101 à 1200 lb, génisse"), "8222"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 1101 – 1200 lb, Steers", "Bovin laitier, d’engraissement, 1101 à 1200 lb, bouvillon"), "8224"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 1201 – 1300 lb, Heifers", "Bovin laitier, d’engraissement, 1201 à 1300 lb, génisse"), "8226"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 1201 – 1300 lb, Steers", "Bovin laitier, d’engraissement, 1201 à 1300 lb, bouvillon"), "8228"))
    ' As in beef, only steers have a 1301–1400 band (8230). Heifers have one open 1301+ band
    ' (8232), and steers also have 1401+ (8234).
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 1301 – 1400 lb, Steers", "Bovin laitier, d’engraissement, 1301 à 1400 lb, bouvillon"), "8230"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 1301 lb +, Heifers", "Bovin laitier, d’engraissement, 1301 lb et plus, génisse"), "8232"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 1401 lb +, Steers", "Bovin laitier, d’engraissement, 1401 lb et plus, bouvillon"), "8234"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 301 – 400 lb, Heifers", "Bovin laitier, d’engraissement, 301 à 400 lb, génisse"), "8236"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 301 – 400 lb, Steers", "Bovin laitier, d’engraissement, 301 à 400 lb, bouvillon"), "8238"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 401 – 500 lb, Heifers", "Bovin laitier, d’engraissement, 401 à 500 lb, génisse"), "8240"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 401 – 500 lb, Steers", "Bovin laitier, d’engraissement, 401 à 500 lb, bouvillon"), "8242"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 501 – 600 lb, Heifers", "Bovin laitier, d’engraissement, 501 à 600 lb, génisse"), "8244"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 501 – 600 lb, Steers", "Bovin laitier, d’engraissement, 501 à 600 lb, bouvillon"), "8246"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 601 – 700 lb, Heifers", "Bovin laitier, d’engraissement, 601 à 700 lb, génisse"), "8248"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 601 – 700 lb, Steers", "Bovin laitier, d’engraissement, 601 à 700 lb, bouvillon"), "8250"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 701 – 800 lb, Heifers", "Bovin laitier, d’engraissement, 701 à 800 lb, génisse"), "8252"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 701 – 800 lb, Steers", "Bovin laitier, d’engraissement, 701 à 800 lb, bouvillon"), "8254"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 801 – 900 lb, Heifers", "Bovin laitier, d’engraissement, 801 à 900 lb, génisse"), "8256"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 801 – 900 lb, Steers", "Bovin laitier, d’engraissement, 801 à 900 lb, bouvillon"), "8258"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 901 – 1000 lb, Heifers", "Bovin laitier, d’engraissement, 901 à 1 000 lb, génisse"), "8260"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Feeder 901 – 1000 lb, Steers", "Bovin laitier, d’engraissement, 901 à 1 000 lb, bouvillon"), "8262"))
    ' Dairy replacement heifers at 8266 close the plain dairy block. Codes 8264 and 8268 to 8270
    ' are unused in this list.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Dairy, Replacement Heifers", "Bovin laitier, génisse nécessaire à la relève"), "8266"))


    ' Purebred dairy runs 8272 to 8328. Its feeder bands at 8282 to 8326 are exactly 64 above the
    ' plain dairy feeder codes: 8218 becomes 8282 and 8262 becomes 8326. For beef the step is 66.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Breeding, Bulls", "Bovin laitier, pure race, de reproduction, taureau"), "8272"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Breeding, Cows", "Bovin laitier, pure race, de reproduction, vache"), "8274"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Calves, Heifer", "Bovin laitier, pure race, veau, génisse"), "8278"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Calves, Steers", "Bovin laitier, pure race, veau, bouvillon"), "8280"))
    ' In the purebred dairy feeder lines the male label reads Bulls rather than Steers, but the
    ' pairing rule is unchanged: heifer first, male 2 codes higher.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 1001 – 1100 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 1001 à 1100 lb, génisse"), "8282"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 1001 – 1100 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 1001 à 1100 lb, bouvillon"), "8284"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 1101 – 1200 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 1101 à 1200 lb, génisse"), "8286"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 1101 – 1200 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 1101 à 1200 lb, bouvillon"), "8288"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 1201 – 1300 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 1201 à 1300 lb, génisse"), "8290"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 1201 – 1300 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 1201 à 1300 lb, bouvillon"), "8292"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 1301 – 1400 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 1301 à 1400 lb, bouvillon"), "8294"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 1301 lb +, Heifers", "Bovin laitier, pure race, d’engraissement, 1301 lb et plus, génisse"), "8296"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 1401 lb +, Bulls", "Bovin laitier, pure race, d’engraissement, 1401 lb et plus, bouvillon"), "8298"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 301 – 400 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 301 à 400 lb, génisse"), "8300"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 301 – 400 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 301 à 400 lb, bouvillon"), "8302"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 401 – 500 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 401 à 500 lb, génisse"), "8304"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 401 – 500 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 401 à 500 lb, bouvillon"), "8306"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 501 – 600 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 501 à 600 lb, génisse"), "8308"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 501 – 600 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 501 à 600 lb, bouvillon"), "8310"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 601 – 700 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 601 à 700 lb, génisse"), "8312"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 601 – 700 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 601 à 700 lb, bouvillon"), "8314"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 701 – 800 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 701 à 800 lb, génisse"), "8316"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 701 – 800 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 701 à 800 lb, bouvillon"), "8318"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 801 – 900 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 801 à 900 lb, génisse"), "8320"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 801 – 900 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 801 à 900 lb, bouvillon"), "8322"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 901 – 1000 lb, Heifers", "Bovin laitier, pure race, d’engraissement, 901 à 1000 lb, génisse"), "8324"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, 901 – 1000 lb, Bulls", "Bovin laitier, pure race, d’engraissement, 901 à 1000 lb, bouvillon"), "8326"))
    ' Bred (8327) and replacement (8328) purebred dairy heifers are exactly 200 above their
    ' purebred beef counterparts, 8127 and 8128.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Heifers, Bred", "Bovin laitier, pure race, génisse pleine"), "8327"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Dairy, Replacement Heifers", "Bovin laitier, pure race, génisse nécessaire à la relève"), "8328"))


    ' Deer run 8402 to 8422. Semen (8419) and hunt bucks (8421) take odd codes among the feeder
    ' and yearling entries, so yearling bucks (8420) and yearling does (8422) are not adjacent in
    ' the list.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Breeding, Bucks", "Cerf, de reproduction, mâle"), "8402"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Breeding, Does", "Cerf, de reproduction, femelle"), "8404"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Fawn, Bucks", "Cerf, faon, mâle"), "8410"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Fawn, Does", "Cerf, faon, femelle"), "8412"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Feeder, Bucks", "Cerf, d’engraissement, mâle"), "8416"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Feeder, Does", "Cerf, d’engraissement, femelle"), "8418"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Semen", "Cerf, semence"), "8419"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Yearling, Bucks", "Cerf, d’un an environ, mâle"), "8420"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Hunt, Bucks", "Cerf, mâle (chasse)"), "8421"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Deer, Yearling, Does", "Cerf, d’un an environ, femelle"), "8422"))


    ' Elk run 8452 to 8476. Hunt bulls (8453) sit between breeding bulls and cows. Bulls producing
    ' velvet (8456) are an animal entry, separate from the velvet product at 8470.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Breeding, Bulls", "Wapiti, de reproduction, mâle"), "8452"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Hunt, Bulls", "Wapiti, chasse, mâles"), "8453"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Breeding, Cows", "Wapiti, de reproduction, femelle"), "8454"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Bulls Producing Velvet", "Wapiti, mâle, au bois recouvert de velours"), "8456"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Calves, Bull", "Wapitis, faons mâles"), "8460"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Calves, Heifer", "Wapitis, faons femelles"), "8462"))
    ' Elk semen takes 8469, directly before velvet at 8470. Elk yearlings then use 8474 and 8476,
    ' with the males labelled Spikers.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Semen", "Wapiti, semence"), "8469"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Velvet", "Wapiti, velours"), "8470"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Yearling, Heifers", "Wapiti, d’un an environ, femelle"), "8474"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Elk, Yearling, Spikers", "Wapiti, d’un an environ, mâle"), "8476"))


    ' Reindeer run 8502 to 8520 in female and male or bull and heifer pairs, 2 codes apart.
    ' Trained reindeer (8520) come last.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Breeding, Bulls", "Caribou, de reproduction, mâle"), "8502"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Breeding, Cows", "Caribou, de reproduction, femelle"), "8504"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Calves, Bull", "Caribou, jeune mâle"), "8508"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Calves, Heifers", "Caribou, jeune, femelle"), "8510"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Feeder, Bulls", "Caribou, d’engraissement, mâle"), "8512"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Feeder, Heifers", "Caribou, d’engraissement, femelle"), "8514"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Yearling, Bulls", "Caribou, d’un an environ, mâle"), "8516"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Yearling, Heifers", "Caribou, d’un an environ, femelle"), "8518"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Reindeer, Trained", "Caribou, bien dressé"), "8520"))


    ' Donkeys, mules and horses share 8550 to 8582. Each registered donkey sits on the odd code
    ' right after its unregistered match: jackass 8550 and 8551, jennys 8552 and 8553.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Donkey, Jackass", "Âne, mâle"), "8550"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Donkey, Jackass, Registered", "Âne, mâle, enregistré"), "8551"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Donkey, Jennys", "Âne, femelle"), "8552"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Donkey, Jennys, Registered", "Âne, femelle, enregistré"), "8553"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Donkey, Geldings", "Âne, châtré"), "8555"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Mule, Mollys", "Mule, femelle"), "8556"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Mule, Johns", "Mule, mâle"), "8557"))
    ' Horse entries are not all paired. Breeding mares (8558) and studs (8560) come first, then
    ' semen at 8561, then colts (8562), mares (8567), geldings (8569) and slaughter (8570).
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Horses, Breeding, Mares", "Cheval, de reproduction"), "8558"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Horses, Breeding, Studs", "Cheval, de reproduction, entier"), "8560"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Horses, Semen", "Cheval, semence"), "8561"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Horses, Colts", "Cheval, poulain"), "8562"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Horses, Mares", "Cheval, jument"), "8567"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Horses, Geldings", "Cheval, châtré"), "8569"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Horses, Slaughter", "Cheval, d’abattage"), "8570"))
    ' PMU at 8572 is a product entry. It sits between horse slaughter and the purebred horses
    ' because of its code.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Pregnant Mare Urine Produced (PMU)", "Urine de jument gravide"), "8572"))
    ' Purebred breeding mares, studs and colts are exactly 16 above their plain counterparts: 8558
    ' to 8574, 8560 to 8576, 8562 to 8578. Purebred slaughter is only 12 above plain slaughter
    ' (8570 to 8582), so the step is not uniform.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Horses, Breeding, Mares", "Cheval, pure race, de reproduction, jument"), "8574"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Horses, Breeding, Studs", "Cheval, pure race, de reproduction, entier"), "8576"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Horses, Colts", "Cheval, pure race, poulain"), "8578"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Horses, Slaughter", "Cheval, pure race, d’abattage"), "8582"))


    ' Fur animals run 8600 to 8693. Chinchilla, fox and mink each open with a "for Pelts" entry as
    ' the first code of their run (8600, 8627, 8652). Rabbits have no pelt entry and instead add
    ' kits, fryers and stewers.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chinchillas for Pelts", "Chinchilla, élevé pour la fourrure"), "8600"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chinchillas, Breeding, Females", "Chinchilla, de reproduction, femelle"), "8602"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Chinchillas, Breeding, Males", "Chinchilla, de reproduction, mâle"), "8604"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Fox for Pelts", "Renard, élevé pour la fourrure"), "8627"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Fox, Breeding, Reynards", "Renard, de reproduction, mâle"), "8629"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Fox, Breeding, Vixens", "Renard, de reproduction, femelle"), "8631"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Fox, Pups", "Renard, renardeau"), "8637"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Mink for Pelts", "Vison, élevé pour la fourrure"), "8652"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Mink, Breeding, Females", "Vison, de reproduction, femelle"), "8654"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Mink, Breeding, Males", "Vison, de reproduction, mâle"), "8656"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Mink, Kits", "Vison, visonneau"), "8662"))
    ' Rabbit codes rise in uneven steps: breeding bucks 8677 and does 8679, kits 8687, fryers
    ' 8691, stewers 8693.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rabbits, Breeding, Bucks", "Lapins – mâles – géniteurs"), "8677"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rabbits, Breeding, Does", "Lapins – femelles – génitrices"), "8679"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rabbits, Kits", "Lapin, lapereau"), "8687"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rabbits, Fryers", "Lapin, frit"), "8691"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Rabbits, Stewers", "Lapin, jarret"), "8693"))

    ' Hogs (8752 to 8791) and wild boar (8852 to 8862) follow one another with no blank line.
    ' Breeding boars and sows come first, then gilts on the odd code 8755.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Breeding, Boars", "Verrats – boucherie"), "8752"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Breeding, Sows", "Truies – boucherie"), "8754"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Gilts", "Porc, cochette"), "8755"))
    ' The feeder hog bands use consecutive codes from 8763 to 8770. By their labels they leave no
    ' whole-pound gap: a 36 lb pig falls in 19–36 (8764), a 37 lb pig in 37–65 (8765), and a 240
    ' lb pig in 221–240 (8770).
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, Birth – 18 lb", "Porcs, naissance à 18 lb"), "8763"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, 19 lb – 36 lb", "Porcs, 19 à 36 lb"), "8764"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, 37 lb – 65 lb", "Porcs, 37 à 65 lb"), "8765"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, 66 lb – 100 lb", "Porcs, 66 à 100 lb"), "8766"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, 101 lb – 140 lb", "Porcs, 101 à 140 lb"), "8767"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, 141 lb – 180 lb", "Porcs, 141 à 180 lb"), "8768"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, 181 lb – 220 lb", "Porcs, 181 à 220 lb"), "8769"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, 221 lb – 240 lb", "Porcs, 221 à 240 lb"), "8770"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Semen", "Porc, semence"), "8771"))
    ' Purebred boars, sows and gilts (8774, 8776, 8789) come after hog semen at 8771.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Hogs, Breeding, Boars", "Porc, pure race, de reproduction, verrat"), "8774"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Hogs, Breeding, Sows", "Porc, pure race, de reproduction, truie"), "8776"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Hogs, Gilts", "Porc, pure race, cochette"), "8789"))
    ' The heaviest feeder band, 241 to 260+ lb, follows purebred gilts because its code, 8791, is
    ' higher than 8789. Moving it beside the other feeder bands would break the ascending code
    ' order of the list.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Hogs, Feeder, 241 lb – 260+ lb", "Porcs, 241 à 260+ lb"), "8791"))
    ' Wild boar take 8852 to 8862: breeding boars and sows, then finishers, growers and weanlings.
    ' The labels are not in growth order.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Wild Boar, Breeding, Boars", "Sanglier, de reproduction, verrat"), "8852"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Wild Boar, Breeding, Sows", "Sanglier, de reproduction, truie"), "8854"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Wild Boar, Finishers", "Sanglier, de finition"), "8856"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Wild Boar, Growers", "Sanglier, de croissance"), "8858"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Wild Boar, Weanlings", "Sanglier, porcelet sevré"), "8862"))


    ' Goats run 8902 to 8922. Purebred breeding entries are 14 above the plain ones (8902 to 8916,
    ' 8904 to 8918). Purebred kids are 10 above plain kids (8910 to 8920, 8912 to 8922).
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Goats, Breeding, Bucks", "Chèvre, de reproduction, mâle"), "8902"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Goats, Breeding, Does", "Chèvre, de reproduction, femelle"), "8904"))
    ' Kids are split into two classes by the weight in their labels. The heavier class has the
    ' lower code (8910), and the lighter class has 8912.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Goats, Kids (>66 lbs)", "Chèvres, chevreaux (> 66 lb)"), "8910"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Goats, Kids (<65 lbs)", "Chèvres, chevreaux (< 65 lb)"), "8912"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred, Goats, Breeding, Bucks", "Chèvre, pure race, de reproduction, mâle"), "8916"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred, Goats, Breeding, Does", "Chèvre, pure race, de reproduction, femelle"), "8918"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Goats, Kids (>66 lbs)", "Chèvres de race, chevreaux (> 66 lb)"), "8920"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Goats, Kids (<65 lbs)", "Chèvres de race, chevreaux (< 65 lb)"), "8922"))


    ' Sheep run 8952 to 8972 with the same steps as goats. Purebred breeding ewes and rams are 14
    ' higher (8952 to 8966, 8954 to 8968), and purebred lambs are 10 higher (8960 to 8970, 8962 to
    ' 8972).
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Sheep, Breeding, Ewes", "Mouton, de reproduction, brebis"), "8952"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Sheep, Breeding, Rams", "Mouton, de reproduction, bélier"), "8954"))
    ' Feeder lambs (8960) and lambs (8962) are separate entries. The French label of 8962 adds a
    ' slaughter qualifier that the English label lacks.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Sheep, Feeder, Lambs", "Mouton, d’engraissement, agneau"), "8960"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Sheep, Lambs", "Mouton, agneau (d’abattage)"), "8962"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Sheep, Breeding, Ewes", "Mouton, pure race, de reproduction, brebis"), "8966"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Sheep, Breeding, Rams", "Mouton, pure race, de reproduction, bélier"), "8968"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Sheep, Feeder, Lambs", "Mouton, pure race, d’engraissement, agneau"), "8970"))
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Purebred Sheep, Lambs", "Mouton, pure race, agneau"), "8972"))


    ' Wool at 8976 is the last and highest code added. An entry with a higher code belongs after
    ' this line to keep the list in ascending order.
    lst.Add(New clsGXAgriStabilityCommodities(3, Translate("Wool", "Laine"), "8976"))

  End Sub

End Class
End Namespace
