Partial Class frmPayrollWizard
    Inherits frmBase

#Region " Form_Data "
    ''' <summary>
    ''' Sets the wizard's captions. The captions set before the language check come from utlMsg in
    ''' every language. The hard-coded French ones after it replace designer text only when the
    ''' program is not in English, so in English those controls keep their designer captions.
    ''' </summary>
    Private Sub FillFrenchCaptions()
        lblAccountNumber.Text = utlMsg.GetString(1773727993, "", "", "")
        lblRemittanceFrequency.Text = utlMsg.GetString(1813497217, "", "", "")
        lblRemittancePayableCard.Text = utlMsg.GetString(-1102780081, "", "", "")
        lblQuebecRemittancePayableCard.Text = utlMsg.GetString(2052202460, "", "", "")
        lblQuebecAccountNumber.Text = utlMsg.GetString(-1188538298, "", "", "")
        ' The first substitution argument is the workers' compensation board name for the
        ' business's province. It is read from Settings.Province only when this runs, so a later
        ' province change shows up only if the captions are filled again.
        lblWCBRemittancePayableCard.Text = utlMsg.GetString(-404144619, mgrGXStatic.StText(mgrGXStatic.genmSStatic.WCBName, mgrGXBusinessInformation.Settings.Province), "", "")
        ' Same province-dependent board name as above, used in the remittance frequency caption.
        lblWCBRemitFrequency.Text = utlMsg.GetString(-1803837158, mgrGXStatic.StText(mgrGXStatic.genmSStatic.WCBName, mgrGXBusinessInformation.Settings.Province), "", "")
        ' Same province-dependent board name, used in the account caption.
        lblWCBAccount.Text = utlMsg.GetString(-31033898, mgrGXStatic.StText(mgrGXStatic.genmSStatic.WCBName, mgrGXBusinessInformation.Settings.Province), "", "")
        btnEmployeeImport.Text = utlMsg.GetString(1944376462, "", "", "")
        chkPrintPayStubOnly.Text = utlMsg.GetString(1340541366, "", "", "")
        btnEmployeeROE.Text = utlMsg.GetString(-541500047, "", "", "")

        ' Everything below runs only when the language is not English.
        If Not prxLanguage.IsEnglish() Then
            ' Form title.
            Text = "Paye"
            btnClose.Text = "&Fermer"
            lblAgExpert.Text = "Si vous avez des questions au sujet de la configuration, veuillez communiquer avec Société Exemple au 1-800-555-0100."
            lblStep1.Text = "Types de paye"
            lblStep2.Text = "Avantages sociaux"
            lblStep3.Text = "Retenues"
            lblStep4.Text = "Comptes"
            lblStep41.Text = "Versement de la paye"
            lblStep5.Text = "Chèques de paye"
            lblStep6.Text = "Vacances"
            lblStep7.Text = "Employés / RE"
            lblStep8.Text = "Indexation du TD1"
            'right side of screen 
            lblPayTypes.Text = "Types de paye"  '"Pay Types"
            btnPayTypeAdd.Text = "&Ajouter..." '"&Add..."
            btnPayTypeEdit.Text = "&Modifier..." '"Modi&fy..."
            btnPayTypeDelete.Text = "&Supprimer..." '"&Delete..."
            lblBenefits.Text = "Avantages sociaux" '"Benefits"
            btnBenefitAdd.Text = "&Ajouter..." '"Ad&d..."
            btnBenefitEdit.Text = "&Modifier..." '"Modif&y..."
            btnBenefitDelete.Text = "&Supprimer..." '"D&elete..."
            lblDeductions.Text = "Retenues" '"Deductions"
            btnDeductionAdd.Text = "&Ajouter..." '"Add..."
            btnDeductionEdit.Text = "&Modifier..." '"Modi&fy..."
            btnDeductionDelete.Text = "&Supprimer..." '"Delete..."

            lblEmployees.Text = "Employés" '"Employees"
            btnEmployeeAdd.Text = "&Ajouter..." '"Add E&mployee..."
            btnEmployeeEdit.Text = "&Modifier..." '"Modif&y Employee..."
            btnEmployeeDelete.Text = "&Supprimer..." '"D&elete Employee..."
            btnEmployeeYTD.Text = "&DDA" '"Employee Year-to-&Date..."
            btnEmployeeProfile.Text = "&Profil" '"Employee &Profile..."

            btnAccountsSave.Text = "&Appliquer les changements" '"&Save Changes"
            ' The leading space, and here the trailing one, is part of the heading text. The other
            ' section headings set below use the same leading space.
            lblPayrollRemittance.Text = " Versements des retenues prélevées sur la paye "
            lblPayrollAccounts.Text = " Comptes de la paye"
            lblAdvancesAccount.Text = "Compte d'avances à recevoir :" '"Advances Receivable Account:"
            lblHSFAccount.Text = "Compte FSS :" '"HSF Account:"
            lblChequingAccount.Text = "Compte de chèques :" '"Chequing Account:"
            lblVacationPayAccount.Text = "Compte de passif des indemnités de vacances :" '"Vacation Pay Liability Account:"
            lblRemittancePayableNote.Text = "Les montants versés sont transférés des comptes de passif à la carte de votre choix. La carte sélectionnée ici peut être modifiée lorsque le versement est enregistré."  ''Remittances are transferred from payable accounts into the chosen liability card. The liability card can be changed when the remittance is recorded."
            btnRemittancesSave.Text = "&Appliquer les changements" '"&Save Changes"
            btnPayCycleSave.Text = "&Appliquer les changements" '"&Save Changes"
            lblOnPayrollCheques.Text = "Sur les chèques de paye :" '"On Paycheques:"
            lblPreferredPayCycle.Text = "Cycle de paye préféré :" '"Preferred Pay Cycle:"
            lblPayCycleCheques.Text = " Chèques de paye" '" Paycheques"
            chkShowEmployeeNumberOnCheques.Text = "Afficher le numéro de l'employé" '"Show Employee Number"
            chkShowPayPeriodOnCheques.Text = "Afficher la période de paye" '"Show Pay Period"
            ' Section heading for the vacation settings, with the same leading space as the other
            ' headings.
            Label24.Text = " Vacances" '"Vacation"
            Label27.Text = "Taux d'indemnité de vacances :" '"Vacation Pay Rate"
            Label26.Text = "Calcul des indemnités de vacances :" '"Calculate Vacation Pay"
            btnVacationSave.Text = "&Appliquer les changements" '"&Save Changes"
            lblEmployeesReceive.Text = "Les employés ont droit à :" '"Employees Are Entitled To"
            ' There are three year labels, one for each of the up to three consecutive vacation
            ' pay rates chosen with optRates1 to optRates3.
            lblYear1.Text = "année(s)" '"yr(s)"
            lblYear2.Text = "année(s)" '"yr(s)"
            lblYear3.Text = "année(s)" '"yr(s)"
            ' optRates0 to optRates3 give the number of vacation pay rates, from none up to three.
            optRates0.Text = "Aucune indemnité de vacances" '"Have No Vacation Pay"
            optRates1.Text = "1 taux" '"Have One Vacation Pay Rate"
            optRates2.Text = "2 taux consécutifs" '"Have Two Consecutive Vacation Pay Rates"
            optRates3.Text = "3 taux consécutifs" '"Have Three Consecutive Vacation Pay Rates"
            ' Chooses whether the vacation pay rate is a percentage or a number of weeks.
            optPercent.Text = "Pourcentage" '"Percent"
            optWeeks.Text = "Semaines" '"Weeks"
            ' Label2 names this button by its French caption, so a change here must be matched
            ' there.
            btnTD1Save.Text = "&Appliquer l'indexation aux régions sélectionnées" '"&Apply Indexation To Selected Regions"
            ' Label7, Label17 and Label19 head the amount columns. Label2 tells the user to fill
            ' in the Montant box, so these captions must keep that word.
            Label7.Text = "Montant" '"Costing"
            Label17.Text = "Montant" '"Costing"
            Label19.Text = "Montant" '"Costing"
            ' Label4, Label16 and Label18 head the multiplier columns. Label2 calls this the
            ' Facteur box, so these captions must keep that word.
            Label4.Text = "Facteur" '"Multiplier"
            Label16.Text = "Facteur" '"Multiplier"
            Label18.Text = "Facteur" '"Multiplier"

            Label1.Text = "Mettez à jour les montants réclamés sur le formulaire TD1 de tous les employés en utilisant le facteur d’indexation établi par l’Agence du revenu du Canada et Revenu Québec."
            ' This instruction repeats the captions of the Facteur and Montant columns and of
            ' btnTD1Save. Renaming any of them means updating this text as well.
            Label2.Text = "Sélectionnez les régions à mettre à jour, puis saisissez une valeur dans la case Facteur ou Montant. Cliquez ensuite sur le bouton Appliquer l’indexation aux régions sélectionnées. En cliquant sur ce bouton, le programme mettra à jour le montant réclamé sur le formulaire TD1 de tous les employés des régions sélectionnées."
            Label3.Text = "L’indexation peut difficilement être contrepassée. Nous vous conseillons donc de faire une copie de sauvegarde de votre fichier de données avant d’effectuer le processus d’indexation."

            chkFD.Text = "Mettre à jour le montant réclamé sur le formulaire fédéral TD1" '"Update Federal TD1 Claim Amount"
        End If
    End Sub

    ''' <summary>
    ''' Menu choices for importing employees. The values start at 1, so the enum's default value of
    ''' 0 matches no member.
    ''' </summary>
    Public Enum menmImportMenu
        Quickbooks = 1
        Simply = 2
    End Enum

#End Region 'Form_Data

End Class
