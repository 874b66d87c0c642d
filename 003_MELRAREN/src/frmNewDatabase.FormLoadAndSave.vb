' Runs a wizard-style dialog that creates a new data file. The file is built either from scratch,
' with chosen starter categories, commodities and features, or from an imported file. Load fills
' the 24 category slots, sets the text, panels and combos, and then Enable decides which
' navigation buttons show and can be used; each later change to the name or the import file calls
' Enable again. Save gathers the checked categories, their selected commodities and the features
' from the embedded form, and passes them to mobjStarter; only a successful Save sets DialogResult
' to OK. A hidden Ctrl+Shift+Alt+T shortcut runs Save and then fills the new file with sample
' records.
Partial Friend Class frmNewDatabase
	Inherits frmBase

#Region " Event Handlers "

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' All three modifiers must be held with T. The Boolean And here combines the flags and the
        ' key test, so any missing modifier makes the whole condition False.
        If e.Control And e.Shift And e.Alt And e.KeyCode = System.Windows.Forms.Keys.T Then '  Test data setup
            TestingSetup()
        End If

    End Sub

    ''' <summary>
    ''' Fills the form as a user would, then relies on Save to create the file before writing sample
    ''' data into it. mblnTestingClicked stays True for the whole run and is reset in Finally, so it
    ''' is cleared even when an exception ends the run early.
    ''' </summary>
    Private Sub TestingSetup()
        'testing only
        mblnTestingClicked = True
        Try
            ' These values must be set before Save, because Save passes cboProvince.AEValue and
            ' cboBusType.AEValue straight to CreateDataFile.
            cboProvince.AEValue = "SK"
            cboBusType.AEValue = "S"

            ' Only categories whose CategoryID is A, B or C are checked, and every one of their
            ' commodities is added to SelectedCommodities. This is the data GetSelectedCategories
            ' and GetSelectedCommodities read inside Save.
            For Each clsCategory As clsCategory In mlstCategories
                If clsCategory.CategoryID = "A" Or clsCategory.CategoryID = "B" Or clsCategory.CategoryID = "C" Then
                    clsCategory.CheckBox.Checked = True
                    For Each strItem As String In clsCategory.Commodities
                        clsCategory.SelectedCommodities.Add(strItem)
                    Next
                End If
            Next

            ctxtName.Value = "Test Farm"

            ' Everything after this call writes business, enterprise, contact, payroll and
            ' preference records. If creating the file fails, Save has already shown the error, so
            ' the run stops here.
            If Save() = False Then
                Exit Sub
            End If

            Dim objGXBusinessInformation As clsGXBusinessInformation
            ' The current business settings are cloned and only the address, city, postal code and
            ' phone are changed, so the other fields keep their stored values when the update is
            ' written back.
            objGXBusinessInformation = mgrGXBusinessInformation.Settings.Clone
            objGXBusinessInformation.Address1 = "Box 222"
            objGXBusinessInformation.City = "Regina"
            objGXBusinessInformation.PostalCode = "S4S 4S4"
            objGXBusinessInformation.PhoneNumber = "3065555555"
            mgrGXBusinessInformation.UpdateBusinessInformation(objGXBusinessInformation, False)

            'setup the enterprises.
            For Each objGXEnterprise As clsGXEnterprises In mgrGXEnterprises.GetListAll
                ' Every existing enterprise is deleted first, so after this run exactly three
                ' active enterprises, E1 to E3, exist.
                mgrGXEnterprises.DeleteEnterprise(objGXEnterprise)
            Next

            Dim objGXE As clsGXEnterprises

            objGXE = New clsGXEnterprises
            objGXE.Description = "E1"
            objGXE.IsActive = True
            mgrGXEnterprises.InsertEnterprise(objGXE)

            objGXE = New clsGXEnterprises
            objGXE.Description = "E2"
            objGXE.IsActive = True
            mgrGXEnterprises.InsertEnterprise(objGXE)

            objGXE = New clsGXEnterprises
            objGXE.Description = "E3"
            objGXE.IsActive = True
            mgrGXEnterprises.InsertEnterprise(objGXE)


            'setup payables
            Dim objContact As clsGXContacts
            ' Three active suppliers (P1 to P3) are inserted, followed by three active customers
            ' (R1 to R3). Each contact takes its language from glbCulture.dbLanguage.
            objContact = New clsGXContacts
            objContact.CompanyName = "P1"
            objContact.ChequeDisplayName = "P1"
            objContact.IsActiveSupplier = True
            objContact.Language = glbCulture.dbLanguage
            mgrGXContacts.InsertContact(objContact)

            objContact = New clsGXContacts
            objContact.CompanyName = "P2"
            objContact.ChequeDisplayName = "P2"
            objContact.IsActiveSupplier = True
            objContact.Language = glbCulture.dbLanguage
            mgrGXContacts.InsertContact(objContact)

            objContact = New clsGXContacts
            objContact.CompanyName = "P3"
            objContact.ChequeDisplayName = "P3"
            objContact.IsActiveSupplier = True
            objContact.Language = glbCulture.dbLanguage
            mgrGXContacts.InsertContact(objContact)

            objContact = New clsGXContacts
            objContact.CompanyName = "R1"
            objContact.ChequeDisplayName = "R1"
            objContact.IsActiveCustomer = True
            objContact.Language = glbCulture.dbLanguage
            mgrGXContacts.InsertContact(objContact)

            objContact = New clsGXContacts
            objContact.CompanyName = "R2"
            objContact.ChequeDisplayName = "R2"
            objContact.IsActiveCustomer = True
            objContact.Language = glbCulture.dbLanguage
            mgrGXContacts.InsertContact(objContact)

            objContact = New clsGXContacts
            objContact.CompanyName = "R3"
            objContact.ChequeDisplayName = "R3"
            objContact.IsActiveCustomer = True
            objContact.Language = glbCulture.dbLanguage
            mgrGXContacts.InsertContact(objContact)


            ' setup payroll.
            Dim objEmployee As clsGXEmployees
            objEmployee = New clsGXEmployees
            ' Employee 1 is set up for the SK tax table. Its pay type and deduction IDs are looked
            ' up by their translated descriptions, so each description must exist in the current
            ' language or the lookup result cannot supply an ID.
            objEmployee.DateHired = #1/1/2010#
            objEmployee.DateofBirth = #2/17/1975#
            objEmployee.EmployeeNumber = "1"
            objEmployee.FirstName = "Saskatchewan"
            objEmployee.LastName = "Guy"
            objEmployee.Address1 = "10 Any Street"
            objEmployee.City = "Regina"
            objEmployee.PayCycle = "12"
            objEmployee.PostalCode = "S4S 4S4"
            objEmployee.Province = "SK"
            objEmployee.RetainVacationPay = "0"
            objEmployee.SIN = "000000000"
            objEmployee.Status = "A"
            objEmployee.Tag = "GEN"
            objEmployee.TaxTable = "SK"
            ' The expense account is looked up by its translated name with the type code "E". Only
            ' this first employee sets VacationPayExpenseAccountID.
            objEmployee.VacationPayExpenseAccountID = mgrGXAccounts.GetAccountIDFromText(utlCmn.Translate("Vacation Pay", "Dépenses d'indemnités de congé"), "E")
            objEmployee.VacationOnVacationPay = False

            Dim objEmployeePayType As clsGXEmployeePayTypes
            Dim lstEmployeePayTypes As List(Of clsGXEmployeePayTypes)
            objEmployeePayType = New clsGXEmployeePayTypes
            lstEmployeePayTypes = New List(Of clsGXEmployeePayTypes)
            objEmployeePayType.PayTypeID = prvGXPayTypes.GetByDescription(utlCmn.Translate("Hourly (Arm's Length)", "Taux horaire (avec lien de dépendance)")).PayTypeID
            ' One hourly pay type is added: 160 units at a rate of 10, so 160 × 10 = 1600 per pay
            ' period at the rate given.
            objEmployeePayType.Quantity = 160
            objEmployeePayType.Rate = 10
            lstEmployeePayTypes.Add(objEmployeePayType)

            Dim objEmployeeDeduction As clsGXEmployeeDeductions
            Dim lstEmployeeDeductions As List(Of clsGXEmployeeDeductions)
            objEmployeeDeduction = New clsGXEmployeeDeductions
            lstEmployeeDeductions = New List(Of clsGXEmployeeDeductions)
            objEmployeeDeduction.DeductionID = prvGXDeductions.GetByDescription(utlCmn.Translate("CPP (Arm's Length)", "RPC (avec lien de dépendance)")).DeductionID
            lstEmployeeDeductions.Add(objEmployeeDeduction)
            objEmployeeDeduction = New clsGXEmployeeDeductions
            objEmployeeDeduction.DeductionID = prvGXDeductions.GetByDescription(utlCmn.Translate("EI (Arm's Length)", "AE (sans lien de dépendance)")).DeductionID
            lstEmployeeDeductions.Add(objEmployeeDeduction)
            objEmployeeDeduction = New clsGXEmployeeDeductions
            objEmployeeDeduction.DeductionID = prvGXDeductions.GetByDescription(utlCmn.Translate("Federal Tax (Arm's Length)", "Impôt fédéral (avec lien de dépendance)")).DeductionID
            lstEmployeeDeductions.Add(objEmployeeDeduction)
            objEmployeeDeduction = New clsGXEmployeeDeductions
            objEmployeeDeduction.DeductionID = prvGXDeductions.GetByDescription(utlCmn.Translate("Provincial Tax (Arm's Length)", "Impôt Provincial (avec lien de dépendance)")).DeductionID
            lstEmployeeDeductions.Add(objEmployeeDeduction)

            ' Benefits and RL1 numbers go in as empty lists rather than Nothing; only pay types
            ' and deductions carry entries.
            mgrGXEmployees.InsertEmployee(objEmployee, lstEmployeePayTypes, New List(Of clsGXEmployeeBenefits), lstEmployeeDeductions, New List(Of clsGXEmployeeRL1Numbers))

            objEmployee = New clsGXEmployees
            objEmployee.DateHired = #1/1/2010#
            objEmployee.DateofBirth = #2/17/1975#
            objEmployee.EmployeeNumber = "2"
            objEmployee.FirstName = "Quebec"
            objEmployee.LastName = "Guy"
            objEmployee.Address1 = "10 Any Street"
            objEmployee.City = "Regina"
            objEmployee.PayCycle = "12"
            objEmployee.PostalCode = "S4S 4S4"
            ' Employee 2 differs mainly in province and tax table (QC). Its deduction list
            ' therefore uses the QPP, Quebec provincial tax and parental insurance entries in
            ' place of CPP and the general provincial tax, five deductions in all against four for
            ' employee 1.
            objEmployee.Province = "QC"
            objEmployee.RetainVacationPay = "0"
            objEmployee.SIN = "000000000"
            objEmployee.Status = "A"
            objEmployee.Tag = "GEN"
            objEmployee.TaxTable = "QC"
            objEmployee.VacationOnVacationPay = False

            objEmployeePayType = New clsGXEmployeePayTypes
            lstEmployeePayTypes = New List(Of clsGXEmployeePayTypes)
            objEmployeePayType.PayTypeID = prvGXPayTypes.GetByDescription(utlCmn.Translate("Hourly (Arm's Length)", "Taux horaire (avec lien de dépendance)")).PayTypeID
            objEmployeePayType.Quantity = 160
            objEmployeePayType.Rate = 10
            lstEmployeePayTypes.Add(objEmployeePayType)

            objEmployeeDeduction = New clsGXEmployeeDeductions
            lstEmployeeDeductions = New List(Of clsGXEmployeeDeductions)
            objEmployeeDeduction.DeductionID = prvGXDeductions.GetByDescription(utlCmn.Translate("QPP (Arm's Length)", "RRQ (avec lien de dépendance)")).DeductionID
            lstEmployeeDeductions.Add(objEmployeeDeduction)
            objEmployeeDeduction = New clsGXEmployeeDeductions
            objEmployeeDeduction.DeductionID = prvGXDeductions.GetByDescription(utlCmn.Translate("EI (Arm's Length)", "AE (sans lien de dépendance)")).DeductionID
            lstEmployeeDeductions.Add(objEmployeeDeduction)
            objEmployeeDeduction = New clsGXEmployeeDeductions
            objEmployeeDeduction.DeductionID = prvGXDeductions.GetByDescription(utlCmn.Translate("Federal Tax (Arm's Length)", "Impôt fédéral (avec lien de dépendance)")).DeductionID
            lstEmployeeDeductions.Add(objEmployeeDeduction)
            objEmployeeDeduction = New clsGXEmployeeDeductions
            objEmployeeDeduction.DeductionID = prvGXDeductions.GetByDescription(utlCmn.Translate("Provincial Tax (Quebec - Arm's Length)", "Impôt Provincial (Québec-avec lien de dépendance)")).DeductionID
            lstEmployeeDeductions.Add(objEmployeeDeduction)
            objEmployeeDeduction = New clsGXEmployeeDeductions
            objEmployeeDeduction.DeductionID = prvGXDeductions.GetByDescription(utlCmn.Translate("Provincial Parental Insurance (Arm's Length)", "Assurance parentale (avec lien de dépendance)")).DeductionID
            lstEmployeeDeductions.Add(objEmployeeDeduction)

            mgrGXEmployees.InsertEmployee(objEmployee, lstEmployeePayTypes, New List(Of clsGXEmployeeBenefits), lstEmployeeDeductions, New List(Of clsGXEmployeeRL1Numbers))

            ' T4 Settings
            Dim objT4Settings As New clsGXT4Settings
            ' The T4 settings are inserted as a new row with placeholder contact and proprietor
            ' values.
            objT4Settings.SubmissionReferenceID = "00000001"
            objT4Settings.LanguageOfCommunication = "E"
            objT4Settings.ContactName = "Name"
            objT4Settings.ContactAreaCode = "111"
            objT4Settings.ContactTelephoneNumber = "1111111"
            objT4Settings.ContactEmailAddress = "test@test.com"
            objT4Settings.Proprietor1SIN = "000000000"
            objT4Settings.Proprietor2SIN = "000000000"

            prvGXT4Settings.Insert(objT4Settings)

            ' RL1 settings
            Dim objRL1Settings As New clsGXRL1Settings
            ' The RL1 settings are inserted the same way. The file counter and the XML RL1 counter
            ' both start at 1, and CurrentRL1Number starts empty.
            objRL1Settings.TransmitterNumber = "NP000000"
            objRL1Settings.ContactName = "Name"
            objRL1Settings.ContactAreaCode = "111"
            objRL1Settings.ContactTelephoneNumber = "1111111"
            objRL1Settings.ContactEmailAddress = "test@test.com"
            objRL1Settings.CurrentFileNumber = 1
            objRL1Settings.CurrentRL1Number = ""
            objRL1Settings.CurrentRL1NumberXML = 1
            objRL1Settings.TypeOfTransmitter = "1"
            objRL1Settings.NAICSCode = "11"

            prvGXRL1Settings.Insert(objRL1Settings)

            'Payroll Settings
            Dim objPayrollSettings As clsGXPayrollSettings = New clsGXPayrollSettings
            ' The payroll settings currently stored are fetched, the two account numbers are
            ' changed, and the settings are written back with Update.
            objPayrollSettings = mgrGXPayrollSettings.Settings
            objPayrollSettings.AccountNumber = "111111111RP1111"
            objPayrollSettings.QuebecAccountNumber = "1111111118RS1111"
            prvGXPayrollSettings.Update(objPayrollSettings)

            'setup preferences for features

            Dim objPreferences As clsGXPreferences = New clsGXPreferences
            ' The stored preferences are fetched and every feature switch listed here is turned on
            ' before Update writes them back.
            objPreferences = mgrGXPreferences.Settings
            objPreferences.ShowEnterprises = True
            objPreferences.ShowCapitalAssets = True
            objPreferences.ShowBankRec = True
            objPreferences.ShowPOS = True
            objPreferences.ShowPSA = True
            objPreferences.ShowStatements = True
            objPreferences.ShowCheques = True
            objPreferences.ShowDetailedInventory = True
            objPreferences.ShowOptMandInventory = True
            objPreferences.ShowAssetDepreciation = True
            objPreferences.ShowBenchmarking = True
            objPreferences.ShowBudget = True
            objPreferences.ShowCashflow = True
            objPreferences.ShowFMV = True
            objPreferences.ShowLoanCalculator = True
            objPreferences.ShowDataExport = True
            objPreferences.ShowDataImport = True
            objPreferences.ShowPayroll = True

            prvGXPreferences.Update(objPreferences)

            ' turn off tips
            For Each enuType As utlMsgBase.Tips In [Enum].GetValues(GetType(utlMsgBase.Tips))
                mgrGXTip.SetTipShow(False, enuType)
            Next

            ' The close happens only when every earlier step succeeded. Any exception is reported
            ' in a message box instead, and the form stays open.
            Me.Close()

        Catch ex As Exception
            ' Records written before the failure stay written; nothing here undoes them.
            MsgBox(ex.Message)
        Finally
            mblnTestingClicked = False
        End Try

    End Sub


    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The order matters. LoadCheckList must create the category slots before LoadCategories
        ' fills them, and SetControls builds the panels and the embedded feature form before
        ' Enable reads their visibility. Enable runs after SetDefaults so the buttons reflect the
        ' empty name and the empty selections.
        AESetupBase(Me)

        LoadCheckList()
        SetGuiStrings()
        SetControls()
        LoadCombos()
        SetDefaults()
        LoadCategories()
        Enable()

        ' mblnLoading is cleared only after every setup step has run.
        mblnLoading = False

    End Sub

#End Region

#Region "Support Functions"

    ''' <summary>
    ''' Pairs each starter checkbox with its link label in a fixed order: slot n holds
    ''' chkStarterCategory(n+1). LoadCategories later relies on that order by index.
    ''' </summary>
    Private Sub LoadCheckList()

        mlstCategories.Add(New clsCategory(chkStarterCategory1, lnkStarterCategory1))
        mlstCategories.Add(New clsCategory(chkStarterCategory2, lnkStarterCategory2))
        mlstCategories.Add(New clsCategory(chkStarterCategory3, lnkStarterCategory3))
        mlstCategories.Add(New clsCategory(chkStarterCategory4, lnkStarterCategory4))
        mlstCategories.Add(New clsCategory(chkStarterCategory5, lnkStarterCategory5))
        mlstCategories.Add(New clsCategory(chkStarterCategory6, lnkStarterCategory6))
        mlstCategories.Add(New clsCategory(chkStarterCategory7, lnkStarterCategory7))
        mlstCategories.Add(New clsCategory(chkStarterCategory8, lnkStarterCategory8))
        mlstCategories.Add(New clsCategory(chkStarterCategory9, lnkStarterCategory9))
        mlstCategories.Add(New clsCategory(chkStarterCategory10, lnkStarterCategory10))
        mlstCategories.Add(New clsCategory(chkStarterCategory11, lnkStarterCategory11))
        mlstCategories.Add(New clsCategory(chkStarterCategory12, lnkStarterCategory12))
        mlstCategories.Add(New clsCategory(chkStarterCategory13, lnkStarterCategory13))
        mlstCategories.Add(New clsCategory(chkStarterCategory14, lnkStarterCategory14))
        mlstCategories.Add(New clsCategory(chkStarterCategory15, lnkStarterCategory15))
        mlstCategories.Add(New clsCategory(chkStarterCategory16, lnkStarterCategory16))
        mlstCategories.Add(New clsCategory(chkStarterCategory17, lnkStarterCategory17))
        mlstCategories.Add(New clsCategory(chkStarterCategory18, lnkStarterCategory18))
        mlstCategories.Add(New clsCategory(chkStarterCategory19, lnkStarterCategory19))
        mlstCategories.Add(New clsCategory(chkStarterCategory20, lnkStarterCategory20))
        mlstCategories.Add(New clsCategory(chkStarterCategory21, lnkStarterCategory21))
        mlstCategories.Add(New clsCategory(chkStarterCategory22, lnkStarterCategory22))
        mlstCategories.Add(New clsCategory(chkStarterCategory23, lnkStarterCategory23))
        mlstCategories.Add(New clsCategory(chkStarterCategory24, lnkStarterCategory24))

        ' Every checkbox and every link share one CheckedChanged handler and one Click handler, so
        ' the sender is what identifies the category.
        For Each clsCategory As clsCategory In mlstCategories
            AddHandler clsCategory.CheckBox.CheckedChanged, AddressOf chkStarterCategory_CheckedChanged
            AddHandler clsCategory.LinkLabel.Click, AddressOf lnkStarterCategory_Click
        Next

    End Sub

    ''' <summary>
    ''' Each caption comes from utlMsg by its numeric message ID, so the text follows the current
    ''' language.
    ''' </summary>
    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(1021924000, "", "", "")
        optStartWithImport.Text = utlMsg.GetString(648023980, "", "", "")
        optStartWithNew.Text = utlMsg.GetString(-599813629, "", "", "")
        lblBusinessName.Text = utlMsg.GetString(1506936689, "", "", "")
        lblBusinessProvince.Text = utlMsg.GetString(-957465930, "", "", "")
        lblTypeOfBusiness.Text = utlMsg.GetString(1407984695, "", "", "")
        lblFiscalYear.Text = utlMsg.GetString(187243941, "", "", "")

        lblTo.Text = utlMsg.GetString(1757930687, "", "", "") 'To

        grpGeneral.Text = utlMsg.GetString(1246744513, "", "", "")
        grpSetup.Text = utlMsg.GetString(1187549910, "", "", "")

        btnOK.Text = utlMsg.GetString(1882883125, "", "", "")
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")

        btnNext.Text = utlMsg.GetString(-1341635938, "", "", "")
        btnBack.Text = utlMsg.GetString(-1375393776, "", "", "")
        btnSetupChecklist.Text = utlMsg.GetString(-548033307, "", "", "")

        lblFeatureHeader.Text = utlMsg.GetString(-38284145, "", "", "")
        optBasic.Text = utlMsg.GetString(108242159, "", "", "")
        optAllFeatures.Text = utlMsg.GetString(1350347055, "", "", "")
        optCustom.Text = utlMsg.GetString(981071728, "", "", "")
        optAllFeatures.Text = utlMsg.GetString(1350347055, "", "", "")

        lblBasicDescription.Text = utlMsg.GetString(1815739716, "", "", "")
        lblAllDescription.Text = utlMsg.GetString(1865499215, "", "", "")
        lblCustomDescription.Text = utlMsg.GetString(-849101415, "", "", "")
        lblFeatureHeader.Text = utlMsg.GetString(-38284145, "", "", "")
    End Sub

    Private Sub LoadCombos()

        ' The province and business type combos are filled from the static lists; SetDefaults
        ' later clears their selection so the user has to choose.
        cboProvince.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.Province))
        cboBusType.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.BusinessType))

        ' The business name box is formatted as plain text with a limit of 50.
        utlForm.FormatC1TextPlain(ctxtName, 50)

    End Sub

    ''' <summary>
    ''' Gives the nth item of the StarterCategory static list to the nth slot from LoadCheckList.
    ''' The list must not hold more than 24 items, since any index past 23 would fall outside
    ''' mlstCategories. Slots with no matching item are left without a category.
    ''' </summary>
    Private Sub LoadCategories()

        Dim oList As List(Of GARDENIA.AEListItemString)

        oList = mgrGXStatic.StSList(mgrGXStatic.genmSStatic.StarterCategory)

        For Each objItem As GARDENIA.AEListItemString In oList
            ' IndexOf yields the item's position in oList. For example, the third item (index 2)
            ' is given to the slot built from chkStarterCategory3.
            mlstCategories(oList.IndexOf(objItem)).SetCategory(objItem)
        Next

    End Sub

    ''' <summary>
    ''' Sets up the first wizard page: start-new is preselected, Next and Cancel are shown, Back is
    ''' disabled and OK is hidden.
    ''' </summary>
    Private Sub SetControls()

        optStartWithNew.Checked = True
        mblnControlsSet = True

        btnNext.Visible = True
        btnCancel.Visible = True
        btnBack.Enabled = False
        btnOK.Visible = False

        mfrmShowHide = New frmShowHideFeatures
        ' A Form can be added to another control's Controls collection only when TopLevel is
        ' False. That is what lets frmShowHideFeatures sit inside pnlCustomFeatures.
        mfrmShowHide.TopLevel = False
        If mfrmShowHide.InitializeForm Then
            mfrmShowHide.Show()
            ' Docking all three panels to the top stacks them. Only one of them is made visible at
            ' a time below, so the visible one takes the top of the form.
            pnlMain.Dock = DockStyle.Top
            pnlFeatureSet.Dock = DockStyle.Top
            pnlCustomFeatures.Dock = DockStyle.Top
            pnlCustomFeatures.Controls.Add(mfrmShowHide)
            ' The inner panel of the feature form is sized to the host panel's height before it is
            ' docked. If InitializeForm returns False, none of this runs and pnlCustomFeatures
            ' stays empty.
            mfrmShowHide.pnlShowHide.Height = pnlCustomFeatures.Height
            mfrmShowHide.Dock = DockStyle.Top
        End If

        pnlMain.Visible = True
        pnlFeatureSet.Visible = False
        pnlCustomFeatures.Visible = False

        ' The import picker uses the ".agex" extension and starts in the last directory the
        ' application opened.
        filImport.AESetup(utlMsg.GetString(113433891, ".agex", "", ""), utlMsg.GetString(563894017, "", "", ""), prxFinance.LastOpenDirectory, False)

    End Sub

    Private Sub SetDefaults()

        cboProvince.AESelectNothing()
        cboBusType.AESelectNothing()

        ' The default fiscal year is the current calendar year, from January 1 to December 31.
        txtFiscalYearBeg.AEValue = New Date(Now.Year, 1, 1)
        txtFiscalYearEnd.AEValue = New Date(Now.Year, 12, 31)

    End Sub

    ''' <summary>
    ''' Decides the button state for whichever wizard page is showing.
    ''' </summary>
    Private Sub Enable()

        Dim blnNavigation As Boolean

        blnNavigation = True

        ' Select Case True compares True against each Case in order, so the first visible panel
        ' wins. pnlMain is tested first, and if no panel is visible the buttons are left as they
        ' are.
        Select Case blnNavigation

            Case pnlMain.Visible

                ' On the first page, a blank trimmed name, an empty province, an empty business
                ' type, or import mode with no file disables both OK and Next.
                If Me.ctxtName.Text.Trim = String.Empty Then
                    btnOK.Enabled = False
                    btnNext.Enabled = False
                ElseIf cboProvince.AEValue = String.Empty Then
                    btnOK.Enabled = False
                    btnNext.Enabled = False
                ElseIf cboBusType.AEValue = String.Empty Then
                    btnOK.Enabled = False
                    btnNext.Enabled = False
                ElseIf optStartWithImport.Checked And filImport.AEValue = String.Empty Then
                    btnOK.Enabled = False
                    btnNext.Enabled = False
                Else
                    ' When every field is filled, import mode finishes from the first page with
                    ' OK. New mode shows Next, which leads to the feature page.
                    If optStartWithImport.Checked Then
                        btnOK.Enabled = True
                        btnOK.Visible = True
                        btnNext.Visible = False
                    Else
                        btnNext.Enabled = True
                        btnNext.Visible = True
                        btnOK.Visible = False
                    End If
                End If

            Case pnlFeatureSet.Visible
                Select Case True
                    ' The Basic and All features choices can finish at once with OK. Custom shows
                    ' Next instead, which leads to the custom feature tree.
                    Case optBasic.Checked, optAllFeatures.Checked
                        btnOK.Visible = True
                        btnOK.Enabled = True
                        btnBack.Enabled = True
                        btnNext.Visible = False
                    Case Else
                        btnOK.Visible = False
                        btnOK.Enabled = False
                        btnBack.Enabled = True
                        btnNext.Visible = True
                        btnNext.Enabled = True
                End Select
            Case pnlCustomFeatures.Visible
                btnBack.Enabled = True
                btnOK.Enabled = True
                btnOK.Visible = True
                btnNext.Enabled = False
                btnNext.Visible = False
                ' This call runs on every Enable pass while the custom page is showing, including
                ' passes caused by unrelated field changes.
                mfrmShowHide.CheckAllTreeNodes(False)
        End Select

    End Sub

    ''' <summary>
    ''' The start of the fiscal year must lie in a range tied to its end: no earlier than
    ''' utlCmn.SubtractFiscalYear(end) and no later than the end date. Either failure shows its own
    ''' message, moves focus to the end date box and returns False.
    ''' </summary>
    Private Function CheckFiscalYearBeg() As Boolean

        Dim dtmStart As Date
        Dim dtmEnd As Date

        dtmStart = utlCmn.SubtractFiscalYear(txtFiscalYearEnd.AEValue)
        dtmEnd = txtFiscalYearEnd.AEValue
        ' Only the date part of the computed bounds is compared, so a time of day on dtmStart or
        ' dtmEnd cannot push a valid start date out of the range.
        If txtFiscalYearBeg.AEValue < dtmStart.Date Then
            utlMsg.ShowErrorMessage(148031344, "", "")
            txtFiscalYearEnd.Focus()
            Return False
        ElseIf txtFiscalYearBeg.AEValue > dtmEnd.Date Then
            utlMsg.ShowErrorMessage(1365644223, "", "")
            txtFiscalYearEnd.Focus()
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Returns the CategoryID of every checked slot, in slot order. It returns an empty ArrayList
    ''' when nothing is checked.
    ''' </summary>
    Private Function GetSelectedCategories() As ArrayList

        Dim arl As New ArrayList

        For Each obj As clsCategory In mlstCategories
            If obj.CheckBox.Checked = True Then
                arl.Add(obj.CategoryID)
            End If
        Next

        Return arl

    End Function

    ''' <summary>
    ''' Only checked categories that offer at least one commodity get an entry, keyed by CategoryID.
    ''' A checked category with no commodities is left out, and two slots with the same CategoryID
    ''' would make Dictionary.Add throw.
    ''' </summary>
    Private Function GetSelectedCommodities() As Dictionary(Of String, List(Of String))

        Dim dic As New Dictionary(Of String, List(Of String))

        For Each obj As clsCategory In mlstCategories
            If obj.CheckBox.Checked = True And obj.Commodities.Count > 0 Then
                dic.Add(obj.CategoryID, obj.SelectedCommodities)
            End If
        Next

        Return dic

    End Function

    ''' <summary>
    ''' The embedded feature form maps its choices onto a new preferences object. Save passes that
    ''' object to CreateDataFile only in new-file mode.
    ''' </summary>
    Private Function GetSelectedFeatures() As clsGXPreferences

        Dim objPref As New clsGXPreferences

        objPref = mfrmShowHide.MapToObject(objPref)

        Return objPref

    End Function

    ''' <summary>
    ''' Creates the data file. It does not close the form; btnOK and TestingSetup close it only when
    ''' this returns True.
    ''' </summary>
    Private Function Save() As Boolean

        Cursor.Current = Cursors.WaitCursor

        If optStartWithNew.Checked Then
            ' The selections are also kept in the marlSelectedCategories and
            ' mdicSelectedCommodities fields before CreateDataFile runs.
            marlSelectedCategories = GetSelectedCategories()
            mdicSelectedCommodities = GetSelectedCommodities()
            If mobjStarter.CreateDataFile(txtFiscalYearBeg.AEValue, txtFiscalYearEnd.AEValue, ctxtName.Text, cboProvince.AEValue, cboBusType.AEValue, marlSelectedCategories, mdicSelectedCommodities, GetSelectedFeatures()) = False Then
                ' On failure the cursor is restored before glbError shows the error, so the wait
                ' cursor does not stay over the message.
                Cursor.Current = Cursors.Default
                glbError.ShowError()
                Return False
            End If
        Else
            ' Import mode passes the chosen file and the fiscal years, name, province and business
            ' type to CreateDataFileFromImport. The category, commodity and feature choices are
            ' not used.
            If mobjStarter.CreateDataFileFromImport(filImport.AEValue, txtFiscalYearBeg.AEValue, txtFiscalYearEnd.AEValue, ctxtName.Text, cboProvince.AEValue, cboBusType.AEValue) = False Then
                Cursor.Current = Cursors.Default
                glbError.ShowError()
                Return False
            End If
        End If

        Cursor.Current = Cursors.Default
        ' DialogResult is set only on success, so the form's caller sees OK only when a data file
        ' was actually created.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Return True

    End Function

#End Region

#Region "Events"

    ''' <summary>
    ''' Closes only when Save succeeds. After a failure the dialog stays open with the user's
    ''' entries intact.
    ''' </summary>
    Private Sub btnOK_agxClick(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnOk.Click

        If Save() = True Then
            Me.Close()
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        utlForm.ShowHelp(Me)

    End Sub

    ''' <summary>
    ''' Every change to the name re-runs Enable, so the buttons follow the required-field checks as
    ''' the user types.
    ''' </summary>
    Private Sub ctxtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxtName.TextChanged

        Enable()

    End Sub

    Private Sub filImport_AEItemSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filImport.AEItemSelected

        ' Rejects a chosen import file in three cases, clearing the picker each time: it is the
        ' file already open, its version cannot be read (reported as 0), or its version differs
        ' from the single version accepted here.
        If filImport.AEValue <> String.Empty Then
            If filImport.AEValue = glbConnections.Connection.FileName Then
                filImport.AEValue = String.Empty
                utlMsg.ShowErrorMessage(-1339873503, "", "")
                Exit Sub
            End If

            Dim intVersion As Integer = utlGXDatabase.GetDatabaseVersion(filImport.AEValue)

            Select Case True
                Case intVersion = 0
                    filImport.AEValue = String.Empty
                    ' A version of 0 is reported with glbError.ExceptionMessage, which carries the
                    ' reason the read failed.
                    utlMsg.ShowErrorMessage(405441868, glbError.ExceptionMessage, "")
                    Exit Sub
                Case intVersion <> 202603
                    filImport.AEValue = String.Empty
                    ' The message shows the expected version and the found version, both formatted
                    ' with mgrGXSystemSettings.GetVersionString.
                    utlMsg.ShowErrorMessage(1607078347, mgrGXSystemSettings.GetVersionString(202603), mgrGXSystemSettings.GetVersionString(intVersion))
                    Exit Sub
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Any change to the import path re-runs Enable. In import mode, an empty path keeps OK and
    ''' Next disabled.
    ''' </summary>
    Private Sub filImport_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles filImport.AEModified

        Enable()

    End Sub

#End Region


End Class
