' Builds the fixed two-language lookup lists kept in two shared dictionaries, each list only on
' first request: mdicSLists, keyed by genmSStatic, holds string-coded items, and mdicILists, keyed
' by genmIStatic, holds integer-coded items. Each Init method checks its key first and returns if
' a list is already stored, so repeat calls never append duplicates. Otherwise it creates an empty
' list, registers it under the key and then appends items, and that insertion order is the order
' the list keeps. Each item pairs a code with an English text and a French text, and the
' financial-ratio list stores richer ratio objects converted to the integer-item type.
Option Strict On
Option Explicit On


Namespace AEDB
Partial Friend Class mgrGXStatic

#Region " genmSStatic Implementations"

    ''' <summary>
    ''' Holds the only string-coded list in this file, so a stored flag is the one-letter code "Y"
    ''' or "N" rather than a number.
    ''' </summary>
    Private Shared Sub InitYesNo()
        Dim lstYesNo As List(Of agxListItemString)

        ' The guard makes a second call a no-op, so the single list stored under this key is never
        ' replaced and its two items are never added twice.
        If mdicSLists.ContainsKey(genmSStatic.YesNo) Then Return

        lstYesNo = New List(Of agxListItemString)()
        ' The list is registered before it is filled, and because the dictionary holds this same
        ' list object, the items appended below are what the entry exposes.
        mdicSLists.Add(genmSStatic.YesNo, lstYesNo)
        lstYesNo.Add(New agxListItemString("Y", "Yes", "Oui"))
        lstYesNo.Add(New agxListItemString("N", "No", "Non"))

    End Sub

#End Region

