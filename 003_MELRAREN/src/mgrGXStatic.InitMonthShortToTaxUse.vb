' Builds the fixed lookup lists held in the shared mdicSLists dictionary, with one private shared
' initializer for each genmSStatic key. Each list is a List(Of GARDENIA.AEListItemString) whose
' rows carry a code key, an English label and a French label. Some rows are clsGXPayCycle,
' clsGXROEPayPeriod or clsGXTaxesColumnTrans objects, which the list accepts and which carry extra
' values. Most initializers build their list only when the key is absent, so repeat calls keep the
' first list. The five lists whose labels go through StTax (PSTBasis, PSTDetail, RemittanceType,
' TaxesColumn, TaxesColumnTrans) are removed and rebuilt on every call, so their labels follow
' whatever StTax returns at that moment. Every initializer registers its empty list before filling
' it, so the stored entry and the filled list are the same object.
Partial Friend Class mgrGXStatic

#Region "Init Internal Lists Functions"
    ''' <summary>
    ''' The twelve keys are unpadded strings "1" to "12" in calendar order, so a lookup must use
    ''' "1", not "01". When MonthShort is already present the method does nothing, so a later call
    ''' never resets or duplicates the rows.
    ''' </summary>
    Private Shared Sub InitMonthShort()
        If mdicSLists.ContainsKey(genmSStatic.MonthShort) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            ' The list goes into the dictionary before any row is added; since the dictionary
            ' holds this same List object, the rows added below land in the stored entry. If a row
            ' constructor threw partway through, the partly filled list would stay registered and
            ' the ContainsKey check would skip rebuilding it on the next call.
            mdicSLists.Add(genmSStatic.MonthShort, lst)

            'If User changes lngLanguage code, MUST update this function as well as '
            'functions geseNumberToMonth, gesbConvertToMonth, and gesdGetThisMonthAndYear'
            lst.Add(New GARDENIA.AEListItemString("1", "Jan", "Janv."))
            lst.Add(New GARDENIA.AEListItemString("2", "Feb", "Févr."))
            lst.Add(New GARDENIA.AEListItemString("3", "Mar", "Mars"))
            lst.Add(New GARDENIA.AEListItemString("4", "Apr", "Avr."))
            lst.Add(New GARDENIA.AEListItemString("5", "May", "Mai"))
            lst.Add(New GARDENIA.AEListItemString("6", "Jun", "Juin"))
            lst.Add(New GARDENIA.AEListItemString("7", "Jul", "Juill."))
            lst.Add(New GARDENIA.AEListItemString("8", "Aug", "Août"))
            lst.Add(New GARDENIA.AEListItemString("9", "Sep", "Sept."))
            lst.Add(New GARDENIA.AEListItemString("10", "Oct", "Oct."))
            lst.Add(New GARDENIA.AEListItemString("11", "Nov", "Nov."))
            lst.Add(New GARDENIA.AEListItemString("12", "Dec", "Déc."))
        End If
    End Sub

    ''' <summary>
    ''' Keys are numeric codes of 2 to 6 digits, and each code is repeated at the start of both
    ''' labels. In the French label of "11", ChrW(&amp;HA0) is a no-break space where every other
    ''' row uses an ordinary space, so text matching on that label has to allow for it.
    ''' </summary>
    Private Shared Sub InitNAICSCode()
        If mdicSLists.ContainsKey(genmSStatic.NAICSCode) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.NAICSCode, lst)

            ' The empty key comes first, ahead of every real code, and gives the list a
            ' no-selection choice labelled <None> / <Aucune>.
            lst.Add(New GARDENIA.AEListItemString("", "<None>", "<Aucune>"))

            'Agriculture, Forestry, Fishing and Hunting (11)
            lst.Add(New GARDENIA.AEListItemString("11", "11 - Agriculture", "11 -" & ChrW(&HA0) & "Agriculture"))
            lst.Add(New GARDENIA.AEListItemString("111", "111 - Crop production", "111 - Cultures agricoles"))
            lst.Add(New GARDENIA.AEListItemString("112", "112 - Animal production and aquaculture", "112 - Élevage et aquaculture"))
            lst.Add(New GARDENIA.AEListItemString("113", "113 - Forestry and logging", "113 - Foresterie et exploitation forestière"))
            lst.Add(New GARDENIA.AEListItemString("1141", "1141 - Fishing", "1141 - Pêche"))

            'Manufacturing (31 - 33)
            lst.Add(New GARDENIA.AEListItemString("321111", "321111 - Sawmills (except shingle And shake mills)", "321111 - Scieries (sauf les usines de bardeaux et de bardeaux de fente)"))
            ' Rows keep the order in which they are written rather than a sorted order, so this
            ' five-digit code follows the six-digit 321111 instead of coming before it.
            lst.Add(New GARDENIA.AEListItemString("32211", "32211 - Pulp mills", "32211 - Usines de pâte à papier"))

        End If
    End Sub

    ''' <summary>
    ''' Keys are single letters, unique within this list. Rows P, B and D pass an empty French
    ''' label, unlike the other four. R and W don't match the first letters of their English labels,
    ''' so a code must be looked up here and can't be derived from its label.
    ''' </summary>
    Private Shared Sub InitPayChequeDetailType()
        If mdicSLists.ContainsKey(genmSStatic.PayChequeDetailType) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.PayChequeDetailType, lst)

            lst.Add(New GARDENIA.AEListItemString("P", "Pay", ""))
            lst.Add(New GARDENIA.AEListItemString("A", "Advance", "Avance"))
            lst.Add(New GARDENIA.AEListItemString("B", "Benefit", ""))
            lst.Add(New GARDENIA.AEListItemString("D", "Deduction", ""))
            lst.Add(New GARDENIA.AEListItemString("V", "Vacation Pay", "Indemnités de vacances payées"))
            lst.Add(New GARDENIA.AEListItemString("R", "Advance Repay", "Avance remboursée"))
            lst.Add(New GARDENIA.AEListItemString("W", "Vacation Retained", "Indemnités de vacances retenues"))

        End If
    End Sub

    ''' <summary>
    ''' A and V are also keys in the detail-type list above, where they mean advance and vacation
    ''' pay. Each list is stored and looked up under its own genmSStatic key, so the same letters
    ''' don't collide.
    ''' </summary>
    Private Shared Sub InitPayChequeType()
        If mdicSLists.ContainsKey(genmSStatic.PayChequeType) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.PayChequeType, lst)

            lst.Add(New GARDENIA.AEListItemString("R", "Regular", "Régulier"))
            lst.Add(New GARDENIA.AEListItemString("A", "Advance", "Avance"))
            lst.Add(New GARDENIA.AEListItemString("V", "Vacation", "Vacance"))

        End If
    End Sub

    ''' <summary>
    ''' Rows run in ascending order of periods per year, from 1 through 12, 24 and 26 to 52.
    ''' </summary>
    Private Shared Sub InitPayCycle()
        If mdicSLists.ContainsKey(genmSStatic.PayCycle) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.PayCycle, lst)

            ' The key string and the second argument carry the same number, matching the periods
            ' per year in the label (Weekly is 52). Change them together. The object goes into a
            ' list of GARDENIA.AEListItemString, so a caller needs a cast to reach clsGXPayCycle
            ' members.
            lst.Add(New clsGXPayCycle("1", 1, "Annual", "Annuel"))
            lst.Add(New clsGXPayCycle("12", 12, "Monthly", "Mensuel"))
            lst.Add(New clsGXPayCycle("24", 24, "Semi-monthly", "Bimensuel"))
            lst.Add(New clsGXPayCycle("26", 26, "Bi-weekly", "Toutes les deux semaines"))
            lst.Add(New clsGXPayCycle("52", 52, "Weekly", "Hebdomadaire"))

        End If
    End Sub

    ''' <summary>
    ''' Apart from the leading "" row labelled &lt;None&gt;, each key is repeated as both labels.
    ''' "R" and "R-1" are separate keys, so a lookup must match the whole string, not a prefix.
    ''' </summary>
    Private Shared Sub InitPayTypeRL1()
        If mdicSLists.ContainsKey(genmSStatic.PayTypeRL1) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.PayTypeRL1, lst)

            lst.Add(New GARDENIA.AEListItemString("", "<None>", "<Aucune>"))
            lst.Add(New GARDENIA.AEListItemString("A-1", "A-1", "A-1"))
            lst.Add(New GARDENIA.AEListItemString("A-2", "A-2", "A-2"))
            lst.Add(New GARDENIA.AEListItemString("M", "M", "M"))
            lst.Add(New GARDENIA.AEListItemString("O", "O", "O"))
            lst.Add(New GARDENIA.AEListItemString("Q", "Q", "Q"))
            lst.Add(New GARDENIA.AEListItemString("R", "R", "R"))
            lst.Add(New GARDENIA.AEListItemString("R-1", "R-1", "R-1"))
            lst.Add(New GARDENIA.AEListItemString("S", "S", "S"))
            lst.Add(New GARDENIA.AEListItemString("T", "T", "T"))
        End If
    End Sub

    ''' <summary>
    ''' Keys are two-digit codes that also begin both labels, after a "" row for no selection. The
    ''' rows are in ascending code order, from 42 to 88.
    ''' </summary>
    Private Shared Sub InitPayTypeT4()
        If mdicSLists.ContainsKey(genmSStatic.PayTypeT4) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.PayTypeT4, lst)

            lst.Add(New GARDENIA.AEListItemString("", "<None>", "<Aucune>"))
            lst.Add(New GARDENIA.AEListItemString("42", "42 - Commissions", "42 - Commissions"))
            lst.Add(New GARDENIA.AEListItemString("66", "66 - Eligible retiring allowance", "66 - Allocations de retraite admissibles"))
            lst.Add(New GARDENIA.AEListItemString("67", "67 - Non-eligible retiring allowance", "67 - Allocations de retraite non admissibles"))
            lst.Add(New GARDENIA.AEListItemString("69", "69 - Indian Act (exempt income) - Non-eligible retiring allowances", "69 - Loi sur les Indiens (revenu exonéré) - Allocations de retraite non admissibles"))
            lst.Add(New GARDENIA.AEListItemString("71", "71 - Indian Act (exempt income) - Employment", "71 - Loi sur les Indiens (revenu exonéré) - emploi"))
            lst.Add(New GARDENIA.AEListItemString("88", "88 - Indian Act (exempt income) - Self-employment", "88 - Loi sur les Indiens (revenu exonéré) - Travail indépendant"))

        End If
    End Sub

    ''' <summary>
    ''' Thirteen two-letter codes in alphabetical order, each with its full name in both languages.
    ''' InitProvinceCode holds the same thirteen keys in the same order, and nothing here ties the
    ''' two together, so a row added to one list has to be added to the other as well.
    ''' </summary>
    Private Shared Sub InitProvince()
        If mdicSLists.ContainsKey(genmSStatic.Province) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.Province, lst)

            lst.Add(New GARDENIA.AEListItemString("AB", "Alberta", "Alberta"))
            lst.Add(New GARDENIA.AEListItemString("BC", "British Columbia", "Colombie-Britannique"))
            lst.Add(New GARDENIA.AEListItemString("MB", "Manitoba", "Manitoba"))
            lst.Add(New GARDENIA.AEListItemString("NB", "New Brunswick", "Nouveau-Brunswick"))
            lst.Add(New GARDENIA.AEListItemString("NL", "Newfoundland and Labrador", "Terre-Neuve-et-Labrador"))
            lst.Add(New GARDENIA.AEListItemString("NS", "Nova Scotia", "Nouvelle-Écosse"))
            lst.Add(New GARDENIA.AEListItemString("NT", "Northwest Territories", "Territoires du Nord-Ouest"))
            lst.Add(New GARDENIA.AEListItemString("NU", "Nunavut", "Nunavut"))
            lst.Add(New GARDENIA.AEListItemString("ON", "Ontario", "Ontario"))
            lst.Add(New GARDENIA.AEListItemString("PE", "Prince Edward Island", "Île-du-Prince-Édouard"))
            lst.Add(New GARDENIA.AEListItemString("QC", "Quebec", "Québec"))
            lst.Add(New GARDENIA.AEListItemString("SK", "Saskatchewan", "Saskatchewan"))
            lst.Add(New GARDENIA.AEListItemString("YT", "Yukon", "Yukon"))

        End If
    End Sub

    ''' <summary>
    ''' Every row uses its key as both labels, so this list shows the bare two-letter code in either
    ''' language.
    ''' </summary>
    Private Shared Sub InitProvinceCode()
        If mdicSLists.ContainsKey(genmSStatic.ProvinceCode) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.ProvinceCode, lst)

            lst.Add(New GARDENIA.AEListItemString("AB", "AB", "AB"))
            lst.Add(New GARDENIA.AEListItemString("BC", "BC", "BC"))
            lst.Add(New GARDENIA.AEListItemString("MB", "MB", "MB"))
            lst.Add(New GARDENIA.AEListItemString("NB", "NB", "NB"))
            lst.Add(New GARDENIA.AEListItemString("NL", "NL", "NL"))
            lst.Add(New GARDENIA.AEListItemString("NS", "NS", "NS"))
            lst.Add(New GARDENIA.AEListItemString("NT", "NT", "NT"))
            lst.Add(New GARDENIA.AEListItemString("NU", "NU", "NU"))
            lst.Add(New GARDENIA.AEListItemString("ON", "ON", "ON"))
            lst.Add(New GARDENIA.AEListItemString("PE", "PE", "PE"))
            lst.Add(New GARDENIA.AEListItemString("QC", "QC", "QC"))
            lst.Add(New GARDENIA.AEListItemString("SK", "SK", "SK"))
            lst.Add(New GARDENIA.AEListItemString("YT", "YT", "YT"))
        End If
    End Sub

    ''' <summary>
    ''' This list isn't built once: it is dropped and recreated on every call, so its labels pass
    ''' through StTax again each time. A caller still holding the previous list object keeps the old
    ''' labels, because a new List replaces it in the dictionary rather than the old one being
    ''' refilled.
    ''' </summary>
    Private Shared Sub InitPSTBasis()
        If mdicSLists.ContainsKey(genmSStatic.PSTBasis) Then
            mdicSLists.Remove(genmSStatic.PSTBasis) 'Allows us to change the tax names
        End If
        Dim lst As New List(Of GARDENIA.AEListItemString)

        ' The removal above guarantees the key is absent at this point, so this Add runs on both
        ' the first call and every repeated call.
        mdicSLists.Add(genmSStatic.PSTBasis, lst)

        lst.Add(New GARDENIA.AEListItemString("A", "Amount", "Montant"))
        ' Only labels containing |GST| or |PST| tokens go through StTax. Row A has no token, so
        ' its labels are stored exactly as written.
        lst.Add(New GARDENIA.AEListItemString("T", StTax("Amount plus |GST|"), StTax("Montant plus |GST|")))
    End Sub

    ''' <summary>
    ''' Rebuilt on every call, like InitPSTBasis. Both rows pass their English and French labels
    ''' through StTax, because each label embeds the |PST| token; in the S labels the token appears
    ''' twice.
    ''' </summary>
    Private Shared Sub InitPSTDetail()
        If mdicSLists.ContainsKey(genmSStatic.PSTDetail) Then
            mdicSLists.Remove(genmSStatic.PSTDetail) 'Allows us to change the tax names
        End If
        Dim lst As New List(Of GARDENIA.AEListItemString)

        mdicSLists.Add(genmSStatic.PSTDetail, lst)

        lst.Add(New GARDENIA.AEListItemString("C", StTax("Combine |PST| with the transaction expense account"), StTax("Imputer la |PST| au compte de dépenses lié à la transaction")))
        lst.Add(New GARDENIA.AEListItemString("S", StTax("Separate |PST| to the |PST| Paid account"), StTax("Saisir la |PST| dans un compte de |PST| payée")))
    End Sub

    ''' <summary>
    ''' Built once and never passed through StTax. Each key equals its English label, while the
    ''' French label is a different abbreviation, so the key can't be taken from the French text.
    ''' </summary>
    Private Shared Sub InitPSTName()
        If mdicSLists.ContainsKey(genmSStatic.PSTName) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.PSTName, lst)

            lst.Add(New GARDENIA.AEListItemString("PST", "PST", "TVP"))
            lst.Add(New GARDENIA.AEListItemString("QST", "QST", "TVQ"))
            lst.Add(New GARDENIA.AEListItemString("RST", "RST", "TVD"))
            lst.Add(New GARDENIA.AEListItemString("SST", "SST", "TSS"))

        End If
    End Sub

    ''' <summary>
    ''' Rebuilt on every call. The G and S labels are simply what StTax returns for the bare |GST|
    ''' and |PST| tokens. P is plain text. All three French labels are empty.
    ''' </summary>
    Private Shared Sub InitRemittanceType()
        If mdicSLists.ContainsKey(genmSStatic.RemittanceType) Then
            mdicSLists.Remove(genmSStatic.RemittanceType) 'Allows us to change the tax names
        End If
        Dim lst As New List(Of GARDENIA.AEListItemString)

        mdicSLists.Add(genmSStatic.RemittanceType, lst)

        lst.Add(New GARDENIA.AEListItemString("G", StTax("|GST|"), ""))
        lst.Add(New GARDENIA.AEListItemString("S", StTax("|PST|"), ""))
        lst.Add(New GARDENIA.AEListItemString("P", "Payroll", ""))

    End Sub

    ''' <summary>
    ''' Built once, with English labels only; the French argument is empty in all three rows.
    ''' </summary>
    Private Shared Sub InitReportOption()
        If mdicSLists.ContainsKey(genmSStatic.ReportOption) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.ReportOption, lst)

            lst.Add(New GARDENIA.AEListItemString("S", "Summary", ""))
            lst.Add(New GARDENIA.AEListItemString("A", "By Account", ""))
            lst.Add(New GARDENIA.AEListItemString("E", "By Enterprise", ""))

        End If
    End Sub

    ''' <summary>
    ''' The keys mix a digit and letters: "0" means vacation pay is not paid at all, while "N" and
    ''' "Y" choose between paying it on each cheque and holding it. Code that reads this setting has
    ''' to compare against these exact strings.
    ''' </summary>
    Private Shared Sub InitRetainVacation()
        If mdicSLists.ContainsKey(genmSStatic.RetainVacation) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.RetainVacation, lst)

            lst.Add(New GARDENIA.AEListItemString("0", "Don't pay vacation pay", "Ne pas payer les indemnités de vacances"))
            lst.Add(New GARDENIA.AEListItemString("N", "Pay vacation pay on every paycheque", "Payer indemnités de vacances à chaque chèque"))
            lst.Add(New GARDENIA.AEListItemString("Y", "Hold vacation pay for vacation paycheque", "Retenir indemnités de vacances pour chèque de vacances"))

        End If
    End Sub

    ''' <summary>
    ''' Two-letter codes: first the four C-prefixed ones, then the R-prefixed ones, each group in
    ''' alphabetical order. Unlike PayTypeRL1, there is no leading "" row, so this list offers no
    ''' empty choice.
    ''' </summary>
    Private Shared Sub InitRL1BoxOSource()
        If mdicSLists.ContainsKey(genmSStatic.RL1BoxOSource) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.RL1BoxOSource, lst)

            lst.Add(New GARDENIA.AEListItemString("CA", "Wage Earner Protection Program (WEPP) payments", "Prestations du programme de protection des salariés"))
            lst.Add(New GARDENIA.AEListItemString("CB", "Tax-free savings account (TFSA)", "Compte d'épargne libre d'impôt (CELI)"))
            lst.Add(New GARDENIA.AEListItemString("CC", "Payments to the beneficiary of a registered disability savings plan (RDSP)", "Sommes versées au bénéficiaire d'un REEI"))
            lst.Add(New GARDENIA.AEListItemString("CD", "Benefits paid to parents of murdered or missing children", "Subvention aux parents d'enfants assassinés ou disparus"))
            lst.Add(New GARDENIA.AEListItemString("RA", "Payments received under a supplementary unemployment benefit plan", "Prestations supplémentaires de chômage"))
            lst.Add(New GARDENIA.AEListItemString("RB", "Scholarships, bursaries, fellowships and prizes", "Bourses d'études ou récompenses"))
            lst.Add(New GARDENIA.AEListItemString("RC", "Research grants", "Subventions de recherche"))
            lst.Add(New GARDENIA.AEListItemString("RD", "Fees for services rendered", "Honoraires"))
            lst.Add(New GARDENIA.AEListItemString("RG", "Labour adjustment benefits", "Prestations d'adaptation pour les travailleurs"))
            lst.Add(New GARDENIA.AEListItemString("RH", "Labour adjustment benefits for older workers and income assistance payments", "Prestations d'adaptation pour les travailleurs âgés et allocations de complément de ressources"))
            lst.Add(New GARDENIA.AEListItemString("RI", "Benefits paid under a program established pursuant to an agreement under section 5 of the Department of Fisheries and Oceans Act (Statutes of Canada)", "Prestations versées dans le cadre d'un programme établi selon une entente conclue en vertu de l'article 5 de la Loi sur le ministère des Pêches et des Océans (loi du Canada)"))
            lst.Add(New GARDENIA.AEListItemString("RJ", "Retiring allowance (including an amount paid in respect of the loss of employment)", "Allocation de retraite (y compris une somme versée pour compenser la perte d'un emploi)"))
            lst.Add(New GARDENIA.AEListItemString("RK", "Death benefit", "Prestation au décès"))
            lst.Add(New GARDENIA.AEListItemString("RL", "Patronage dividends", "Ristournes"))
            lst.Add(New GARDENIA.AEListItemString("RM", "Commissions paid to a self-employed person", "Commissions versées à un travailleur autonome"))
            lst.Add(New GARDENIA.AEListItemString("RN", "Benefits paid under a wage loss replacement plan", "Prestations d'un régime d'assurance salaire"))
            lst.Add(New GARDENIA.AEListItemString("RO", "Benefits received by a shareholder", "Avantage en tant qu'actionnaire"))
            lst.Add(New GARDENIA.AEListItemString("RP", "Benefits received by a partner", "Avantage en tant qu'associé"))
            lst.Add(New GARDENIA.AEListItemString("RQ", "Amounts allocated under a retirement compensation arrangement", "Convention de retraite"))
            lst.Add(New GARDENIA.AEListItemString("RR", "Payments for services rendered in Québec by a person not resident in Canada", "Services rendus au Québec par une personne ne résidant pas au Canada"))
            lst.Add(New GARDENIA.AEListItemString("RS", "Financial assistance", "Soutien financier"))
            lst.Add(New GARDENIA.AEListItemString("RT", "Other indemnities paid by the employer as a result of an industrial accident", "Autres indemnités versées par l'employeur à la suite d'un accident du travail"))
            lst.Add(New GARDENIA.AEListItemString("RU", "Amounts paid to the beneficiary under a registered education savings plan (RESP)", "Sommes versées au bénéficiaire d'un régime enregistré d'épargne-études (REEE)"))
            lst.Add(New GARDENIA.AEListItemString("RV", "Amounts paid to a subscriber under a registered education savings plan (RESP)", "Sommes versées à un souscripteur d'un régime enregistré d'épargne-études (REEE)"))
            lst.Add(New GARDENIA.AEListItemString("RX", "Incentive subsidy to the apprentices", "Subvention incitative aux apprentis"))

        End If
    End Sub

    ''' <summary>
    ''' Keys are the strings "1" to "3". Per its label, the third row covers both of the first two
    ''' cases together.
    ''' </summary>
    Private Shared Sub InitRL1TransmitterType()
        If mdicSLists.ContainsKey(genmSStatic.RL1TransmitterType) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.RL1TransmitterType, lst)

            lst.Add(New GARDENIA.AEListItemString("1", "For yourself", "Pour vous-même"))
            lst.Add(New GARDENIA.AEListItemString("2", "On behalf of other filers", "Pour d'autres déclarants"))
            lst.Add(New GARDENIA.AEListItemString("3", "For yourself and on behalf of other filers", "Pour vous-même et pour d'autres déclarants"))
        End If
    End Sub

    ''' <summary>
    ''' Rows are clsGXROEPayPeriod objects keyed by a letter, each with two numbers passed ahead of
    ''' the labels. In every row the second number is (first + 1) / 2: 27 gives 14, 13 gives 7, 25
    ''' gives 13 and 53 gives 27. Nothing here enforces that relation, so a new row must supply both
    ''' numbers itself. Rows are alphabetical by key: B, M, S, W.
    ''' </summary>
    Private Shared Sub InitROEPayPeriod()

        If mdicSLists.ContainsKey(genmSStatic.ROEPayPeriod) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.ROEPayPeriod, lst)

            lst.Add(New clsGXROEPayPeriod("B", 27, 14, "Bi-weekly", "Quinzaine"))
            lst.Add(New clsGXROEPayPeriod("M", 13, 7, "Monthly", "Mensuel"))
            lst.Add(New clsGXROEPayPeriod("S", 25, 13, "Semi-monthly", "Bimensuel"))
            lst.Add(New clsGXROEPayPeriod("W", 53, 27, "Weekly", "Hebdomadaire"))

        End If

    End Sub

    ''' <summary>
    ''' Twenty-four single-letter keys, not in alphabetical order; the rows keep the order written
    ''' here. Every key is used only once in this list, so a new category needs a letter not already
    ''' taken.
    ''' </summary>
    Private Shared Sub InitStarterCategory()
        If mdicSLists.ContainsKey(genmSStatic.StarterCategory) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.StarterCategory, lst)

            lst.Add(New GARDENIA.AEListItemString("A", "Grains", "Céréales"))
            lst.Add(New GARDENIA.AEListItemString("B", "Oilseeds", "Oléagineux"))
            lst.Add(New GARDENIA.AEListItemString("L", "Pulse", "Légumineuses"))
            lst.Add(New GARDENIA.AEListItemString("C", "Cattle", "Bovins"))
            lst.Add(New GARDENIA.AEListItemString("D", "Poultry", "Poulets"))
            lst.Add(New GARDENIA.AEListItemString("E", "Swine", "Porcs"))
            lst.Add(New GARDENIA.AEListItemString("G", "Potato", "Pommes de terre"))
            lst.Add(New GARDENIA.AEListItemString("I", "Dairy", "Lait"))
            lst.Add(New GARDENIA.AEListItemString("Z", "Sheep", "Moutons"))
            lst.Add(New GARDENIA.AEListItemString("H", "Trucking", "Camionnage"))
            lst.Add(New GARDENIA.AEListItemString("K", "Specialty - Livestock", "Spécialité - Bétail"))
            lst.Add(New GARDENIA.AEListItemString("M", "Other Poultry", "Autre volaille"))
            lst.Add(New GARDENIA.AEListItemString("U", "Horse", "Cheval"))
            lst.Add(New GARDENIA.AEListItemString("R", "Greenhouse", "Serre"))
            lst.Add(New GARDENIA.AEListItemString("V", "Vegetable", "Légumes"))
            lst.Add(New GARDENIA.AEListItemString("S", "Berry", "Petits fruits"))
            lst.Add(New GARDENIA.AEListItemString("T", "Woodlot", "Terre à bois"))
            lst.Add(New GARDENIA.AEListItemString("W", "Winery", "Établissement vinicole"))
            lst.Add(New GARDENIA.AEListItemString("O", "Orchard", "Verger"))
            lst.Add(New GARDENIA.AEListItemString("N", "Market Garden", "Produits maraîchers"))
            lst.Add(New GARDENIA.AEListItemString("Y", "Vineyard", "Vignoble"))
            lst.Add(New GARDENIA.AEListItemString("J", "Tobacco", "Tabac"))
            lst.Add(New GARDENIA.AEListItemString("F", "Aquaculture", "Aquaculture"))
            lst.Add(New GARDENIA.AEListItemString("X", "Floral Greenhouse", "Serre florale"))
        End If
    End Sub

    ''' <summary>
    ''' Keys "1" and "2", with English labels only; both French arguments are empty.
    ''' </summary>
    Private Shared Sub InitStatementFormat()
        If mdicSLists.ContainsKey(genmSStatic.StatementFormat) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.StatementFormat, lst)

            lst.Add(New GARDENIA.AEListItemString("1", "Blank", ""))
            lst.Add(New GARDENIA.AEListItemString("2", "U11", ""))

        End If
    End Sub

    ''' <summary>
    ''' The four keys CM, OI, EL and NL also appear in T1163SectionReport below, with different
    ''' labels there and no French. A key changed in one of these lists is not changed in the other.
    ''' </summary>
    Private Shared Sub InitT1163SectionEdit()
        If mdicSLists.ContainsKey(genmSStatic.T1163SectionEdit) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.T1163SectionEdit, lst)

            lst.Add(New GARDENIA.AEListItemString("CM", "Commodity Sales/Purchases and Program Payments", "Ventes/Achats de produits et paiements relatifs aux programmes"))
            lst.Add(New GARDENIA.AEListItemString("OI", "Other Farming Income", "Autres revenus agricoles"))
            lst.Add(New GARDENIA.AEListItemString("EL", "Allowable Expenses", "Dépenses admissibles"))
            lst.Add(New GARDENIA.AEListItemString("NL", "Non-allowable Expenses", "Dépenses non admissibles"))
        End If
    End Sub

    ''' <summary>
    ''' Thirteen two-letter section codes, starting with the XX row labelled Unknown. Every French
    ''' label is empty.
    ''' </summary>
    Private Shared Sub InitT1163SectionReport()
        If mdicSLists.ContainsKey(genmSStatic.T1163SectionReport) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.T1163SectionReport, lst)

            lst.Add(New GARDENIA.AEListItemString("XX", "Unknown", ""))
            lst.Add(New GARDENIA.AEListItemString("CM", "Commodity Preliminary", ""))
            lst.Add(New GARDENIA.AEListItemString("QI", "Qualifying Income", ""))
            lst.Add(New GARDENIA.AEListItemString("NI", "Non Qualifying Income", ""))
            lst.Add(New GARDENIA.AEListItemString("QE", "Qualifying Expense", ""))
            lst.Add(New GARDENIA.AEListItemString("NE", "Non Qualifying Expense", ""))
            lst.Add(New GARDENIA.AEListItemString("OI", "Other Income", ""))
            lst.Add(New GARDENIA.AEListItemString("EL", "Eligible Expense", ""))
            lst.Add(New GARDENIA.AEListItemString("NL", "NonEligible Expense", ""))
            lst.Add(New GARDENIA.AEListItemString("FA", "Farm Activity", ""))
            lst.Add(New GARDENIA.AEListItemString("TX", "Tax Return", ""))
            lst.Add(New GARDENIA.AEListItemString("SE", "Shareholder Equity", ""))
            lst.Add(New GARDENIA.AEListItemString("GM", "Gross Margin", ""))

        End If
    End Sub

    ''' <summary>
    ''' "IE" is a key in its own right, so a lookup of "I" or "E" does not match it, and "IE" is not
    ''' split into its two letters by this list.
    ''' </summary>
    Private Shared Sub InitT1163AccountType()
        If mdicSLists.ContainsKey(genmSStatic.T1163AccountType) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.T1163AccountType, lst)

            lst.Add(New GARDENIA.AEListItemString("I", "Income", "Revenus"))
            lst.Add(New GARDENIA.AEListItemString("E", "Expense", "Dépenses"))
            lst.Add(New GARDENIA.AEListItemString("IE", "Income and Expense", "Revenus et dépenses"))

        End If
    End Sub

    Private Shared Sub InitT2042AccountType()
        If mdicSLists.ContainsKey(genmSStatic.T2042AccountType) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.T2042AccountType, lst)

            lst.Add(New GARDENIA.AEListItemString("I", "Income", "Revenus"))
            lst.Add(New GARDENIA.AEListItemString("E", "Expense", "Dépenses"))

        End If
    End Sub

    ''' <summary>
    ''' Rebuilt on every call. Only the G and P labels carry tax tokens, and those go through StTax
    ''' in both languages; N and B stay fixed text.
    ''' </summary>
    Private Shared Sub InitTaxesColumn()
        If mdicSLists.ContainsKey(genmSStatic.TaxesColumn) Then
            mdicSLists.Remove(genmSStatic.TaxesColumn) 'Allows us to change the tax names
        End If
        Dim lst As New List(Of GARDENIA.AEListItemString)

        mdicSLists.Add(genmSStatic.TaxesColumn, lst)

        lst.Add(New GARDENIA.AEListItemString("N", "None", "Aucune"))
        lst.Add(New GARDENIA.AEListItemString("G", StTax("|GST|"), StTax("|GST|")))
        lst.Add(New GARDENIA.AEListItemString("P", StTax("|PST|"), StTax("|PST|")))
        lst.Add(New GARDENIA.AEListItemString("B", "Both", "Les deux taxes"))
    End Sub

    ''' <summary>
    ''' Rebuilt on every call. Each clsGXTaxesColumnTrans row takes the key, the English and French
    ''' labels, and two more codes. The first of those codes repeats the key in every row except U.
    ''' The second equals the key only for T and A; B gives D, N gives M, G gives P and P gives V.
    ''' </summary>
    Private Shared Sub InitTaxesColumnTrans()
        If mdicSLists.ContainsKey(genmSStatic.TaxesColumnTrans) Then
            mdicSLists.Remove(genmSStatic.TaxesColumnTrans) 'Allows us to change the tax names
        End If
        Dim lst As New List(Of GARDENIA.AEListItemString)

        mdicSLists.Add(genmSStatic.TaxesColumnTrans, lst)

        'Note that the old values do not have matching new values for the AccountMemo, TaxUseGST, and TaxUsePST options. Backward compatibility does not enforce the AccountMemo option.
        lst.Add(New clsGXTaxesColumnTrans("B", "Both taxes in amount", StTax("Montant avec |GST| et |PST|"), "B", "D"))
        ' From this row on, both labels go through StTax. The B row above calls StTax only for its
        ' French label, because its English text has no token.
        lst.Add(New clsGXTaxesColumnTrans("N", StTax("No Taxes (add |GST|/|PST|)"), StTax("Montant sans taxes (ajout de la |GST|/|PST|)"), "N", "M"))
        lst.Add(New clsGXTaxesColumnTrans("G", StTax("|GST| in amount (|PST| exempt)"), StTax("Montant avec |GST| (|PST| exclue)"), "G", "P"))
        lst.Add(New clsGXTaxesColumnTrans("P", StTax("|PST| in amount (add |GST|)"), StTax("Montant avec |PST| (ajout de la |GST|)"), "P", "V"))
        lst.Add(New clsGXTaxesColumnTrans("T", StTax("|GST| in amount (add |PST|)"), StTax("Montant avec |GST| (ajout de la |PST|)"), "T", "T"))
        lst.Add(New clsGXTaxesColumnTrans("A", StTax("Add |GST| (|PST| exempt)"), StTax("Ajout de la |GST| (|PST| exclue)"), "A", "A"))
        lst.Add(New clsGXTaxesColumnTrans("U", "", "", "", "")) '<<Default, Undefined
    End Sub

    ''' <summary>
    ''' Has three values where TaxUsePST has two. "Z" exists only here, so code that maps a tax-use
    ''' value from this list to the PST list finds no row for it.
    ''' </summary>
    Private Shared Sub InitTaxUse()
        If mdicSLists.ContainsKey(genmSStatic.TaxUse) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.TaxUse, lst)

            lst.Add(New GARDENIA.AEListItemString("N", "No", "Non"))
            lst.Add(New GARDENIA.AEListItemString("Y", "Yes", "Oui"))
            lst.Add(New GARDENIA.AEListItemString("Z", "Zero rated", "Taux nul"))
        End If
    End Sub

    ''' <summary>
    ''' Only N and Y, built once like TaxUse and with the same labels for those two keys.
    ''' </summary>
    Private Shared Sub InitTaxUsePST()
        If mdicSLists.ContainsKey(genmSStatic.TaxUsePST) = False Then
            Dim lst As New List(Of GARDENIA.AEListItemString)

            mdicSLists.Add(genmSStatic.TaxUsePST, lst)

            lst.Add(New GARDENIA.AEListItemString("N", "No", "Non"))
            lst.Add(New GARDENIA.AEListItemString("Y", "Yes", "Oui"))
        End If
    End Sub

#End Region

End Class
