Partial Class prvGXAgriStabilityCommodities

#Region "Load Alberta Livestock"
    ''' <summary>
    ''' Appends the livestock entries to the list the caller passes in. It neither clears nor checks
    ''' that list, so calling it twice on the same list adds every entry a second time, and a
    ''' Nothing list fails with a NullReferenceException on the first Add. The method is Shared and
    ''' keeps no state between calls, so each call builds new entry objects.
    ''' </summary>
    Public Shared Sub LoadAlbertaLivestock(lst As List(Of clsGXAgriStabilityCommodities))
        ' Entries go in exactly in the order written here, so anything that shows the list or
        ' picks an item by index sees this order, and inserting a line shifts the index of every
        ' entry after it. Every entry in this method passes 3 as the first constructor argument,
        ' so an entry added with any other value would stand apart from the rest of the list. The
        ' first Translate argument is the English label and the second is the French one.
        ' Translate runs once per entry while the list is filled, so each entry keeps whatever it
        ' returned at that moment. A later language switch reaches these entries only if the list
        ' is built again.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Crias Homeraised", "Alpaga, Jeune - Élevage maison")))
        ' Because lst is passed ByVal, only the reference is copied, so every Add here changes the
        ' caller's own list. If a constructor or Translate call throws partway, the entries
        ' already added stay in lst and the rest are missing. The index numbers in these comments
        ' assume an empty list is passed in. That puts the first alpaca entry at 0 and this one at
        ' 1. For a list that already holds k items, add k to each index.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Crias Purchased", "Alpaga, Jeune - Achetées")))
        ' Dams and sires keep the English words "Dams" and "Sires" in the French text, while crias
        ' become "Jeune". A French search for the dam or sire entries therefore has to use those
        ' English words. The llama group further down uses the same three French class words.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Dams Homeraised", "Alpaga, Dams - Élevage maison")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Dams Purchased", "Alpaga, Dams - Achetées")))
        ' When adding a pair, follow the French pattern used throughout: Homeraised pairs with
        ' "Élevage maison", Purchased with "Achetées", Purebred with "pure race" and N/A with
        ' "S/O". Labels are passed exactly as typed, so spacing, punctuation and case are part of
        ' the text. Two labels that differ only by an extra space are different strings to an
        ' ordinal comparison.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Homeraised", "Alpaga, Élevage maison")))
        ' The two alpaca entries without a class word sit at indexes 4 and 5, between dams and
        ' sires, because this group's English labels are in alphabetical order. "Alpaca,
        ' Homeraised" and "Alpaca, Purchased" sort after "Alpaca, Dams" and before "Alpaca,
        ' Sires".
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Purchased", "Alpaga, Achetées")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Sires Homeraised", "Alpaga, Sires - Élevage maison")))
        ' This entry closes the alpaca group at index 7, so the beef group starts at index 8. None
        ' of the eight alpaca labels carries a Commercial or Purebred part.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Alpaca, Sires Purchased", "Alpaga, Sires - Achetées")))
        ' Beef entries combine an animal class (bulls, calves, cows, heifers, steers) with origin
        ' (Homeraised, Purchased or Custom Fed) and breeding line (Commercial or Purebred). Not
        ' every combination is present, so look for the exact label before assuming an entry
        ' exists.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bulls, 2 Years Homeraised", "Boeuf, Taureaux, 2 ans - Élevage maison")))
        ' In the "2 Years" bull labels the English has no dash before the origin ("2 Years
        ' Purchased"), but the French has one ("2 ans - Achetées"). The separators of the two
        ' languages therefore do not line up part for part. Build a new label from a neighbour
        ' written in the same language, not by converting one language into the other.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bulls, 2 Years Purchased", "Boeuf, Taureaux, 2 ans - Achetées")))
        ' Every label containing the word "Culls" renders it as "Écarter" in French, in the beef,
        ' bison, dairy, deer, elk, goat, hog and reindeer groups. This entry is at index 10, just
        ' before the plain cull bull entry at 11.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bulls, Culls - Purebred", "Boeuf, Taureaux, Écarter - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bulls, Culls", "Boeuf, Taureaux, Écarter")))
        ' "Custom Fed" always becomes "Engraissement à façon". Plain "Engraissement" on its own
        ' stands for "Feeders" in the beef feeder entry and for "Growers" in the hog origin
        ' entries. The French word alone therefore does not say which of those English classes an
        ' entry belongs to.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bulls, Custom Fed", "Boeuf, Taureaux, Engraissement à façon")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bulls, Homeraised - Purebred", "Boeuf, Taureaux, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bulls, Homeraised", "Boeuf, Taureaux, Élevage maison")))
        ' This N/A bull entry, at index 15, has neither an origin nor a breeding line. The cows
        ' have a matching "Beef, Cows, N/A" entry at index 34.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bulls, N/A", "Boeuf, Taureaux, S/O")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bulls, Purchased - Purebred", "Boeuf, Taureaux, Achetées  - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bulls, Purchased", "Boeuf, Taureaux, Achetées")))
        ' Beef bull semen uses "Sperme" in French. The dairy and elk semen entries use "Semence",
        ' and the coded deer semen entry near the end uses "semence". When adding a semen entry,
        ' take the word from the group it joins, because an exact-match lookup treats each
        ' spelling as different text.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bulls, Semen", "Boeuf, Taureaux, Sperme")))
        ' Every label with "Yearling" or "Yearlings" renders it as "Antenais" in French, in the
        ' beef, bison, dairy, deer, elk, emu, ostrich and rhea groups. In this beef bull form the
        ' English again has no dash between the age and the origin.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bulls, Yearling Homeraised", "Boeuf, Taureaux, Antenais - Élevage maison")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bulls, Yearling Purchased - Perebred", "Boeuf, Taureaux, Antenais - Achetées, pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Bulls, Yearling Purchased", "Boeuf, Taureaux, Antenais - Achetées")))
        ' The four beef calf entries, indexes 22 to 25, drop "Boeuf" and use "Veaux à viande" as a
        ' single leading part. Their French labels therefore have one fewer comma-separated part
        ' than the English: "Beef, Calves, Homeraised" has three parts, while "Veaux à viande,
        ' Élevage maison" has two.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Calves, Custom Fed  - Purebred", "Veaux à viande, Engraissement à façon  - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Calves, Custom Fed", "Veaux à viande, Engraissement à façon")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Calves, Homeraised", "Veaux à viande, Élevage maison")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Calves, Purchased", "Veaux à viande, Achetées")))
        ' The eleven beef cow entries, indexes 26 to 36, give each status (Bred, Culls, Custom
        ' Fed, Homeraised, Purchased) both breeding lines, Commercial and Purebred. They add
        ' "Beef, Cows, N/A", which has neither. "Bred" becomes "Gestantes", and "Commercial" is
        ' spelled the same in both languages.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Cows, Bred - Commercial", "Boeuf, Vache, Gestantes - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Cows, Bred - Purebred", "Boeuf, Vache, Gestantes - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Cows, Culls - Commercial", "Boeuf, Vache, Écarter - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Cows, Culls - Purebred", "Boeuf, Vache, Écarter - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Cows, Custom Fed - Commercial", "Boeuf, Vache, Engraissement à façon - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Cows, Custom Fed - Purebred", "Boeuf, Vache, Engraissement à façon - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Cows, Homeraised - Commercial", "Boeuf, Vache, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Cows, Homeraised - Purebred", "Boeuf, Vache, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Cows, N/A", "Boeuf, Vache, S/O")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Cows, Purchased - Commercial", "Boeuf, Vache, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Cows, Purchased - Purebred", "Boeuf, Vache, Achetées - pure race")))
        ' Embryos, fats and feeders, at indexes 37 to 39, each appear once, as Commercial only and
        ' with no origin part. "Fats" becomes "Graisses" and "Feeders" becomes "Engraissement".
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Embryos, Commercial", "Boeuf , Embryons, Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Fats, Commercial", "Boeuf, Graisses, Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Feeders, Commercial", "Boeuf, Engraissement, Commercial")))
        ' Each of the eleven heifer entries here, indexes 40 to 50, carries
        ' "(Commercial/Purebred)" in its class part and still ends with one of the two lines. A
        ' test such as "label contains Purebred" therefore matches this group's Commercial
        ' variants too, and only the final part tells the lines apart. The French parenthesis
        ' reads "(Commercial/Pure race)", so the same holds for a French test on "Pure race".
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers (Commercial/Purebred), Bred - Homeraised - Commercial", "Boeuf, Génisses (Commercial/Pure race), Gestantes - Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers (Commercial/Purebred), Bred - Homeraised - Purebred", "Boeuf, Génisses (Commercial/Pure race), Gestantes - Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers (Commercial/Purebred), Bred - Purchased - Commercial", "Boeuf, Génisses (Commercial/Pure race), Gestantes - Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers (Commercial/Purebred), Bred - Purchased - Purebred", "Boeuf, Génisses (Commercial/Pure race), Gestantes - Achetées - pure race")))
        ' Custom-fed heifers have only this Commercial entry, while bred, homeraised and yearling
        ' heifers come in both lines. The grid of status by breeding line is therefore not full
        ' for this group.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers (Commercial/Purebred), Custom Fed - Commercial", "Boeuf, Génisses (Commercial/Pure race), Engraissement à façon - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers (Commercial/Purebred), Homeraised - Commercial", "Boeuf, Génisses (Commercial/Pure race), Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers (Commercial/Purebred), Homeraised - Purebred", "Boeuf, Génisses (Commercial/Pure race), Élevage maison - pure race")))
        ' Yearling heifer labels add the age as one more dash-separated part in front of the
        ' origin, which gives three parts after the class ("Yearling - Homeraised - Commercial").
        ' The French keeps the same three parts in the same order ("Antenais - Élevage maison -
        ' Commercial").
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers (Commercial/Purebred), Yearling - Homeraised - Commercial", "Boeuf, Génisses (Commercial/Pure race), Antenais - Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers (Commercial/Purebred), Yearling - Homeraised - Purebred", "Boeuf, Génisses (Commercial/Pure race), Antenais - Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers (Commercial/Purebred), Yearling - Purchased - Commercial", "Boeuf, Génisses (Commercial/Pure race), Antenais - Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers (Commercial/Purebred), Yearling - Purchased - Purebred", "Boeuf, Génisses (Commercial/Pure race), Antenais - Achetées -  pure race")))
        ' Heifer weight bands are whole-pound ranges that meet without overlap: 300-500, 501-700,
        ' 701-900 and 901 and up. A 700 lb animal belongs under "501 - 700" and a 701 lb one under
        ' "701 - 900". Nothing in this method maps a weight to a band, because the ranges exist
        ' only in the label text.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers, 300 - 500 lbs", "Boeuf, Génisses, 300 à 500 lb")))
        ' The French pound bands write the range with "à" and a singular "lb" ("501 à 700 lb").
        ' The open top band reads "901 lb et plus" where the English has "901 lbs +". With an
        ' empty start, the four bands in this run are indexes 51 to 54.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers, 501 - 700 lbs", "Boeuf, Génisses, 501 à 700 lb")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers, 701 - 900 lbs", "Boeuf, Génisses, 701 à 900 lb")))
        ' The top band has no upper bound in either language, so by the label text a 1,400 lb
        ' heifer still falls here, in the last of the numbered bands.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers, 901 lbs +", "Boeuf, Génisses, 901 lb et plus")))
        ' Overweight Fats has no pound range. Its French is "Graisses de poids excessif", the
        ' "Graisses" word of the beef fats entry plus a qualifier. A French search on "Graisses"
        ' therefore finds this entry, the two other Overweight Fats entries and "Beef, Fats,
        ' Commercial", four entries in all.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers, Overweight Fats", "Boeuf, Génisses, Graisses de poids excessif")))
        ' Replacement-heifer entries repeat the same four pound bands plus Overweight Fats, so the
        ' two heifer groups stay parallel entry for entry. A band changed in one group has a
        ' counterpart in the other.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers/Replacement Heifers, 300 - 500 lbs", "Boeuf, Génisses/Génisse nécessaire à la relève, 300 à 500 lb")))
        ' Here two names share one part, joined by "/", and the French does the same with
        ' "Génisses/Génisse nécessaire à la relève". The slash is text inside the part, so
        ' splitting a label on ", " keeps "Heifers/Replacement Heifers" whole, while splitting on
        ' "/" cuts it in two.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers/Replacement Heifers, 501 - 700 lbs", "Boeuf, Génisses/Génisse nécessaire à la relève, 501 à 700 lb")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers/Replacement Heifers, 701 - 900 lbs", "Boeuf, Génisses/Génisse nécessaire à la relève, 701 à 900 lb")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers/Replacement Heifers, 901 lbs +", "Boeuf, Génisses/Génisse nécessaire à la relève, 901 lb et plus")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Heifers/Replacement Heifers, Overweight Fats", "Boeuf, Génisses/Génisse nécessaire à la relève, Graisses de poids excessif")))
        ' This single open/cull cow entry, at index 61, sits after the replacement heifers because
        ' "Open" sorts between "Heifers" and "Steers". Its French reorders the words as "de
        ' reforme, vache", which gives four comma-separated parts against three in the English.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Open/Cull Cows, N/A", "Boeuf, de reforme, vache, S/O")))
        ' Steers use the same pound bands as the heifer groups above, with "Bovin, bouvillon" as
        ' the French lead instead of "Boeuf".
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steers, 300 - 500 lbs", "Bovin, bouvillon, 300 à 500 lb")))
        ' With an empty start the steer bands are indexes 62 to 65. The steer group continues to
        ' index 70, which is also the last beef entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steers, 501 - 700 lbs", "Bovin, bouvillon, 501 à 700 lb")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steers, 701 - 900 lbs", "Bovin, bouvillon, 701 à 900 lb")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steers, 901 lbs +", "Bovin, bouvillon, 901 lb et plus")))
        ' After the bands, steers carry an origin and a breeding line like the cows, but only four
        ' such combinations appear. They are Custom Fed, Homeraised and Purchased as Commercial,
        ' and Homeraised as Purebred.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steers, Custom Fed - Commercial", "Bovin, bouvillon, Engraissement à façon - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steers, Homeraised - Commercial", "Bovin, bouvillon, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steers, Homeraised - Purebred", "Bovin, bouvillon, Élevage maison - pure race")))
        ' Overweight Fats lands between the homeraised and purchased steers because the steer
        ' labels follow English alphabetical order, where "Overweight" sorts before "Purchased".
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steers, Overweight Fats", "Bovin, bouvillon, Graisses de poids excessif")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Beef, Steers, Purchased - Commercial", "Bovin, bouvillon, Achetées - Commercial")))
        ' The list mixes live animals with animal products. Here that means pollen and wax;
        ' further down it also covers milk, eggs, semen, embryos and velvet. A caller that wants
        ' animals alone cannot rely on the leading word of the label.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bees, Leafcutter Overwintered", "Abeilles, Découpeuses Hivernante")))
        ' Leafcutter bees form a separate pair from the plain bee entries, and each pair has an
        ' "Overwintered" variant. None of the six bee entries, indexes 71 to 76, has a breeding
        ' line, and only "Bees, Purchased" has an origin.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bees, Leafcutter", "Abeilles, Découpeuses")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bees, Overwintered", "Abeilles, Hivernante")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bees, Pollen", "Abeilles, Pollen")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bees, Purchased", "Abeilles, Achetées")))
        ' This French label contains a straight apostrophe in "Cire d'abeille". Inside a Visual
        ' Basic double-quoted string that character needs no escaping; only a double quote would
        ' have to be written twice.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bees, Wax", "Abeilles, Cire d'abeille")))
        ' Bison entries follow the beef layout (bulls, calves, cows, heifers). Calves appear both
        ' unsexed and split into Female and Male, so a sexed calf and an unsexed one are separate
        ' entries.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Bulls, Culls - Commercial", "Bison, Taureaux, Écarter - Commercial")))
        ' The 35 bison entries run from index 77 to 111. They are eleven bulls (77 to 87), nine
        ' calves (88 to 96), five cows (97 to 101) and ten heifers (102 to 111).
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Bulls, Culls - Purebred", "Bison, Taureaux, Écarter - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Bulls, Homeraised - Commercial", "Bison, Taureaux, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Bulls, Purchased - Commercial", "Bison, Taureaux, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Bulls, Purchased - Purebred", "Bison, Taureaux, Achetées  - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Bulls, Yearling  - Homeraised - Commercial", "Bison, Taureaux, Antenais - Élevage maison")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Bulls, Yearling  - Purchased - Commercial", "Bison, Taureaux, Antenais - Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Bulls, Yearling -  Purchased - Purebred", "Bison, Taureaux, Antenais - Achetées, pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Bulls, Yearling - Homeraised - Commercial", "Bison, Taureaux, Antenais - Élevage maison")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Bulls, Yearling - Purchased - Commercial", "Bison, Taureaux, Antenais - Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Bulls, Yearling - Purchased - Purebred", "Bison, Taureaux, Antenais - Achetées, pure race")))
        ' Sexed calves put Female or Male before the origin, joined by " - ", which gives three
        ' dash-separated parts after "Calves", as in "Female - Homeraised - Commercial". The
        ' French mirrors this with "Femelle" or "Mâle". The unsexed calf labels have only two such
        ' parts.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Calves, Female - Homeraised - Commercial", "Bison, Veaux, Femelle - Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Calves, Female - Homeraised - Purebred", "Bison, Veaux, Femelle - Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Calves, Female - Purchased - Commercial", "Bison, Veaux, Femelle - Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Calves, Female - Purchased - Purebred", "Bison, Veaux, Femelle - Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Calves, Homeraised - Commercial", "Bison, Veaux, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Calves, Male - Homeraised - Commercial", "Bison, Veaux, Mâle - Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Calves, Male - Homeraised - Purchased", "Bison, Veaux, Mâle - Élevage maison - Achetées")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Calves, Purchased - Commercial", "Bison, Veaux, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Calves, Purchased - Purebred", "Bison, Veaux, Achetées - pure race")))
        ' Bison cows have a single cull entry, Commercial only, whereas the bulls have culls in
        ' both lines.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Cows, Culls - Commercial", "Bison, Vache, Écarter - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Cows, Homeraised - Commercial", "Bison, Vache, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Cows, Homeraised - Purebred", "Bison, Vache, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Cows, Purchased - Commercial", "Bison, Vache, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Cows, Purchased - Purebred", "Bison, Vache, Achetées - pure race")))
        ' The four bred heifer entries cover both origins in both lines and use "Gestantes" for
        ' "Bred", as the beef cows and heifers do.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Heifers, Bred - Homeraised - Commercial", "Bison, Génisses, Gestantes - Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Heifers, Bred - Homeraised - Purebred", "Bison, Génisses, Gestantes - Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Heifers, Bred - Purchased - Commercial", "Bison, Génisses, Gestantes - Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Heifers, Bred - Purchased - Purebred", "Bison, Génisses, Gestantes - Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Heifers, Homeraised - Commercial", "Bison, Génisses, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Heifers, Purchased - Commercial", "Bison, Génisses, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Heifers, Yearling - Homeraised - Commercial", "Bison, Génisses, Antenais - Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Heifers, Yearling - Homeraised - Purebred", "Bison, Génisses, Antenais - Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Heifers, Yearling - Purchased - Commercial", "Bison, Génisses, Antenais - Achetées - Commercial")))
        ' This is the last bison entry, at index 111 with an empty start; the dairy entries start
        ' at 112.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Bison, Heifers, Yearling - Purchased - Purebred", "Bison, Génisses, Antenais - Achetées -  pure race")))

        ' Dairy cattle form a group separate from the beef entries above, even for the same animal
        ' class. The English label begins "Cattle, Dairy" and the French "Bovin laitier", so the
        ' leading words tell the two herds apart, not the class word.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Bulls, Culls - Commercial", "Bovin laitier, Taureaux, Écarter - Commercial")))
        ' All 36 dairy entries, indexes 112 to 147, start with the two English parts "Cattle,
        ' Dairy" but the single French part "Bovin laitier". Each French dairy label therefore has
        ' one fewer comma-separated part than its English label. Code that picks a part by
        ' position must count differently for each language here.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Bulls, Culls - Purebred", "Bovin laitier, Taureaux, Écarter - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Bulls, Homeraised - Commercial", "Bovin laitier, Taureaux, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Bulls, Homeraised - Purebred", "Bovin laitier, Taureaux, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Bulls, Purchased - Commercial", "Bovin laitier, Taureaux, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Bulls, Purchased - Purebred", "Bovin laitier, Taureaux, Achetées  - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Calves, Female - Homeraised - Commercial", "Bovin laitier, Veaux, Femelle - Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Calves, Female - Homeraised - Purebred", "Bovin laitier, Veaux, Femelle - Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Calves, Female - Purchased - Commercial", "Bovin laitier, Veaux, Femelle - Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Calves, Female - Purchased - Purebred", "Bovin laitier, Veaux, Femelle - Achetées - pure race")))
        ' Unsexed dairy calves come in both lines for each origin: indexes 122 to 123 are
        ' homeraised and 127 to 128 are purchased. Female calves come before the homeraised pair
        ' and male calves between the homeraised and purchased pairs, following the alphabetical
        ' order of "Female", "Homeraised", "Male" and "Purchased".
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Calves, Homeraised - Commercial", "Bovin laitier, Veaux, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Calves, Homeraised - Purebred", "Bovin laitier, Veaux, Élevage maison - pure race")))
        ' Male dairy calves have three entries, against four for female calves. There is no
        ' homeraised purebred male calf, so a lookup for that combination finds nothing in this
        ' group.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Calves, Male - Homeraised - Commercial", "Bovin laitier, Veaux, Mâle - Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Calves, Male - Purchased - Commercial", "Bovin laitier, Veaux, Mâle - Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Calves, Male - Purchased - Purebred", "Bovin laitier, Veaux, Mâle - Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Calves, Purchased - Commercial", "Bovin laitier, Veaux, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Calves, Purchased - Purebred", "Bovin laitier, Veaux, Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Cows, Culls - Commercial", "Bovin laitier, Vache, Écarter - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Cows, Culls - Purebred", "Bovin laitier, Vache, Écarter - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Cows, Homeraised - Commercial", "Bovin laitier, Vache, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Cows, Homeraised - Purebred", "Bovin laitier, Vache, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Cows, Purchased - Commercial", "Bovin laitier, Vache, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Cows, Purchased - Purebred", "Bovin laitier, Vache, Achetées - pure race")))
        ' The French for "Purebred" is written "Pure Race" on the embryo line below, "Pure race"
        ' on the milk and semen lines, and "pure race" on the animal entries. An exact,
        ' case-sensitive match on French text has to use the form found on the line it wants.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Embryos, Commercial", "Bovin laitier, Embryons, Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Embryos, Purebred", "Bovin laitier, Embryons, Pure Race")))
        ' Non-yearling dairy heifers have three entries (homeraised Commercial, plus purchased in
        ' both lines), and yearlings have four. The dairy group has no bred status for heifers or
        ' cows, unlike the beef and bison groups.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Heifers, Homeraised - Commercial", "Bovin laitier, Génisses, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Heifers, Purchased - Commercial", "Bovin laitier, Génisses, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Heifers, Purchased - Purebred", "Bovin laitier, Génisses, Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Heifers, Yearling - Homeraised - Commercial", "Bovin laitier, Génisses, Antenais - Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Heifers, Yearling - Homeraised - Purebred", "Bovin laitier, Génisses, Antenais - Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Heifers, Yearling - Purchased - Commercial", "Bovin laitier, Génisses, Antenais - Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Heifers, Yearling - Purchased - Purebred", "Bovin laitier, Génisses, Antenais - Achetées -  pure race")))
        ' Milk, embryos and semen for dairy cattle each come as a Commercial and a Purebred pair
        ' with no origin part.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Milk, Commercial", "Bovin laitier, Lait, Commercial")))
        ' Dairy milk takes indexes 144 and 145, one per breeding line. The separate "Dairy Milk
        ' (Non-supply managed), N/A" entry at index 157 has no line at all.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Milk, Purebred", "Bovin laitier, Lait, Pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Semen, Commercial", "Bovin laitier, Semence, Commercial")))
        ' With an empty start this is index 147, the last dairy entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Cattle, Dairy, Semen, Purebred", "Bovin laitier, Semence, Pure race")))

        ' The "(Non-supply managed)" qualifier is the only thing separating these entries from the
        ' plain "Chickens" entries below. The same qualifier appears for dairy milk and turkeys,
        ' so keep it word for word in both languages. The French text uses the typographic
        ' apostrophe (’) rather than ', so this file has to stay in an encoding that preserves it
        ' along with the accented letters.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens (Non-supply managed), Broiler", "Poulets (non soumis à la gestion de l’offre), à griller")))
        ' Each qualified chicken class (Broiler, Pullet, Roaster) has a plain counterpart a few
        ' entries down. In English the two members of a pair differ only by the parenthesised
        ' qualifier. The French leads differ too: the qualified entries use the plural "Poulets"
        ' and the plain ones the singular "Poulet".
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens (Non-supply managed), Pullet", "Poulets (non soumis à la gestion de l’offre), Poulette")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens (Non-supply managed), Roaster", "Poulets (non soumis à la gestion de l’offre), Rôtissoire")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens Eggs (Non-supply managed), N/A", "Poulets à griller et poulettes (non soumis à la gestion de l’offre), S/O")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Broiler", "Poulet, Poulet à griller")))
        ' "Chickens, Layer", at index 153, has no non-supply-managed counterpart, because the
        ' qualified chicken set covers only Broiler, Pullet and Roaster, plus eggs.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Layer", "Poulet, Pondeuse")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Pullet", "Poulet, Poulette")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Roaster", "Poulet, Poulet, à rôtir")))
        ' Egg entries exist for chickens, ducks, geese and turkeys. The plain chicken, goose and
        ' turkey egg entries end in Commercial, "Ducks, Eggs" has no line, and the qualified
        ' chicken eggs end in N/A.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Eggs, Commercial", "Poulet, Oeufs, Commercial")))
        ' Although it concerns dairy milk, this entry sits among the chickens at index 157, not in
        ' the "Cattle, Dairy" group, because its English label starts with "Dairy". That word
        ' sorts after "Chickens" and before "Deer".
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dairy Milk (Non-supply managed), N/A", "Lait de vache (non soumis à la gestion de l’offre), S/O")))
        ' Deer entries use Bucks, Does and Fawns rather than the Bulls/Cows/Calves wording of the
        ' cattle-like groups. In French, Bucks and Does become "Mâle" and "Femelle".
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Bucks, Culls - Commercial", "Cerf, Mâle, Écarter - Commercial")))
        ' The thirteen deer entries run from index 158 to 170 with "Cerf" as the French lead. They
        ' are seven bucks, three does and three fawns.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Bucks, Culls - Purebred", "Cerf, Mâle, Écarter - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Bucks, Homeraised - Commercial", "Cerf, Mâle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Bucks, Homeraised - Purebred", "Cerf, Mâle, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Bucks, Yearling  - Purchased - Commercial", "Cerf, Mâle, Antenais - Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Bucks, Yearling -  Purchased - Purebred", "Cerf, Mâle, Antenais - Achetées, pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Bucks, Yearling - Homeraised - Commercial", "Cerf, Mâle, Antenais - Élevage maison")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Does, Culls - Commercial", "Cerf, Femelle, Écarter - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Does, Homeraised - Commercial", "Cerf, Femelle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Does, Homeraised - Purchased", "Cerf, Femelle, Élevage maison - Achetées")))
        ' Fawns ("Faons") have no sex split. They come as one homeraised Commercial entry and
        ' purchased entries in both lines.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Fawns, Homeraised - Commercial", "Cerf, Faons, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Fawns, Purchased - Commercial", "Cerf, Faons, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Fawns, Purchased - Purebred", "Cerf, Faons, Achetées - Pure race")))
        ' Dogs, donkeys and ducks, indexes 171 to 176, have no animal-class part. Each label goes
        ' straight from the species to an origin, a line or a product, as in "Donkey, Homeraised -
        ' Commercial".
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Dogs, Commercial", "Chiens, Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Homeraised - Commercial", "Ane, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Donkey, Purchased - Commercial", "Ane, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Eggs", "Canard, Oeufs")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Homeraised - Commercial", "Canard, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ducks, Purchased - Commercial", "Canard, Achetées - Commercial")))

        ' Elk entries follow the bison layout and add embryos, semen and velvet, each as a
        ' Commercial/Purebred pair or a single Commercial entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Bulls, Culls - Commercial", "Wapiti, Taureaux, Écarter - Commercial")))
        ' The 34 elk entries run from index 177 to 210 with "Wapiti" as the French lead. The
        ' products are placed by English alphabetical order among the animal classes: Bulls,
        ' Calves, Cows, Embryos, Heifers, Semen, Velvet.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Bulls, Culls - Purebred", "Wapiti, Taureaux, Écarter - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Bulls, Homeraised - Commercial", "Wapiti, Taureaux, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Bulls, Purchased - Commercial", "Wapiti, Taureaux, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Bulls, Purchased - Purebred", "Wapiti, Taureaux, Achetées  - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Bulls, Yearling - Homeraised - Commercial", "Wapiti, Taureaux, Antenais - Élevage maison")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Bulls, Yearling - Purchased - Commercial", "Wapiti, Taureaux, Antenais - Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Bulls, Yearling - Purchased - Purebred", "Wapiti, Taureaux, Antenais - Achetées, pure race")))
        ' Elk calves have eleven entries: four female, four unsexed and three male. There is no
        ' homeraised purebred male calf, the same gap as in the dairy calves.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Calves, Female - Homeraised - Commercial", "Wapiti, Veaux, Femelle - Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Calves, Female - Homeraised - Purebred", "Wapiti, Veaux, Femelle - Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Calves, Female - Purchased - Commercial", "Wapiti, Veaux, Femelle - Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Calves, Female - Purchased - Purebred", "Wapiti, Veaux, Femelle - Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Calves, Homeraised - Commercial", "Wapiti, Veaux, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Calves, Homeraised - Purebred", "Wapiti, Veaux, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Calves, Male - Homeraised - Commercial", "Wapiti, Veaux, Mâle - Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Calves, Male - Purchased - Commercial", "Wapiti, Veaux, Mâle - Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Calves, Male - Purchased - Purebred", "Wapiti, Veaux, Mâle - Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Calves, Purchased - Commercial", "Wapiti, Veaux, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Calves, Purchased - Purebred", "Wapiti, Veaux, Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Cows, Culls - Commercial", "Wapiti, Vache, Écarter - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Cows, Homeraised - Commercial", "Wapiti, Vache, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Cows, Homeraised - Purebred", "Wapiti, Vache, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Cows, Purchased - Commercial", "Wapiti, Vache, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Cows, Purchased - Purebred", "Wapiti, Vache, Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Embryos, Commercial", "Wapiti, Embryons, Commercial")))
        ' Elk embryos, at index 202, write Purebred as "Pure Race", like the dairy embryos, while
        ' the elk semen entries a few lines down use "Pure race".
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Embryos, Purebred", "Wapiti, Embryons, Pure Race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Heifers, Homeraised - Commercial", "Wapiti, Génisses, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Heifers, Purchased - Commercial", "Wapiti, Génisses, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Heifers, Yearling - Homeraised - Commercial", "Wapiti, Génisses, Antenais - Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Heifers, Yearling - Purchased - Commercial", "Wapiti, Génisses, Antenais - Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Heifers, Yearling - Purchased - Purebred", "Wapiti, Génisses, Antenais - Achetées -  pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Semen, Commercial", "Wapiti, Semence, Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Semen, Purebred", "Wapiti, Semence, Pure race")))
        ' Velvet ("Velours") has only a Commercial entry. This is index 210, the last elk entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Velvet, Commercial", "Wapiti, Velours, Commercial")))

        ' The emu group is split first by life stage (Breeder, Chicks, Yearlings), then by sex for
        ' breeders and yearlings, then by origin and breeding line. The ostrich and rhea groups
        ' below use the same layout.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Breeder, Female, Homeraised - Commercial", "Emeu, Éleveurs, Femelle, Élevage maison - Commercial")))
        ' The 20 emu entries, indexes 211 to 230, use "Emeu" in French, with "Éleveurs" for
        ' Breeder, "Poussin" for Chicks and "Antenais" for Yearlings. The sex is a comma-separated
        ' part of its own ("Female, Homeraised - Commercial"). It is not joined by " - " as in the
        ' sexed calf entries of the mammal groups.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Breeder, Female, Purchased - Commercial", "Emeu, Éleveurs, Femelle, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Breeder, Female, Purchased - Purebred", "Emeu, Éleveurs, Femelle, Achetées -   pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Breeder, Female, Purchased - Purebred", "Emeu, Éleveurs, Femelle, Achetées -  pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Breeder, Male, Homeraised - Commercial", "Emeu, Éleveurs, Mâle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Breeder, Male, Homeraised - Purebred", "Emeu, Éleveurs, Mâle, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Breeder, Male, Purchased - Commercial", "Emeu, Éleveurs, Mâle, Achetées -  Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Breeder, Male, Purchased - Purebred", "Emeu, Éleveurs, Mâle, Achetées -   pure race")))
        ' Chicks have no sex part, so they take four entries, both origins in both lines, against
        ' eight each for breeders and yearlings.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Chicks, Homeraised - Commercial", "Emeu, Poussin, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Chicks, Homeraised - Purebred", "Emeu, Poussin, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Chicks, Purchased - Commercial", "Emeu, Poussin, Achetées -  Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Chicks, Purchased - Purebred", "Emeu, Poussin, Achetées -   pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Yearlings, Female, Homeraised - Commercial", "Emeu, Antenais, Femelle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Yearlings, Female, Homeraised - Purebred", "Emeu, Antenais, Femelle, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Yearlings, Female, Purchased - Commercial", "Emeu, Antenais, Femelle, Achetées -  Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Yearlings, Female, Purchased - Purebred", "Emeu, Antenais, Femelle, Achetées -   pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Yearlings, Male, Homeraised - Commercial", "Emeu, Antenais, Mâle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Yearlings, Male, Homeraised - Purebred", "Emeu, Antenais, Mâle, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Yearlings, Male, Purchased - Commercial", "Emeu, Antenais, Mâle, Achetées -  Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Emu, Yearlings, Male, Purchased - Purebred", "Emeu, Antenais, Mâle, Achetées -   pure race")))

        ' Geese, like ducks and turkeys, have one Homeraised and one Purchased entry plus an eggs
        ' entry, with no Purebred split.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Homeraised - Commercial", "Oie, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Purchased - Commercial", "Oie, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Purchased - Commercial", "Oie, Achetées -Commercial")))
        ' Geese occupy indexes 231 to 234 with "Oie" in French, and this eggs entry is the last of
        ' them.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Geese, Eggs, Commercial", "Oie, Oeufs, Commercial")))

        ' Goat entries are grouped as Bucks, Does, dairy Does and Kids. Dairy does carry "Laitier"
        ' in the French text, which is what separates them from the plain Does entries.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Bucks, Culls - Commercial", "Chevre, Mâle, Écarter - Commercial")))
        ' The 22 goat entries, indexes 235 to 256, use "Chevre" as the French lead. They use
        ' "Mâle" and "Femelle" for bucks and does, as the deer entries do, and "Chevreau" for
        ' kids.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Bucks, Culls - Purebred", "Chevre, Mâle, Écarter - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Bucks, Homeraised - Commercial", "Chevre, Mâle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Bucks, Purchased - Commercial", "Chevre, Mâle, Achetées - Commercial")))
        ' In the purchased purebred goat labels the French joins origin and line with ", "
        ' ("Achetées, pure race") where the English uses " - ". These French labels therefore have
        ' one more comma-separated part than the English. The same form recurs in several hog and
        ' horse entries below.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Bucks, Purchased - Purebred", "Chevre, Mâle, Achetées, pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Does, Culls - Commercial", "Chevre, Femelle, Écarter - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Does, Culls - Purebred", "Chevre, Femelle, Écarter - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Does, Homeraised - Commercial", "Chevre, Femelle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Does, Purchased - Commercial", "Chevre, Femelle, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Does, Purchased - Purebred", "Chevre, Femelle, Achetées, pure race")))
        ' The five dairy-doe entries, indexes 245 to 249, add "Dairy" / "Laitier" as a part of its
        ' own after the class. Each therefore has one more comma-separated part than the plain doe
        ' entry with the same origin and line just above.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Does, Dairy, Culls - Commercial", "Chevre, Femelle, Laitier, Écarter - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Does, Dairy, Culls - Purebred", "Chevre, Femelle, Laitier, Écarter - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Does, Dairy, Homeraised - Commercial", "Chevre, Femelle, Laitier, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Does, Dairy, Purchased - Commercial", "Chevre, Femelle, Laitier, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Does, Dairy, Purchased - Purebred", "Chevre, Femelle, Laitier, Achetées, pure race")))
        ' Kids have culls in both lines, but each origin appears only as Commercial.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Kids, Culls - Commercial", "Chevre, Chevreau, Écarter - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Kids, Culls - Purebred", "Chevre, Chevreau, Écarter - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Kids, Homeraised - Commercial", "Chevre, Chevreau, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Kids, Purchased - Commercial", "Chevre, Chevreau, Achetées - Commercial")))
        ' Goat milk, at index 254, has only a Commercial entry, while dairy cattle milk has both
        ' lines.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Milk, Commercial", "Chevre, Lait, Commercial")))
        ' The Wethers entries here and for sheep carry no Homeraised/Purchased origin, only
        ' Commercial or Purebred.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Wethers, Commercial", "Chevre, Laine, Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Goats, Wethers, Purebred", "Chevre, Laine, Pure race")))

        ' The 49 hog entries run from index 257 to 305. These cull entries use the English word
        ' "Cull" and the French endings "verrats de réforme" or "truie de reforme", not the
        ' "Culls" / "Écarter" wording of the boar and sow entries further down. A search for hog
        ' culls in either language has to try both wordings.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Cull Boars", "Sanglier, verrats de réforme")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Cull Boars", "Sanglier, verrats de réforme")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Cull Sows", "Sanglier, truie de reforme")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Cull Sows", "Sanglier, truie de reforme")))
        ' Hog weight bands are in kilograms and run Birth-8, 9-22, 23-68 and 69-110. In that
        ' scheme a 22 kg pig sits in the weaner band and a 23 kg one in the grower band. The
        ' entries are listed finishers, growers, market, nursing, weaners, which is not weight
        ' order. As with the pound bands, the ranges exist only in the label text, and nothing
        ' here classifies by weight.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Finishers 69kg - 110kg", "Sanglier, de finition 69kg - 110kg")))
        ' Unlike the pound bands, the kilogram bands keep the same digit form in French as in
        ' English ("23kg - 68kg"). By the label text, a 68 kg pig falls in this band at index 262
        ' and a 69 kg pig falls in the finisher band at index 261.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Growers 23kg - 68kg", "Sanglier, de croissance 23kg - 68kg")))
        ' "Hogs, Market" carries no weight range in either language, so it has no place in the
        ' kilogram sequence of the entries around it.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Market", "Sanglier, marché")))
        ' This band's lower bound is the word "Birth" ("naissance") rather than a number. Code
        ' reading the range from the label finds a numeric upper bound of 8 kg but no numeric
        ' lower bound.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Nursing, Birth - 8kg", "Sanglier, nourrir, naissance - 8kg")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Weaners 9kg - 22kg", "Sanglier, porcelet sevre 9kg - 22kg")))
        ' From here the hog entries use "Porcs" in French, while the weight-band entries above and
        ' the breeder entries below use "Sanglier". Both sets begin with "Hogs" in English.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Barrows, Purchased - Commercial", "Porcs , Castrats, Achetées - Commercial")))
        ' Barrows ("Castrats") appear only as purchased, in both lines; there is no homeraised
        ' barrow entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Barrows, Purchased - Purebred", "Porcs , Castrats, Achetées - Pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Boars, Culls - Commercial", "Porcs , Verrat, Écarter - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Boars, Culls - Purebred", "Porcs , Verrat, Écarter - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Boars, Homeraised - Commercial", "Porcs , Verrat, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Boars, Homeraised - Purebred", "Porcs , Verrat, Élevage maison -  pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Boars, Homeraised - Purebred", "Porcs , Verrat, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Boars, Purchased - Commercial", "Porcs , Verrat, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Boars, Purchased - Purebred", "Porcs , Verrat, Achetées, pure race")))
        ' Finishers, growers, markets, nursing and weaners each have three origin entries here:
        ' homeraised Commercial, and purchased in both lines. They are separate from the
        ' weight-band entries near index 261 that name the same stages. A finisher can therefore
        ' match index 261 by band, or indexes 275 to 277 by origin.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Finishers, Homeraised - Commercial", "Porcs, de finition, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Finishers, Purchased - Commercial", "Porcs, de finition, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Finishers, Purchased - Purebred", "Porcs, de finition, Achetées, pure race")))
        ' The Genetics Companies and Pure/Crossbred Breeders sets each cover boars, bred sows and
        ' open gilts with the same French endings. The middle part of the label is the only thing
        ' that tells the two sets apart.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Genetics Companies, Boars", "Sanglier, Compagnies De la Génétique, Verrats")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Genetics Companies, Bred Sows", "Sanglier, Compagnies De la Génétique, Truies Multipliées")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Genetics Companies, Open Gilts", "Sanglier, Compagnies De la Génétique, Cochettes")))
        ' "Gilts" here and "Open Gilts" in the two breeder sets both become "Cochettes". In
        ' French, only the lead ("Porcs" or "Sanglier") and the middle part separate them.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Gilts, Homeraised - Commercial", "Porcs, Cochettes, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Gilts, Homeraised - Purebred", "Porcs, Cochettes, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Gilts, Purchased - Commercial", "Porcs, Cochettes, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Gilts, Purchased - Purebred", "Porcs, Cochettes, Achetées, pure race")))
        ' Growers here are "Engraissement" in French, while the weight-band grower entry at index
        ' 262 is "de croissance", so the two kinds of grower entry share no French word. Nursing
        ' likewise is "Allaitante" here and "nourrir" in its band entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Growers, Homeraised - Commercial", "Porcs, Engraissement, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Growers, Purchased - Commercial", "Porcs, Engraissement, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Growers, Purchased - Purebred", "Porcs, Engraissement, Achetées, pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Markets, Homeraised - Commercial", "Porcs, Marchés, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Markets, Purchased - Commercial", "Porcs, Marchés, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Markets, Purchased - Purebred", "Porcs, Marchés, Achetées, pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Nursing, Homeraised - Commercial", "Porcs, Allaitante, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Nursing, Purchased - Commercial", "Porcs, Allaitante, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Nursing, Purchased - Purebred", "Porcs, Allaitante, Achetées, pure race")))
        ' The breeder-set middle part again uses "/" inside one part, written "Pur/Métis
        ' gestantes" in French. Splitting on "/" would cut it, as it would the replacement-heifer
        ' labels.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Pure/Crossbred Breeders, Boars", "Sanglier, Pur/Métis gestantes, Verrats")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Pure/Crossbred Breeders, Bred Sows", "Sanglier, Pur/Métis gestantes, Truies Multipliées")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Pure/Crossbred Breeders, Open Gilts", "Sanglier, Pur/Métis gestantes, Cochettes")))
        ' Sows ("Truie") have the full grid of culls, homeraised and purchased in both lines: six
        ' entries, at indexes 297 to 302.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Sows, Culls - Commercial", "Porcs, Truie, Écarter - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Sows, Culls - Purebred", "Porcs, Truie, Écarter - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Sows, Homeraised - Commercial", "Porcs, Truie, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Sows, Homeraised - Purebred", "Porcs, Truie, Élevage maison -  pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Sows, Purchased - Commercial", "Porcs, Truie, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Sows, Purchased - Purebred", "Porcs, Truie, Achetées, pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Weaners, Homeraised - Commercial", "Porcs, Sevré, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Weaners, Purchased - Commercial", "Porcs, Sevré, Achetées - Commercial")))
        ' With an empty start this is index 305, the last hog entry. Its French "Sevré" differs
        ' from the "porcelet sevre" of the weaner band entry at index 265, so the two do not match
        ' on that word.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Hogs, Weaners, Purchased - Purebred", "Porcs, Sevré, Achetées, pure race")))
        ' Horse entries without a class word (Homeraised, Purchased) sit beside class-specific
        ' ones (colts, fillies, foals, geldings, stallions). A caller that expects every horse
        ' entry to name a class will not find one on these.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Homeraised - Commercial", "Cheval, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Homeraised - Purebred", "Cheval, Élevage maison - pure race")))
        ' This is an animal-product entry with no origin or breeding-line part.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Pregnant Mares Urine", "Cheval, Urine enceinte de juments")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Purchased - Commercial", "Cheval, Achetées - Commercial")))
        ' Colts become "Poulain" and foals "Poulains", so their French class words differ only by
        ' a final s. A case-insensitive "contains Poulain" test matches both classes.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Colts, Homeraised - Commercial", "Cheval, Poulain, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Colts, Purchased - Commercial", "Cheval, Poulain, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Colts, Purchased - Purebred", "Cheval, Poulain, Achetées, pure race")))
        ' Horse embryos come in both lines with no origin part, and the French Purebred here is
        ' "Pure race".
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Embryos, Commercial", "Cheval, Embryons, Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Embryos, Purebred", "Cheval, Embryons, Pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Fillies, Homeraised - Commercial", "Cheval, Pouliches, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Fillies, Purchased - Commercial", "Cheval, Pouliches, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Fillies, Purchased - Purebred", "Cheval, Pouliches, Achetées, pure race")))
        ' Foals have only a homeraised Commercial entry, while colts, fillies, geldings and
        ' stallions each have three.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Foals, Homeraised - Commercial", "Cheval, Poulains, Élevage maison - Commercial")))
        ' Geldings become "châtré", the only horse class word in the French text that is written
        ' in lower case.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Geldings, Homeraised - Commercial", "Cheval, châtré, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Geldings, Purchased - Commercial", "Cheval, châtré, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Geldings, Purchased - Purebred", "Cheval, châtré, Achetées, pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Stallions, Homeraised - Commercial", "Cheval, Étalons, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Stallions, Purchased - Commercial", "Cheval, Étalons, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Horses, Stallions, Purchased - Purebred", "Cheval, Étalons, Achetées - pure race")))

        ' Llama entries mirror the alpaca layout at the top (Crias, Dams, Sires), but these carry
        ' a Commercial/Purebred suffix that the alpaca labels do not.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Homeraised - Commercial", "Lama, Élevage maison - Commercial")))
        ' The twelve llama entries, indexes 325 to 336, give each of four classes (no class word,
        ' Crias, Dams, Sires) the same three entries: homeraised Commercial, and purchased in both
        ' lines. "Lama" is the French lead.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Purchased - Commercial", "Lama, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Purchased - Purebred", "Lama, Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Crias, Homeraised - Commercial", "Lama, Jeune, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Crias, Purchased - Commercial", "Lama, Jeune, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Crias, Purchased - Purebred", "Lama, Jeune, Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Dams, Homeraised - Commercial", "Lama, Dams, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Dams, Purchased - Commercial", "Lama, Dams, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Dams, Purchased - Purebred", "Lama, Dams, Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Sires, Homeraised - Commercial", "Lama, Sires, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Sires, Purchased - Commercial", "Lama, Sires, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Llama, Sires, Purchased - Purebred", "Lama, Sires, Achetées - pure race")))

        ' The 18 ostrich entries, indexes 337 to 354, use "Autruche" in French and the emu layout.
        ' Breeders have seven entries, with no female homeraised purebred entry.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Breeder, Female, Homeraised - Commercial", "Autruche, Éleveurs, Femelle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Breeder, Female, Purchased - Commercial", "Autruche, Éleveurs, Femelle, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Breeder, Female, Purchased - Purebred", "Autruche, Éleveurs, Femelle, Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Breeder, Male, Homeraised - Commercial", "Autruche, Éleveurs, Mâle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Breeder, Male, Homeraised - Purebred", "Autruche, Éleveurs, Mâle, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Breeder, Male, Purchased - Commercial", "Autruche, Éleveurs, Mâle, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Breeder, Male, Purchased - Purebred", "Autruche, Éleveurs, Mâle, Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Chicks, Homeraised - Commercial", "Autruche, Poussin, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Chicks, Homeraised - Purebred", "Autruche, Poussin, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Chicks, Purchased - Commercial", "Autruche, Poussin, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Chicks, Purchased - Purebred", "Autruche, Poussin, Achetées - pure race")))
        ' Yearlings also have seven entries, but here the missing combination is male homeraised
        ' purebred, not female, so the ostrich breeder and yearling grids differ.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Yearlings, Female, Homeraised - Commercial", "Autruche, Antenais, Femelle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Yearlings, Female, Homeraised - Purebred", "Autruche, Antenais, Femelle, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Yearlings, Female, Purchased - Commercial", "Autruche, Antenais, Femelle, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Yearlings, Female, Purchased - Purebred", "Autruche, Antenais, Femelle, Achetées -  pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Yearlings, Male, Homeraised - Commercial", "Autruche, Antenais, Mâle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Yearlings, Male, Purchased - Commercial", "Autruche, Antenais, Mâle, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Ostrich, Yearlings, Male, Purchased - Purebred", "Autruche, Antenais, Mâle, Achetées -  pure race")))

        ' Reindeer entries are Commercial throughout, with no Purebred variants, and otherwise
        ' follow the bison and elk layout.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Bulls, Culls - Commercial", "Caribou, Taureaux, Écarter - Commercial")))
        ' Reindeer become "Caribou" in French. The twelve entries, indexes 355 to 366, use the
        ' bison class words Bulls, Calves and Cows but have no heifer entries.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Bulls, Homeraised - Commercial", "Caribou, Taureaux, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Bulls, Purchased - Commercial", "Caribou, Taureaux, Achetées - Commercial")))
        ' Reindeer calves are Commercial only: female and male each appear with both origins, plus
        ' unsexed homeraised and purchased entries, six in all.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Calves, Female - Homeraised - Commercial", "Caribou, Veaux, Femelle - Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Calves, Female - Purchased - Commercial", "Caribou, Veaux, Femelle - Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Calves, Homeraised - Commercial", "Caribou, Veaux, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Calves, Male - Homeraised - Commercial", "Caribou, Veaux, Mâle - Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Calves, Male - Purchased - Commercial", "Caribou, Veaux, Mâle - Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Calves, Purchased - Commercial", "Caribou, Veaux, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Cows, Culls - Commercial", "Caribou, Vache, Écarter - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Cows, Homeraised - Commercial", "Caribou, Vache, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Reindeer, Cows, Purchased - Commercial", "Caribou, Vache, Achetées - Commercial")))

        ' The rhea entries, indexes 367 to 385, use "Nandous" in French. Their breeders and chicks
        ' match the ostrich set combination for combination.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Breeder, Female, Homeraised - Commercial", "Nandous, Éleveurs, Femelle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Breeder, Female, Purchased - Commercial", "Nandous, Éleveurs, Femelle, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Breeder, Female, Purchased - Purebred", "Nandous, Éleveurs, Femelle, Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Breeder, Male, Homeraised - Commercial", "Nandous, Éleveurs, Mâle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Breeder, Male, Homeraised - Purebred", "Nandous, Éleveurs, Mâle, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Breeder, Male, Purchased - Commercial", "Nandous, Éleveurs, Mâle, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Breeder, Male, Purchased - Purebred", "Nandous, Éleveurs, Mâle, Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Chicks, Homeraised - Commercial", "Nandous, Poussin, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Chicks, Homeraised - Purebred", "Nandous, Poussin, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Chicks, Purchased - Commercial", "Nandous, Poussin, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Chicks, Purchased - Purebred", "Nandous, Poussin, Achetées - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Yearlings, Female, Homeraised - Commercial", "Nandous, Antenais, Femelle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Yearlings, Female, Homeraised - Purebred", "Nandous, Antenais, Femelle, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Yearlings, Female, Purchased - Commercial", "Nandous, Antenais, Femelle, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Yearlings, Female, Purchased - Purebred", "Nandous, Antenais, Femelle, Achetées -  pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Yearlings, Male, Homeraised - Commercial", "Nandous, Antenais, Mâle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Yearlings, Male, Purchased - Commercial", "Nandous, Antenais, Mâle, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Yearlings, Male, Purchased - Commercial", "Nandous, Antenais, Mâle, Achetées- Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Rhea, Yearlings, Male, Purchased - Purebred", "Nandous, Antenais, Mâle, Achetées - pure race")))

        ' Sheep lambs appear once unsexed and again split into Female and Male, so three lamb
        ' entries can match the same origin and breeding line.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Ewes, Homeraised - Commercial", "Mouton, Brebis, Élevage maison - Commercial")))
        ' The 21 sheep entries, indexes 386 to 406, use "Mouton", with "Brebis" for ewes, "Agneau"
        ' for lambs and "Belier" for rams. Ewes and rams each have the full grid of both origins
        ' in both lines.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Ewes, Homeraised - Purebred", "Mouton, Brebis, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Ewes, Purchased - Commercial", "Mouton, Brebis, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Ewes, Purchased - Purebred", "Mouton, Brebis, Achetées -  pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Lambs, Homeraised - Commercial", "Mouton, Agneau, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Lambs, Homeraised - Purebred", "Mouton, Agneau, Élevage maison - pure race")))
        ' The unsexed lambs have no purchased purebred entry, while the female and male lambs each
        ' have all four origin-and-line combinations.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Lambs, Purchased - Commercial", "Mouton, Agneau, Achetées - Commercial")))
        ' Sexed lamb labels put the sex in its own comma-separated part ("Lambs, Female,
        ' Homeraised - Commercial"). This is the emu layout, not the " - " layout of the sexed
        ' calves.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Lambs, Female, Homeraised - Commercial", "Mouton, Agneau, Femelle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Lambs, Female, Homeraised - Purebred", "Mouton, Agneau, Femelle, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Lambs, Female, Purchased - Commercial", "Mouton, Agneau, Femelle, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Lambs, Female, Purchased - Purebred", "Mouton, Agneau, Femelle, Achetées -  pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Lambs, Male, Homeraised - Commercial", "Mouton, Agneau,Mâle, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Lambs, Male, Homeraised - Purebred", "Mouton, Agneau,Mâle, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Lambs, Male, Purchased - Commercial", "Mouton, Agneau,Mâle, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Lambs, Male, Purchased - Purebred", "Mouton, Agneau,Mâle, Achetées -  pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Rams, Homeraised - Commercial", "Mouton, Belier, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Rams, Homeraised - Purebred", "Mouton, Belier, Élevage maison - pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Rams, Purchased - Commercial", "Mouton, Belier, Achetées - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Rams, Purchased - Purebred", "Mouton, Belier, Achetées -  pure race")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Wethers, Commercial", "Mouton, Laine, Commercial")))
        ' This is index 406, the last sheep entry. The wethers pair ends the sheep group because
        ' "Wethers" sorts last among its class words.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Sheep, Wethers, Purebred", "Mouton, Laine, Pure race")))
        ' This is the last of the "(Non-supply managed)" entries. It is kept next to the plain
        ' turkey entries, while the chicken counterparts sit at the head of the chicken group.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys (Non-supply managed), N/A", "Dinde (non soumis à la gestion de l’offre), S/O")))
        ' Turkeys occupy indexes 407 to 410 and use "Dinde" in French for both the qualified and
        ' the plain entries. This differs from chickens, where the lead changes between "Poulets"
        ' and "Poulet".
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Homeraised - Commercial", "Dinde, Élevage maison - Commercial")))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Purchased - Commercial", "Dinde, Achetées - Commercial")))
        ' With an empty start this is index 410, so 411 entries come before the coded run.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Turkeys, Eggs, Commercial", "Dinde, Oeufs, Commercial")))

        ' Only the entries from here on pass a third argument, a commodity code given as a String.
        ' The entries above use the two-argument constructor and carry no code. Passing the code
        ' as text keeps it exactly as written rather than as a number. The codes ascend in the
        ' order listed, from 7677 to 8970, so a new coded entry with a higher code appended at the
        ' end keeps that run in order.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Broilers, Chicks Hatched, N/A", "Poulet, à griller, poussin né, S/O"), "7677"))
        ' The coded run takes indexes 411 to 422. This coded layer-chick label, at index 412,
        ' differs from the uncoded "Chickens, Layer" at index 153 ("Layers" is plural and "Chicks
        ' Hatched" is added). The two are therefore separate entries by label as well as by code,
        ' as are the coded broiler chicks and the uncoded "Chickens, Broiler" at index 152.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Chickens, Layers, Chicks Hatched, N/A", "Poulet, pondeuse, poussin né, S/O"), "7678"))
        ' Pheasants appear only among the coded entries, at indexes 413 and 414; no uncoded
        ' pheasant group exists above.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, Ring Neck, Broilers, N/A", "Faisan de Colchide, à griller, S/O"), "7811"))
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Pheasant, White, Broilers, N/A", "Faisan Blanc à griller, S/O"), "7813"))
        ' These coded labels end in N/A / S/O like several uncoded entries above. The suffix alone
        ' therefore does not mark an entry as coded; the presence of the third argument does.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Beef, Embryo, N/A", "Bovin de race, embryon, S/O"), "8071"))
        ' Deer semen, at index 416, has no uncoded counterpart in the deer group at indexes 158 to
        ' 170, which lists only bucks, does and fawns.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Semen, N/A", "Cerf, semence, S/O"), "8419"))
        ' Hunt entries (deer bucks, red deer bulls, elk bulls) appear in this list only as coded
        ' entries, with no uncoded counterpart above.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Deer, Hunt, Bucks, N/A", "Cerf, mâle (chasse), S/O"), "8421"))
        ' "Red Deer" is a species name used nowhere else in the list. Its French lead "Cerf
        ' élaphe" starts with the same word "Cerf" as the deer entries, so a French search on the
        ' lead word "Cerf" returns both species.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Red Deer, Hunt, Bulls, N/A", "Cerf élaphe, chasse, mâles, S/O"), "8436"))
        ' Elk hunt bulls, at index 419, use "mâles" where the uncoded elk bulls use "Taureaux", so
        ' the French class word alone does not link them.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Elk, Hunt, Bulls, N/A", "Wapiti, chasse, mâles, S/O"), "8453"))
        ' The French text here again uses the typographic apostrophe (’), which depends on the
        ' file encoding being kept.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Horses, Slaughter, N/A", "Cheval, pure race, d’abattage, S/O"), "8582"))
        ' In the coded purebred entries, "Purebred" leads the English species part ("Purebred
        ' Goats"), whereas the uncoded goat entries end with it. The French keeps "pure race"
        ' after the species. A search for goat entries by the leading word "Goats" therefore
        ' misses this entry at index 421.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Goats, Feeder, Kids, N/A", "Chèvre, pure race d’engraissement, chevreau, S/O"), "8920"))
        ' This is the last of the 423 entries the method appends. With an empty list passed in,
        ' lst.Count is 423 on return and this entry is at index 422.
        lst.Add(New clsGXAgriStabilityCommodities(3, utlCmn.Translate("Purebred Sheep, Feeder, Lambs, N/A", "Mouton, pure race, d’engraissement, agneau, S/O"), "8970"))

    End Sub
#End Region

End Class