#Region " genmIStatic Implementations"

    ''' <summary>
    ''' Codes 1 to 5 run in ascending order, so for this list the position of each item equals its
    ''' code minus one; for example, Income with code 4 sits at index 3.
    ''' </summary>
    Private Shared Sub InitAccountCategory()
        Dim lstAccountCategory As List(Of agxListItemInteger)

        ' Same early return as every other Init method here: once the key exists, the stored list
        ' is left untouched.
        If mdicILists.ContainsKey(genmIStatic.AccountCategory) Then Return

        lstAccountCategory = New List(Of agxListItemInteger)()
        mdicILists.Add(genmIStatic.AccountCategory, lstAccountCategory)
        lstAccountCategory.Add(New agxListItemInteger(1, "Assets", "Actif"))
        lstAccountCategory.Add(New agxListItemInteger(2, "Liabilities", "Passif"))
        lstAccountCategory.Add(New agxListItemInteger(3, "Equity", "Cap propres"))
        lstAccountCategory.Add(New agxListItemInteger(4, "Income", "Revenu"))
        lstAccountCategory.Add(New agxListItemInteger(5, "Expense", "Dépenses"))
    End Sub

    ''' <summary>
    ''' The first three entries carry the same English terms, Current Assets, Current Liabilities
    ''' and Cash Equivalents, that the first ratios in InitFinancialRatio use as their terms.
    ''' </summary>
    Private Shared Sub InitAccountListType()
        Dim lstAccountListType As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.AccountListType) Then Return

        lstAccountListType = New List(Of agxListItemInteger)()
        mdicILists.Add(genmIStatic.AccountListType, lstAccountListType)
        lstAccountListType.Add(New agxListItemInteger(1, "Financial Ratios - Current Assets", "Ratios financiers - Actif à court terme"))
        lstAccountListType.Add(New agxListItemInteger(2, "Financial Ratios - Current Liabilities", "Ratios financiers - Passif à court terme"))
        lstAccountListType.Add(New agxListItemInteger(3, "Financial Ratios - Cash Equivalents", "Ratios financiers - Trésorerie"))
        lstAccountListType.Add(New agxListItemInteger(4, "Production Unit Costing - Income", "Coût par unité de production - Revenu"))
        lstAccountListType.Add(New agxListItemInteger(5, "Production Unit Costing - Expense", "Coût par unité de production - Dépense"))
        lstAccountListType.Add(New agxListItemInteger(6, "Average Sale Price - Income", "Prix de vente moyen - Revenu"))
    End Sub

    ''' <summary>
    ''' Codes and English texts match the first two entries of InitContactStatus, which adds a third
    ''' code; the French text is empty for both items.
    ''' </summary>
    Private Shared Sub InitActiveStatus()
        Dim lstActiveStatus As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.ActiveStatus) Then Return

        lstActiveStatus = New List(Of agxListItemInteger)()
        mdicILists.Add(genmIStatic.ActiveStatus, lstActiveStatus)
        lstActiveStatus.Add(New agxListItemInteger(1, "Active", ""))
        lstActiveStatus.Add(New agxListItemInteger(2, "Inactive", ""))
    End Sub

    ''' <summary>
    ''' Four categories coded 1 to 4 in ascending order, each with both English and French text.
    ''' </summary>
    Private Shared Sub InitAgriStabilityCommodityType()
        Dim lst As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.AgriStabilityCommodityType) Then Return

        ' New without parentheses calls the same parameterless constructor as the New List(Of
        ' agxListItemInteger)() form used by the other methods.
        lst = New List(Of agxListItemInteger)
        mdicILists.Add(genmIStatic.AgriStabilityCommodityType, lst)
        lst.Add(New agxListItemInteger(1, "Crop", "Culture"))
        lst.Add(New agxListItemInteger(2, "Inputs", "Intrant"))
        lst.Add(New agxListItemInteger(3, "Livestock", "Bétail"))
        lst.Add(New agxListItemInteger(4, "Perishable", "Produit périssable"))
    End Sub

    ''' <summary>
    ''' Three modes coded 1 to 3, where code 2 is a Client variant named for a set dividing date,
    ''' not a separate role.
    ''' </summary>
    Private Shared Sub InitApplicationMode()
        Dim lst As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.ApplicationMode) Then Return

        lst = New List(Of agxListItemInteger)()
        mdicILists.Add(genmIStatic.ApplicationMode, lst)
        lst.Add(New agxListItemInteger(1, "Client", ""))
        lst.Add(New agxListItemInteger(2, "Client Dividing Date Is Set", ""))
        lst.Add(New agxListItemInteger(3, "Accountant", ""))
    End Sub

    ''' <summary>
    ''' Code 1 means not activated, and codes 2 and 3 name the two activated modes in the same
    ''' Client-then-Accountant order as InitApplicationMode.
    ''' </summary>
    Private Shared Sub InitActivationMode()
        Dim lst As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.ActivationMode) Then Return

        lst = New List(Of agxListItemInteger)
        mdicILists.Add(genmIStatic.ActivationMode, lst)
        lst.Add(New agxListItemInteger(1, "Not Activated", ""))
        lst.Add(New agxListItemInteger(2, "Activated Client Mode", ""))
        lst.Add(New agxListItemInteger(3, "Activated Accountant Mode", ""))
    End Sub

    ''' <summary>
    ''' Codes are 100 and 200 rather than 1 and 2, so a lookup must match the exact value; an
    ''' index-based guess such as code equals position plus one fails here.
    ''' </summary>
    Private Shared Sub InitActivationTheme()
        Dim lst As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.ActivationTheme) Then Return

        lst = New List(Of agxListItemInteger)
        mdicILists.Add(genmIStatic.ActivationTheme, lst)
        lst.Add(New agxListItemInteger(100, "Client", "Client"))
        lst.Add(New agxListItemInteger(200, "Accountant", "Comptable"))
    End Sub

    ''' <summary>
    ''' Codes 1 and 2 repeat InitActiveStatus; code 3 adds a state whose English text is the single
    ''' token HasNonZeroBalance rather than spaced words.
    ''' </summary>
    Private Shared Sub InitContactStatus()
        Dim lst As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.ContactStatus) Then Return

        lst = New List(Of agxListItemInteger)()
        mdicILists.Add(genmIStatic.ContactStatus, lst)

        lst.Add(New agxListItemInteger(1, "Active", ""))
        lst.Add(New agxListItemInteger(2, "Inactive", ""))
        lst.Add(New agxListItemInteger(3, "HasNonZeroBalance", ""))
    End Sub

    ''' <summary>
    ''' Three contact kinds coded 1 to 3, each with English and French text.
    ''' </summary>
    Private Shared Sub InitContactType()
        Dim lstcontacttype As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.ContactType) Then Return

        lstcontacttype = New List(Of agxListItemInteger)()
        mdicILists.Add(genmIStatic.ContactType, lstcontacttype)
        lstcontacttype.Add(New agxListItemInteger(1, "Customer", "Client"))
        lstcontacttype.Add(New agxListItemInteger(2, "Supplier", "Fournisseur"))
        lstcontacttype.Add(New agxListItemInteger(3, "Personal", "Personnel"))
    End Sub

    ''' <summary>
    ''' Two choices for a default date: code 1 for today's date and code 2 for the date most
    ''' recently entered.
    ''' </summary>
    Private Shared Sub InitDefaultDate()
        Dim lst As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.DefaultDate) Then Return

        lst = New List(Of agxListItemInteger)
        mdicILists.Add(genmIStatic.DefaultDate, lst)
        lst.Add(New agxListItemInteger(1, "Use today's date", "Utilisez la date d'aujourd'hui"))
        lst.Add(New agxListItemInteger(2, "Use the last date entered", "Utilisez la plus récente date de saisie"))
    End Sub

    ''' <summary>
    ''' Holds two entries coded -1 for All and 0 for None. No other list here uses -1, and 0 appears
    ''' elsewhere only as the blank first entry of FMPROFarmPlanSection, so these two codes do not
    ''' collide with the positive codes of the other lists.
    ''' </summary>
    Private Shared Sub InitDropDownResult()
        Dim lst As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.DropDownResult) Then Return

        lst = New List(Of agxListItemInteger)()
        mdicILists.Add(genmIStatic.DropDownResult, lst)
        lst.Add(New agxListItemInteger(-1, "<All>", "<Tous>"))
        lst.Add(New agxListItemInteger(0, "<None>", "<Aucun>"))
    End Sub

    ''' <summary>
    ''' Codes are 1 and 3 with no 2, so the item with code 3 sits at index 1; code lookups must
    ''' search by value, not by position.
    ''' </summary>
    Private Shared Sub InitEnterpriseListType()
        Dim lst As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.EnterpriseListType) Then Return

        lst = New List(Of agxListItemInteger)()
        mdicILists.Add(genmIStatic.EnterpriseListType, lst)

        lst.Add(New agxListItemInteger(1, "Production Unit Costing", "Coût par unité de production"))
        lst.Add(New agxListItemInteger(3, "Efficiency Measures", "Mesures de l'efficience"))

    End Sub

    ''' <summary>
    ''' Each entry is a clsGXFinancialRatio built with a code, a bilingual name, a bilingual
    ''' category (Liquidity, Solvency or Profitability), two bilingual term names and a bilingual
    ''' description. The list is typed for integer items, so every ratio passes through CType to
    ''' agxListItemInteger before it is added.
    ''' </summary>
    Private Shared Sub InitFinancialRatio()
        Dim lst As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.FinancialRatio) Then Return

        lst = New List(Of agxListItemInteger)()
        mdicILists.Add(genmIStatic.FinancialRatio, lst)

        ' The descriptions read the first term over the second; here Cash Equivalents are set
        ' against Current Liabilities, and inventories are left out, as the text explains.
        lst.Add(CType(New clsGXFinancialRatio(1, _
                                "Acid Test or Quick Ratio", "Ratio de liquidité relative", _
                                "Liquidity", "liquidités", _
                                "Cash Equivalents", "Quasi-espèces", _
                                "Current Liabilities", "Passif à court terme", _
                                "This ratio is a measure of the proportion of cash " & _
                                "(or cash equivalents) to current liabilities.  " & _
                                "Unlike the current ratio, the quick ratio doesn't include inventories " & _
                                "and assets which disrupt normal business operations when converted to cash.", _
                                "Le ratio de liquidité relative est égal au quotient de l'actif disponible et réalisable (ou quasi-espèces) divisé par le total du passif à court terme. " & _
                                "Contrairement au ratio de liquidité générale, le ratio de liquidité relative ne comprend pas les stocks et autres actifs " & _
                                "qui ne sont pas facilement convertibles en espèces sans perturber le cours normal de l'exploitation."), agxListItemInteger))

        ' The description marks 1 as the threshold: for example, Current Assets of 150 against
        ' Current Liabilities of 100 gives 1.5, which the text calls liquid, while 80 against 100
        ' gives 0.8, which may signal a liquidity problem.
        lst.Add(CType(New clsGXFinancialRatio(2, _
                    "Current Ratio", "Ratio de liquidité générale", _
                    "Liquidity", "liquidités", _
                                             "Current Assets", "Actif à court terme", _
                                             "Current Liabilities", "Passif à court terme", _
        "This ratio is a measure of a business's ability to " & _
        "meet financial obligations without disrupting " & _
        "normal business operations.  If the ratio is " & _
        "greater than 1, the business is considered to be " & _
        "liquid.  If the ratio is less than 1 the business " & _
        "may have a liquidity problem.", _
        "Le ratio de liquidité générale mesure la capacité d'une entreprise à remplir ses engagements financiers dans les temps sans perturber le cours normal de l'exploitation.  " & _
        "Si le ratio est supérieur à 1, l'entreprise est considérée comme liquide. " & _
        "Un ratio de moins de 1 peut indiquer un problème de liquidité."), agxListItemInteger))

        ' Current Liabilities over Total Liabilities gives the share of debt due within the year;
        ' for example, 30 due now out of 120 total gives 0.25.
        lst.Add(CType(New clsGXFinancialRatio(3, _
                    "Debt Structure Ratio", "Ratio de structure de la dette", _
                    "Liquidity", "liquidités", _
                                           "Current Liabilities", "Passif à court terme", _
                                           "Total Liabilities", "Total du passif", _
                    "This ratio is a measure of the proportion of total debt " & _
                    "due and payable within the current year. This ratio in conjunction " & _
                    "With genmthe current ratio provides information about the " & _
                    "relative solvency of the business.", _
                    "Ce ratio est égal au quotient de la dette à court terme (à payer au cours de l'année) divisé par la dette totale. " & _
                    "Ce ratio, comme le ratio de liquidité générale, fournit de l'information sur la solvabilité de l'entreprise."), agxListItemInteger))

        ' Total Liabilities over Total Assets: 40 of debt against 100 of assets gives 0.4, and by
        ' the description a higher value means higher financial risk.
        lst.Add(CType(New clsGXFinancialRatio(4, _
                    "Debt to Asset Ratio", "Ratio actif/emprunts", _
                    "Solvency", "solvabilité", _
                                              "Total Liabilities", "Total du passif", _
                                              "Total Assets", "Total de l'actif", _
                    "This ratio is a measure of the extent of creditor financing " & _
                    "used by the business.  It measures the proportion of total " & _
                    "assets financed by debt.  The higher the value of the ratio, " & _
                    "the higher the financial risk.", _
                    "Le ratio actif/emprunts indique l'importance des capitaux empruntés dans le financement de l'entreprise. " & _
                    "Il mesure la proportion de l'actif total financé par les emprunts. " & _
                    "Plus le ratio est élevé, plus le risque financier est grand."), agxListItemInteger))

        ' Total Equity over Total Assets: 60 of equity against 100 of assets gives 0.6, and by the
        ' description a higher value means owners supply more of the resources than creditors.
        lst.Add(CType(New clsGXFinancialRatio(5, _
                    "Equity Ratio", "Ratio des capitaux propres", _
                    "Solvency", "solvabilité", _
                                       "Total Equity", "Total des capitaux propres", _
                                       "Total Assets", "Total de l'actif", _
            "This ratio is a measure of the extent of leverage being used " & _
            "by the business.  It considers the proportion of total assets " & _
            "financed by the owners versus those financed by creditors.  " & _
            "The higher the ratio means the more resources are supplied by " & _
            "the owners than by creditors and, in most cases, the business " & _
            "is more solvent.", _
            "Le ratio des capitaux propres indique l'importance du financement par emprunt utilisé par l'entreprise. " & _
            "Il mesure la proportion de l'actif total financé par les propriétaires et celui financé par les créanciers. " & _
            "Un ratio élevé indique que les ressources fournies par les propriétaires sont plus importantes que celles " & _
            "fournies par les créanciers et, dans la plupart des cas, que l'entreprise est plus solvable."), agxListItemInteger))

        ' Total Liabilities over Total Equity: 40 of debt against 60 of equity gives about 0.67,
        ' and a higher value means a larger share of financing from creditors.
        lst.Add(CType(New clsGXFinancialRatio(6, _
                    "Debt to Equity Ratio", "Ratio de levier", _
                    "Solvency", "solvabilité", _
                                              "Total Liabilities", "Total du passif", _
                                              "Total Equity", "Total des capitaux propres", _
                    "This ratio is a measure of the extent to which creditors " & _
                    "have financed the business compared to the owners.  The " & _
                    "higher the ratio, the greater the proportion of financing " & _
                    "that has been provided by creditors.", _
                    "Le ratio de levier indique la proportion relative du financement par emprunt et " & _
                    "du financement par capitaux propres de l'entreprise. " & _
                    "Plus le ratio est élevé, plus la proportion du financement par emprunt est importante."), agxListItemInteger))

        ' The only ratio in the Profitability category; Total Revenue over Total Assets, so
        ' revenue of 50 against assets of 100 gives 0.5.
        lst.Add(CType(New clsGXFinancialRatio(7, _
                    "Capital Turnover Ratio", "Ratio de rotation des capitaux", _
                    "Profitability", "rentabilité", _
                                                  "Total Revenue", "Total des revenus", _
                                                  "Total Assets", "Total de l'actif", _
        "This ratio is a measure of the extent to which a business uses " & _
        "its assets to generate revenue.  The higher the ratio, the " & _
        "better the assets are being used to generate revenue.", _
        "Ce ratio indique jusqu'à quel point une entreprise utilise son actif pour produire un revenu. " & _
        "Plus le ratio est élevé, plus l'actif est utilisé pour produire un revenu."), agxListItemInteger))

    End Sub

    ''' <summary>
    ''' Holds 23 entries: a blank entry with code 0, then codes 1 to 22 added in ascending order, so
    ''' from index 0 onward each item's index equals its code.
    ''' </summary>
    Private Shared Sub InitFMPROFarmPlanSection()
        Dim lstFMPROFarmPlanSection As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.FMPROFarmPlanSection) Then Return

        lstFMPROFarmPlanSection = New List(Of agxListItemInteger)()
        mdicILists.Add(genmIStatic.FMPROFarmPlanSection, lstFMPROFarmPlanSection)

        ' Code 0 has empty English and French text, so it sits first as an empty choice ahead of
        ' the named sections.
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(0, "", ""))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(1, "Equipment Repairs/Maintenance", "Réparations/Maintenance de l'équipement"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(2, "General Farm Insurance", "Assurance générale agricole"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(3, "Accounting & Legal Fees", "Frais comptables et juridiques"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(4, "Utilities (Power/Phone/Gas/Water)", "Services publics (électricité/téléphone/gaz/eau)"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(5, "Property Taxes", "Impôts fonciers"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(6, "Interest on Operating Credit", "Intérêt sur crédit d'exploitation"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(7, "Interest on Capital Credit", "Intérêt sur crédit d'établissement"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(8, "Principal Payments", "Paiements de capital"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(9, "Depreciation - Equipment", "Amortissement - Équipement"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(10, "Depreciation - Buildings", "Amortissement - Bâtiments"))
        ' Miscellaneous Expense 1 is code 11, while 2, 3 and 4 are codes 13 to 15 with Equipment
        ' Licensing & Insurance at 12 between them; the numbering, not the names, fixes the order.
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(11, "Miscellaneous Expense 1", "Dépenses diverses 1"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(12, "Equipment Licensing & Insurance", "Licences et assurances de l'équipement"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(13, "Miscellaneous Expense 2", "Dépenses diverses 2"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(14, "Miscellaneous Expense 3", "Dépenses diverses 3"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(15, "Miscellaneous Expense 4", "Dépenses diverses 4"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(16, "Building Repairs/Maintenance", "Réparations/Maintenance des bâtiments"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(17, "Rent - Equipment", "Location - Équipement"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(18, "Rent - Land", "Location - Terrain"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(19, "Fuel & Lubricants", "Carburant et lubrifiants"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(20, "Freight & Trucking", "Transport et camionnage"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(21, "Tools & Supplies", "Outils et approvisionnements"))
        lstFMPROFarmPlanSection.Add(New agxListItemInteger(22, "Wages & Benefits", "Salaires et avantages sociaux"))

    End Sub

    ''' <summary>
    ''' Two names coded 1 and 2, each with a French counterpart.
    ''' </summary>
    Private Shared Sub InitGSTName()
        Dim lst As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.GSTName) Then Return

        lst = New List(Of agxListItemInteger)()
        mdicILists.Add(genmIStatic.GSTName, lst)
        lst.Add(New agxListItemInteger(1, "GST", "TPS"))
        lst.Add(New agxListItemInteger(2, "HST", "TVH"))
    End Sub

    ''' <summary>
    ''' Four remittance kinds coded 1 to 4; codes 1 and 2 carry the same names as the RemittanceCRA
    ''' and RemittanceWCB lists built below, and the French text is empty for all of them.
    ''' </summary>
    Private Shared Sub InitPayrollRemittanceType()
        Dim lstPayrollRemittanceType As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.PayrollRemittanceType) Then Return

        lstPayrollRemittanceType = New List(Of agxListItemInteger)()
        mdicILists.Add(genmIStatic.PayrollRemittanceType, lstPayrollRemittanceType)
        lstPayrollRemittanceType.Add(New agxListItemInteger(1, "CRA", ""))
        lstPayrollRemittanceType.Add(New agxListItemInteger(2, "WCB", ""))
        lstPayrollRemittanceType.Add(New agxListItemInteger(3, "Quebec", ""))
        lstPayrollRemittanceType.Add(New agxListItemInteger(4, "Custom", ""))
    End Sub

    ''' <summary>
    ''' Three filter choices coded 1 to 3, with English texts written as single tokens and empty
    ''' French text.
    ''' </summary>
    Private Shared Sub InitPostable()
        Dim lstapwPostable As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.Postable) Then Return

        lstapwPostable = New List(Of agxListItemInteger)()
        mdicILists.Add(genmIStatic.Postable, lstapwPostable)
        lstapwPostable.Add(New agxListItemInteger(1, "All", ""))
        lstapwPostable.Add(New agxListItemInteger(2, "Postable", ""))
        lstapwPostable.Add(New agxListItemInteger(3, "UserPostable", ""))
    End Sub

    ''' <summary>
    ''' Four names coded 1 to 4, each with a French counterpart.
    ''' </summary>
    Private Shared Sub InitPSTName()
        Dim lst As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.PSTName) Then Return

        lst = New List(Of agxListItemInteger)()
        mdicILists.Add(genmIStatic.PSTName, lst)
        lst.Add(New agxListItemInteger(1, "PST", "TVP"))
        lst.Add(New agxListItemInteger(2, "QST", "TVQ"))
        lst.Add(New agxListItemInteger(3, "RST", "TVD"))
        lst.Add(New agxListItemInteger(4, "SST", "TSS"))
    End Sub

    ''' <summary>
    ''' Items are added in display order, not code order: Never 1, Weekly 6, Monthly 2, Bi-Monthly
    ''' 7, Annually 3, Quarterly 4, Semi annually 5. Codes 1 to 5 keep the meanings they have in
    ''' InitRemittanceWCB, and 6 and 7 exist only in this list.
    ''' </summary>
    Private Shared Sub InitRemittanceCRA()
        Dim lstremittanceCRA As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.RemittanceCRA) Then Return

        lstremittanceCRA = New List(Of agxListItemInteger)()
        mdicILists.Add(genmIStatic.RemittanceCRA, lstremittanceCRA)
        lstremittanceCRA.Add(New agxListItemInteger(1, "Never", "Jamais"))
        ' Weekly carries code 6 but sits at index 1, so a position can never stand in for a code
        ' in this list.
        lstremittanceCRA.Add(New agxListItemInteger(6, "Weekly", "Hebdomadaire"))
        lstremittanceCRA.Add(New agxListItemInteger(2, "Monthly", "Mensuelle"))
        lstremittanceCRA.Add(New agxListItemInteger(7, "Bi-Monthly", "Bimensuelle"))
        lstremittanceCRA.Add(New agxListItemInteger(3, "Annually", "Annuelle"))
        lstremittanceCRA.Add(New agxListItemInteger(4, "Quarterly", "Trimestrielle"))
        lstremittanceCRA.Add(New agxListItemInteger(5, "Semi annually", "Semestrielle"))
    End Sub

    ''' <summary>
    ''' The five codes here mean the same frequencies as codes 1 to 5 in InitRemittanceCRA, so a
    ''' stored code reads alike in either list; this list has no weekly or bi-monthly choice.
    ''' </summary>
    Private Shared Sub InitRemittanceWCB()
        Dim lstRemittanceWCB As List(Of agxListItemInteger)

        If mdicILists.ContainsKey(genmIStatic.RemittanceWCB) Then Return

        lstRemittanceWCB = New List(Of agxListItemInteger)()
        mdicILists.Add(genmIStatic.RemittanceWCB, lstRemittanceWCB)
        ' Unlike the CRA list, entries here go in ascending code order, so index equals code minus
        ' one; for example, Quarterly with code 4 is at index 3.
        lstRemittanceWCB.Add(New agxListItemInteger(1, "Never", "Jamais"))
        lstRemittanceWCB.Add(New agxListItemInteger(2, "Monthly", "Mensuelle"))
        lstRemittanceWCB.Add(New agxListItemInteger(3, "Annually", "Annuelle"))
        lstRemittanceWCB.Add(New agxListItemInteger(4, "Quarterly", "Trimestrielle"))
        lstRemittanceWCB.Add(New agxListItemInteger(5, "Semi annually", "Semestrielle"))
    End Sub

#End Region

End Class
End Namespace
