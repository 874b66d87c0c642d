Namespace AEDB
Partial Public Class AEImport


#Region "Local Class Level Variables"


#End Region

#Region "Constants"

    'setting min years to 1900 because some converted dates were throwing the app into ds overload mode.

#End Region

#Region "Private Variables"

#End Region

#Region "Dictionarys"

    'These dictionaries are to copy GXCardNos from the old file so we can keep track of the data that belongs to them.
    'Map cheque or invoice template GXIDs to the old AE template id since preferences stores template IDs. We
    'want field names as well so we can handle default cheque templates (template id=-1).
    'This is so we can use the names during tax defaults and accounts.

#End Region

#Region "Mapping Functions"

    ''' <summary>
    ''' Builds the new preferences from the old preferences plus the database, statement, invoice
    ''' and cheque records. Every bank account or contact that cannot be carried over is replaced by
    ''' a default, and the replacement is logged.
    ''' </summary>
    Private Function MapPreferences(ByVal objOld As iclsPreferenceInfo) As clsGXPreferences
        Dim objNew As New clsGXPreferences
        Dim objBankAccount As iclsAccounts
        Dim blnValid As Boolean
        Dim intBankAcctNo As Integer
        Dim objAPCard As iclsCardFile
        Dim objCheque As iclsChequeInfo
        Dim objDatabase As iclsDatabaseInfo
        Dim objInvoice As iclsInvoiceInfo
        Dim objStatement As iclsStatementInfo

        'These values are automatically created in the new version but used to be stored in the preferences table.
        objDatabase = iprvDatabaseInfo.GetByKey()
        objStatement = iprvStatementInfo.GetByKey()
        objInvoice = iprvInvoiceInfo.GetByKey()
        objCheque = iprvChequeInfo.GetByKey()

        'ADDITIONAL INFORMATION
        'BANK ACCOUNT FOR PREFERENCES
        '1- FIELD ONLY ALLOWS POSTABLE BANK ACCOUNTS
        '2- FIELD ONLY ALLOWS BANK ACCOUNTS WITH CLASS CODE "D" or "S"
        '3- FIELD WILL DEFAULT TO FIRST BANK ACCOUNT WITH CLASS CODE "D" or "S"
        '4- USER CAN CHANGE AT ANY TIME, WILL KEEP THE NEW ACCOUNT THEY CHOOSE
        '5- EXAMPLE: CLASS CODE = "AB" (POSTABLE ACCOUNT BALANCE SHEET) WOULD NOT BE SELECTABLE
        '           CLASS CODE = "RD" (REDUCTION ACCOUNT) WOULD NOT BE SELECTABLE
        '           CLASS CODE = "DSA" (SPECIFICALLY TYPE D ACCOUNT) WOULD NOT BE SELECTABLE

        objNew.Password = objDatabase.Password
        objNew.SubtractTaxesFromTotal = ConvertStringToBoolean(objOld.SubtractGSTFromTotal)
        objNew.ShowPrintDateOnReports = ConvertStringToBoolean(objOld.PrefShowPrintDate)
        objNew.ShowDrillDowns = True
        objNew.ShowNextTransactionNumber = ConvertStringToBoolean(objOld.ShowNextTransactionNumber)
        objNew.BackupReminderDays = objOld.BackupReminderDays
        objNew.ShowReversed = ConvertStringToBoolean(objOld.ShowReversed)
        objNew.ShowDocumentNumberUsedWarning = ConvertStringToBoolean(objOld.EnableDocUsedWarning)
        'Was set based on country so no longer a preference value.

        objNew.DefaultDate = genmDefaultDate.UseLastEnteredDate
        'We'll take the business info province as the default if the code is missing.
        If objOld.CAISProvince = String.Empty Then
            objNew.AgriStabilityProvince = mstrBusinessInfoProvince
        Else
            objNew.AgriStabilityProvince = ConvertProvinceCode(objOld.CAISProvince)
        End If
        'Version 2007 variable - CAPP
        objNew.ShowStartupScreen = ConvertStringToBoolean(objOld.ShowStartupScreen)
        objNew.ShowPSA = ConvertStringToBoolean(objOld.PrefUsePsa)
        'Version 2008 Variables - CCA
        objNew.ShowCCA = ConvertStringToBoolean(objOld.ShowCCA)
        'VERSION 2009 VARIABLES - PAYROLL
        objNew.ShowPayroll = ConvertStringToBoolean(objOld.ShowPayroll)
        'Version 2011 Variables
        objNew.ShowDetailedInventory = ConvertStringToBoolean(objOld.ShowDetailedInventory)
        objNew.ShowTransactionsCommodities = ConvertStringToBoolean(objOld.ShowTransactionsCommodities)
        'Version 2014 Variable
        objNew.ShowCashFlowInventoryRows = ConvertStringToBoolean(objOld.PrefCFShowInv)
        objNew.ShowCashFlowLastYearColumn = ConvertStringToBoolean(objOld.PrefCFShowLast)

        intBankAcctNo = 0
        blnValid = False

        intBankAcctNo = GetBankAcctNoForPreferences()

        ' ContainsKey is tested before GetByKey so only accounts that were mapped during
        ' conversion are looked up.
        If objOld.PrefBankAcctNo > 0 _
        AndAlso mdctAccountMap.ContainsKey(objOld.PrefBankAcctNo) Then
            'Check that the bank exists after import in case it was deleted during data conversion.
            objBankAccount = iprvAccounts.GetByKey(objOld.PrefBankAcctNo)
            ' The preferred chequing account only has to be postable, while the POS account below
            ' must have class code exactly "D" or "S".
            blnValid = iprvAccounts.IsPostable(objBankAccount.ClassCode)
        End If
        If blnValid = True Then
            'Use the old set up
            objNew.ChequingAccountID = mdctAccountMap(objOld.PrefBankAcctNo)
        Else
            'Set it to the default account.
            objNew.ChequingAccountID = mdctAccountMap(intBankAcctNo)
            'Log the changed value of the account.
            AddConversionError(utlMsg.GetString(5162, utlMsg.GetString(5188, "", "", ""), intBankAcctNo.ToString(), String.Empty),
                "1", menmErrType.intInfoOnly)
        End If

        'POS Bank Account
        blnValid = False

        If objOld.PrefPOSBankAcctNo > 0 _
        AndAlso mdctAccountMap.ContainsKey(objOld.PrefPOSBankAcctNo) Then
            'Check that the bank exists after import in case it was deleted during data conversion.
            objBankAccount = iprvAccounts.GetByKey(objOld.PrefPOSBankAcctNo)
            If objBankAccount.ClassCode = "D" _
            OrElse objBankAccount.ClassCode = "S" Then
                blnValid = True
            End If
        End If
        If blnValid = True Then
            'Use the old set up
            objNew.POSBankAccountID = mdctAccountMap(objOld.PrefPOSBankAcctNo)
        Else
            'Set it to the default account.
            objNew.POSBankAccountID = mdctAccountMap(intBankAcctNo)
            'Log the changed value of the account.
            AddConversionError(utlMsg.GetString(5162, utlMsg.GetString(5190, "", "", ""), intBankAcctNo.ToString(), String.Empty),
                "1", menmErrType.intInfoOnly)
        End If

        'GST Receivable
        If mdctContactsMap.ContainsKey(objOld.PrefGSTRecvCardNo) Then
            objNew.GSTReceivableContactID = mdctContactsMap(objOld.PrefGSTRecvCardNo)
        Else
            'We'll get the card no for the first GST Receivable found.
            objAPCard = GetCardNoForPreferences(True, True)
            'Set it to the first found contact if it marked as deleted in the -other- data file.
            objNew.GSTReceivableContactID = mdctContactsMap(objAPCard.CardNo)

            AddConversionError(utlMsg.GetString(5162, utlMsg.GetString(3379, "", "", ""), objAPCard.FirstName & " " & objAPCard.LastName, String.Empty),
                "1", menmErrType.intInfoOnly)
        End If

        'GST Payable
        If mdctContactsMap.ContainsKey(objOld.PrefGSTPaybCardNo) Then
            objNew.GSTPayableContactID = mdctContactsMap(objOld.PrefGSTPaybCardNo)
        Else
            'We'll get the card no for the first GST Payable found.
            objAPCard = GetCardNoForPreferences(False, True)
            objNew.GSTPayableContactID = mdctContactsMap(objAPCard.CardNo)

            AddConversionError(utlMsg.GetString(5162, utlMsg.GetString(3380, "", "", ""), objAPCard.FirstName & " " & objAPCard.LastName, String.Empty),
                "1", menmErrType.intInfoOnly)
        End If

        'PST Receivable
        If mdctContactsMap.ContainsKey(objOld.PrefPSTRecvCardNo) Then
            objNew.PSTReceivableContactID = mdctContactsMap(objOld.PrefPSTRecvCardNo)
        Else
            'We'll get the card no for the first PST Receivable found.
            objAPCard = GetCardNoForPreferences(True, False)
            objNew.PSTReceivableContactID = mdctContactsMap(objAPCard.CardNo)

            AddConversionError(utlMsg.GetString(5162, utlMsg.GetString(3381, "", "", ""), objAPCard.FirstName & " " & objAPCard.LastName, String.Empty),
                "1", menmErrType.intInfoOnly)

        End If


        'PST Payable
        If mdctContactsMap.ContainsKey(objOld.PrefPSTPaybCardNo) Then
            objNew.PSTPayableContactID = mdctContactsMap(objOld.PrefPSTPaybCardNo)
        Else
            'We'll get the card no for the first PST Payable found.
            objAPCard = GetCardNoForPreferences(False, False)
            objNew.PSTPayableContactID = mdctContactsMap(objAPCard.CardNo)

            AddConversionError(utlMsg.GetString(5162, utlMsg.GetString(3382, "", "", ""), objAPCard.FirstName & " " & objAPCard.LastName, String.Empty),
                "1", menmErrType.intInfoOnly)

        End If

        'Cash Sales Deposits.
        If mdctContactsMap.ContainsKey(objOld.PrefPOSCashCardNo) Then
            objNew.POSCashContactID = mdctContactsMap(objOld.PrefPOSCashCardNo)
        Else
            'We'll get the card no for the first Cash Sales Deposit found.
            objAPCard = GetCardNoForPreferences(True, False, True)
            objNew.POSCashContactID = mdctContactsMap(objAPCard.CardNo)

            AddConversionError(utlMsg.GetString(5162, utlMsg.GetString(5189, "", "", ""), objAPCard.FirstName & " " & objAPCard.LastName, String.Empty),
                "1", menmErrType.intInfoOnly)

        End If
        ' When the old file has no invoice, statement or cheque record, the defaults below are
        ' used, so the new preferences are still filled.
        If objInvoice Is Nothing Then objInvoice = SetDefaultInvoicePrefs()
        objNew.UseComputerInvoices = ConvertStringToBoolean(objInvoice.ComputerInvoices)
        objNew.InvoiceCopiesToPrint = objInvoice.InvoiceNumToPrint
        objNew.NextInvoiceNumber = objInvoice.InvoiceNextNumber
        'Version 2009 variables

        objNew.InvoicePrinterName = objInvoice.InvoicePrinterName


        'Version 2009 variable
        If mdctInvoiceTemplateMap.ContainsKey(objInvoice.InvoiceTemplateId) Then objNew.InvoiceTemplateID = mdctInvoiceTemplateMap(objInvoice.InvoiceTemplateId)
        If objStatement Is Nothing Then objStatement = SetDefaultstatementPrefs()
        objNew.UseComputerStatements = ConvertStringToBoolean(objStatement.ComputerStatements)
        objNew.StatementCopiesToPrint = objStatement.StatementNumToPrint


        objNew.StatementPrinterName = objStatement.StatementPrinterName
        objNew.StatementFormat = objStatement.StatementFormUsed
        objNew.PrintCompanyNameOnStatement = ConvertStringToBoolean(objStatement.StatementPrintCoName)
        objNew.StatementMessage = objStatement.StatementMessage


        If objCheque Is Nothing Then objCheque = SetDefaultChequePrefs()
        objNew.UseComputerCheques = ConvertStringToBoolean(objCheque.ComputerCheques)
        objNew.ChequePrinterName = objCheque.ChequePrinterName
        ' ChequesQueued is inverted: "N" (or any value other than "Y") means cheques print
        ' immediately.
        objNew.ChequePrintImmediately = Not ConvertStringToBoolean(objCheque.ChequesQueued)
        ' As with invoices, an unmapped cheque template leaves ChequeTemplateID at its default.
        If mdctChequeTemplateMap.ContainsKey(objCheque.ChequeTemplateId) Then objNew.ChequeTemplateID = mdctChequeTemplateMap(objCheque.ChequeTemplateId)

        Return objNew

    End Function
    ''' <summary>
    ''' These defaults turn off computer statements, print one copy, delete after printing and leave
    ''' nothing queued.
    ''' </summary>
    Private Function SetDefaultstatementPrefs() As iclsStatementInfo
        Dim objNew As New iclsStatementInfo
        objNew.ComputerStatements = "N"
        objNew.StatementFormUsed = "1"
        objNew.StatementNumToPrint = 1
        objNew.StatementPrintCoName = "N"
        objNew.StatementPrintMessage = "N"
        objNew.StatementMessage = String.Empty
        objNew.StatementPrinterName = String.Empty
        objNew.StatementDeleteAfterPrint = "Y"
        objNew.StatementsQueued = "N"
        Return objNew


    End Function
    Private Function SetDefaultInvoicePrefs() As iclsInvoiceInfo
        Dim objNew As New iclsInvoiceInfo
        objNew.ComputerInvoices = "N"
        objNew.InvoiceNumToPrint = 1
        objNew.InvoiceNextNumber = 1
        objNew.InvoicePrinterName = String.Empty
        objNew.InvoiceDeleteAfterPrint = "Y"
        objNew.InvoicesQueued = "N"
        Return objNew
    End Function
    Private Function SetDefaultChequePrefs() As iclsChequeInfo
        Dim objNew As New iclsChequeInfo
        objNew.ComputerCheques = "N"
        objNew.ChequeNumToPrint = 1
        objNew.ChequePrinterName = String.Empty
        objNew.ChequeDeleteAfterPrint = "Y"
        objNew.ChequesQueued = "N"
        Return objNew
    End Function

    ''' <summary>
    ''' Returns the lowest-numbered bank account (TypeCode "B") whose class code is "D" or "S"; it
    ''' is the default for both the chequing and POS bank accounts.
    ''' </summary>
    Private Function GetBankAcctNoForPreferences() As Integer
        Dim objBankAccount As iclsAccounts
        objBankAccount = iprvAccounts.GetFirstAccount("ClassCode IN (" &
            utlData.DbString("D") & "," & utlData.DbString("S") & ") AND TypeCode = " &
            utlData.DbString("B"), "ACCTNO ASC")

        Return objBankAccount.AcctNo

    End Function

    ''' <summary>
    ''' The lookup narrows in three steps: a LastName containing the tax name, then a LastName
    ''' containing "Rev", then any company card of the type. A CardNo of 0 is treated as "not found"
    ''' between steps.
    ''' </summary>
    Private Function GetCardNoForPreferences(ByVal blnIsCustomer As Boolean,
    ByVal blnIsGST As Boolean, Optional ByVal IsPOS As Boolean = False) As iclsCardFile
        'Description: This routine gets the old Bank CD data file card numbers for preferences. Based on the 
        '1st GST record type (S for Supp or U for cust).
        Dim intCardNoToUse As Integer
        Dim objNew As iclsCardFile
        Dim strBaseWhere As String

        Dim strTaxSpecificWhere As String
        Dim strFinalWhere As String
        'Default the Tax specific where with a placeholder for the tax name
        strTaxSpecificWhere = " AND LastName LIKE <TaxType>"
        intCardNoToUse = 0


        'The 2 general where values
        strBaseWhere = "Type = <CardType> AND Company = " & utlData.DbString("Y")

        'Select the card type record
        If blnIsCustomer = True Then
            ' Customer cards are type "U" and supplier cards type "S"; only cards with Company =
            ' "Y" are considered.
            strBaseWhere = strBaseWhere.Replace("<CardType>", utlData.DbString("U"))
        Else
            strBaseWhere = strBaseWhere.Replace("<CardType>", utlData.DbString("S"))
        End If
        If IsPOS Then
            objNew = iprvCardFile.GetFirstContact(strBaseWhere, "CARDNO ASC")
        Else

            'Select the tax specfic where and replace it in base

            If blnIsGST = True Then
                ' mstrGSTName and mstrPSTName must be set before this call. They go inside a LIKE
                ' pattern, so any % or _ in a tax name acts as a wildcard.
                strTaxSpecificWhere = strTaxSpecificWhere.Replace("<TaxType>", utlData.DbString("%" & mstrGSTName & "%"))
            Else
                strTaxSpecificWhere = strTaxSpecificWhere.Replace("<TaxType>", utlData.DbString("%" & mstrPSTName & "%"))
            End If

            'Tax Name Where with base where
            strFinalWhere = strBaseWhere & strTaxSpecificWhere
            'Get the record
            objNew = iprvCardFile.GetFirstContact(strFinalWhere, "CARDNO ASC")
            'If no card no was found then try any name containing Rev
            If objNew.CardNo = 0 Then
                strTaxSpecificWhere = " AND LastName LIKE " & utlData.DbString("%Rev%")
                strFinalWhere = strBaseWhere & strTaxSpecificWhere
                objNew = iprvCardFile.GetFirstContact(strFinalWhere, "CARDNO ASC")
            End If

            'If there is still no card no at this point then just get any CC or SC, that is all we can do
            If objNew.CardNo = 0 Then
                objNew = iprvCardFile.GetFirstContact(strBaseWhere, "CARDNO ASC")
            End If
        End If


        Return objNew

    End Function

    ''' <summary>
    ''' Only an exact "Y" gives True; "y", "N", empty and Nothing all give False.
    ''' </summary>
    Private Function ConvertStringToBoolean(ByVal strOldValue As String) As Boolean
        If strOldValue = "Y" Then ConvertStringToBoolean = True Else ConvertStringToBoolean = False
    End Function

    ''' <summary>
    ''' "NF" becomes "NL" and an empty code becomes "SK"; every other code is returned unchanged.
    ''' </summary>
    Private Function ConvertProvinceCode(ByVal strProvinceCode As String) As String

        'Due to code changes in 2009, adjustments to the new data files are performed in various places in the conversion.
        'This allows for the date type changes.
        'We also need to correct province and holiday codes due to the 2009 Version.
        If strProvinceCode = "NF" Then
            Return "NL"
        ElseIf strProvinceCode = String.Empty Then
            Return "SK"
        Else
            Return strProvinceCode
        End If
    End Function

    Private Function MapRepairLog(ByVal objOld As iclsRepairLog) As clsGXRepairLog
        Dim objNew As New clsGXRepairLog

        objNew.RepairedBy = objOld.RepairedBy
        objNew.RepairedDate = objOld.RepairedDate
        objNew.Notes = objOld.Notes

        Return objNew
    End Function

    Private Function MapReportColumnSettings(ByVal objOld As iclsReportColumnSettings) As clsGXReportColumnSettings
        Dim objNew As New clsGXReportColumnSettings

        objNew.ReportType = objOld.ReportType
        objNew.ColumnName = objOld.ColumnName
        objNew.IsVisible = objOld.IsVisible

        Return objNew
    End Function

    Private Function MapReportFilterAccounts(ByVal objOld As iclsAccountListItems) As clsGXReportFilterAccounts
        Dim objNew As New clsGXReportFilterAccounts

        objNew.ReportFilter = objOld.ListId
        ' The indexer throws KeyNotFoundException for an unmapped account, so accounts must be
        ' converted before report filters.
        objNew.AccountID = mdctAccountMap(objOld.AcctNo)

        Return objNew
    End Function

    Private Function MapReportFilterEnterprises(ByVal objOld As iclsEnterpriseListItems) As clsGXReportFilterEnterprises
        Dim objNew As New clsGXReportFilterEnterprises

        objNew.ReportFilter = objOld.ListId
        ' Enterprises must be converted before their report filters, or the indexer throws.
        objNew.EnterpriseID = mdctEnterpriseMap(objOld.EnterpriseNo)

        Return objNew
    End Function

    Private Function MapRL1Settings(ByVal objOld As iclsRL1Info) As clsGXRL1Settings
        Dim objNew As New clsGXRL1Settings

        objNew.TransmitterNumber = objOld.TransmitterNumber
        objNew.LanguageOfCommunication = objOld.LanguageOfCommunication
        objNew.ContactName = objOld.ContactName
        objNew.ContactAreaCode = objOld.ContactAreaCode
        objNew.ContactTelephoneNumber = objOld.ContactTelephoneNumber
        objNew.ContactExtensionNumber = objOld.ContactExtensionNumber
        objNew.ContactEmailAddress = objOld.ContactEmailAddress
        objNew.CurrentRL1Number = objOld.CurrentRL1Number
        objNew.CurrentRL1NumberXML = objOld.CurrentRL1NumberXML
        objNew.CurrentFileNumber = objOld.CurrentFileNumber
        objNew.TypeOfTransmitter = objOld.TypeOfTransmitter
        objNew.AccountNumber = objOld.AccountNumber

        Return objNew
    End Function

    Private Function MapSystemSettings(ByVal objOld As iclsDatabaseInfo) As clsGXSystemSettings
        'Add the version number since we don't need it in the future, yet it needs to be stored somewhere.
        'Alternatively the app could be setup to store the version number for registration purposes.
        Dim objNew As New clsGXSystemSettings
        objNew.VersionNumber = 201304
        objNew.LastBackedUpTime = objOld.LastBackedUpTime
        objNew.LastBackedUpLocation = objOld.LastBackedUpLocation
        objNew.IsSample = False
        objNew.IsBetaVersion = False

        Return objNew
    End Function

    Private Function MapT4Settings(ByVal objOld As iclsT4Info) As clsGXT4Settings
        Dim objNew As New clsGXT4Settings

        objNew.SubmissionReferenceID = objOld.SubmissionReferenceID
        objNew.TransmitterNumber = objOld.TransmitterNumber
        objNew.LanguageOfCommunication = objOld.LanguageOfCommunication
        objNew.ContactName = objOld.ContactName
        objNew.ContactAreaCode = objOld.ContactAreaCode
        objNew.ContactTelephoneNumber = objOld.ContactTelephoneNumber
        objNew.ContactExtensionNumber = objOld.ContactExtensionNumber
        objNew.ContactEmailAddress = objOld.ContactEmailAddress
        objNew.Proprietor1SIN = objOld.Proprietor1SIN
        objNew.Proprietor2SIN = objOld.Proprietor2SIN
        objNew.AccountNumber = objOld.AccountNumber

        Return objNew
    End Function

    Private Function MapTaxForecasterSettings(ByVal objOld As iclsPersonalTaxData) As clsGXTaxForecasterSettings
        Dim objNew As New clsGXTaxForecasterSettings

        With objNew
            ' mobjCurrentFiscalYear must be set before this is called, or this line throws
            ' NullReferenceException.
            .FiscalYearID = mobjCurrentFiscalYear.FiscalYearID
            .Name = objOld.Name
            .ProvinceOfResidence = ConvertProvinceCode(objOld.ProvinceOfResidence)
            ' Years of birth below cnsYearMin are raised to it, e.g. 0 or 1850 becomes 1900; later
            ' years are kept.
            If objOld.YearOfBirth < cnsYearMin Then
                .YearOfBirth = cnsYearMin
            Else
                .YearOfBirth = objOld.YearOfBirth
            End If
            .MaritalStatus = objOld.MaritalStatus
            .ForecastIncome = objOld.ForecastIncome
            .ForecastExpense = objOld.ForecastExpense
            .ForecastCAClass = objOld.ForecastCAClass
            .ForecastCAPurchaseCost = objOld.ForecastCAPurchaseCost
            .ForecastCASaleProceeds = objOld.ForecastCASaleProceeds
            .ForecastCAPurchaseDepExp = objOld.ForecastCAPurchaseDepExp
            .ForecastCASaleDepExp = objOld.ForecastCASaleDepExp
            .DepreciationRate = objOld.DepreciationRate
            .ForecastDepreciationRate = objOld.ForecastDepreciationRate
            .AccountingMethod = objOld.AccountingMethod
            .NetSelfEmpIncome = objOld.NetSelfEmpIncome
            .T4GrossIncome = objOld.T4GrossIncome
            .CPPIncome = objOld.CPPIncome
            .OASIncome = objOld.OASIncome
            .OASIncomeTaxDeducted = objOld.OASIncomeTaxDeducted
            .Dividends = objOld.Dividends
            .Interest = objOld.Interest
            .TaxableEligibleCapitalGains = objOld.TaxableEligibleCapitalGains
            .NetRentalIncome = objOld.NetRentalIncome
            .NetMiscTaxableIncome = objOld.NetMiscTaxableIncome
            .T4CPPContributions = objOld.T4CPPContributions
            .T4UnionDues = objOld.T4UnionDues
            .T4CharitableDonations = objOld.T4CharitableDonations
            .T4IncomeTaxDeductions = objOld.T4IncomeTaxDeductions
            .CapitalGainExemptionUsed = objOld.CapitalGainExemptionUsed
            .RRSPIncome = objOld.RRSPIncome
            .ForecastRRSPIncome = objOld.ForecastRRSPIncome
            .PrepaidTaxes = objOld.PrepaidTaxes
            .TotalCapitalGainLoss = objOld.TotalCapitalGainLoss
            .CapitalLossThisYear = objOld.CapitalLossThisYear
            .CapitalLossNextYear = objOld.CapitalLossNextYear
            .PensionIncomeQual = objOld.PensionIncomeQual
            .PensionIncomeNonQual = objOld.PensionIncomeNonQual
            .OtherIncome = objOld.OtherIncome
            .TotalIncome = objOld.TotalIncome
            .RRSPContributions = objOld.RRSPContributions
            .ForecastRRSPContributions = objOld.ForecastRRSPContributions
            .EarnedIncomeLastYear = objOld.EarnedIncomeLastYear
            .T4PensionAdjustment = objOld.T4PensionAdjustment
            .UnusedRRSPContributions = objOld.UnusedRRSPContributions
            .RRSPContributionsUnclaimed = objOld.RRSPContributionsUnclaimed
            .RRSPContributionsClaimed = objOld.RRSPContributionsClaimed
            .UnionDues = objOld.UnionDues
            .ChildCareExp = objOld.ChildCareExp
            .CarryingCharges = objOld.CarryingCharges
            .SocialBenefitsRepaidOAS = objOld.SocialBenefitsRepaidOAS
            .TotalSocialBenefitsRepaid = objOld.TotalSocialBenefitsRepaid
            .OtherTaxDeductions = objOld.OtherTaxDeductions
            .TotalOtherDeductions = objOld.TotalOtherDeductions
            .NetIncome = objOld.NetIncome
            .AvailableCGDeduction = objOld.AvailableCGDeduction
            .CGDeduction = objOld.CGDeduction
            .OtherRefundableDeductions = objOld.OtherRefundableDeductions
            .TaxableIncome = objOld.TaxableIncome
            .SpouseNetIncome = objOld.SpouseNetIncome
            .TuitionFees = objOld.TuitionFees
            .OtherCharitableDonations = objOld.OtherCharitableDonations
            .TotalMedicalExpenses = objOld.TotalMedicalExpenses
            .DisabilityAmount = objOld.DisabilityAmount
            .CPPOverpayment = objOld.CPPOverpayment
            .CPPPayable = objOld.CPPPayable
            .ClaimableTuitionFees = objOld.ClaimableTuitionFees
            .AllowableMedicalExp = objOld.AllowableMedicalExp
            .OtherNonRefundableCredits = objOld.OtherNonRefundableCredits
            .AllowableCharitableDonations = objOld.AllowableCharitableDonations
            .TotalNonRefundableCredits = objOld.TotalNonRefundableCredits
            .FederalDividendTaxCredit = objOld.FederalDividendTaxCredit
            .BasicFederalTax = objOld.BasicFederalTax
            .FederalPoliticalContribution = objOld.FederalPoliticalContribution
            .InvestmentTaxCredit = objOld.InvestmentTaxCredit
            .OtherFederalCredits = objOld.OtherFederalCredits
            .TotalLessOtherFederalCredits = objOld.TotalLessOtherFederalCredits
            .FederalIndividualSurtax = objOld.FederalIndividualSurtax
            .ProvincialTaxCreditsRebates = objOld.ProvincialTaxCreditsRebates
            .NetProvincialTaxPayable = objOld.NetProvincialTaxPayable
            .CPPPayableSocialBenefitsRepayment = objOld.CPPPayableSocialBenefitsRepayment
            .TotalTaxesPayable = objOld.TotalTaxesPayable
            .TotalPrepaidTaxes = objOld.TotalPrepaidTaxes
            .TotalOverpayments = objOld.TotalOverpayments
            .TotalOtherCredits = objOld.TotalOtherCredits
            .BalanceDue = objOld.BalanceDue
            .EIBenefits = objOld.EIBenefits
            .T4EIContributions = objOld.T4EIContributions
            .SocialBenefitsRepaidEI = objOld.SocialBenefitsRepaidEI
            .EICalculatedOverpayment = objOld.EICalculatedOverpayment

            .TotalFedNonRefundableCredits = objOld.TotalFedNonRefundableCredits
            .TotalProvNonRefundableCredits = objOld.TotalProvNonRefundableCredits
            .QuebecAbatement = objOld.QuebecAbatement
            .HealthServicesFundDue = objOld.HealthServicesFundDue
            .PrescriptionDrugPlanPremium = objOld.PrescriptionDrugPlanPremium
            ' Negative counts are stored as 0, e.g. -1 dependants becomes 0; this also applies to
            ' the two school-month fields below.
            If objOld.NumberOfDependants >= 0 Then
                .NumberOfDependants = objOld.NumberOfDependants
            Else
                .NumberOfDependants = 0
            End If
            If objOld.MonthsFullTimeAtSchool >= 0 Then
                .MonthsFullTimeAtSchool = objOld.MonthsFullTimeAtSchool
            Else
                .MonthsFullTimeAtSchool = 0
            End If
            If objOld.MonthsPartTimeAtSchool >= 0 Then
                .MonthsPartTimeAtSchool = objOld.MonthsPartTimeAtSchool
            Else
                .MonthsPartTimeAtSchool = 0
            End If
        End With

        Return objNew
    End Function

    Private Function MapTransactionCommodities(ByVal objOld As iclsTransactionsCommodities) As clsGXTransactionCommodities
        Dim objNew As New clsGXTransactionCommodities

        ' Transaction details and commodities must both be mapped before this runs; a missing key
        ' throws KeyNotFoundException.
        objNew.TransactionDetailID = mdctTransactionDetailsMap(objOld.TransactionDetailNo)
        objNew.CommodityID = mdctCommodityMap(objOld.CommodityId)
        objNew.CropYear = objOld.CropYear
        objNew.Amount = objOld.Amount

        Return objNew
    End Function

    ''' <summary>
    ''' Maps one old transaction; blnReverse is raised when the old record points to a reversing
    ''' transaction.
    ''' </summary>
    Private Function MapTransactions(ByVal objOld As iclsTransactions, ByRef blnReverse As Boolean) As clsGXTransactions
        Dim objNew As New clsGXTransactions
        'Add old opening balances to the new file. These were not included in the accounts data file. An opening balance
        'has no source/original code and will have a transaction number lower than the first transaction of the year.
        If objOld.TransactionNo = 0 AndAlso objOld.Type = "O" Then
            objNew.AuditNumber = iprvTransactions.GetNextTransactionsNo()
        Else
            objNew.AuditNumber = objOld.TransactionNo
        End If
        objNew.TransactionType = objOld.Type

        objNew.IsOpeningBalance = ConvertStringToBoolean(objOld.OpenBal)
        objNew.WasAddedByAccountant = False

        objNew.Reference = objOld.Number
        objNew.Description = objOld.Description
        objNew.Amount = objOld.Amount
        objNew.TransactionDate = objOld.DateFld

        objNew.IsFullyEditable = TransactionIsFullyEditable(objOld)

        ' blnReverse is only ever set to True here and never cleared, so the caller must reset it
        ' before each call; a transaction with RevTransNo of 0 or less leaves the caller's value
        ' as it was.
        If objOld.RevTransNo > 0 Then blnReverse = True
        ' InStr returns 0 when the constant is absent, and it matches substrings, so one
        ' PaymentMethod string can set several of these flags at once.
        If InStr(objOld.PaymentMethod, cnsPaymentMethodCash) = 0 Then objNew.IsCash = False Else objNew.IsCash = True
        If InStr(objOld.PaymentMethod, cnsPaymentMethodCheque) = 0 Then objNew.IsCheque = False Else objNew.IsCheque = True
        If InStr(objOld.PaymentMethod, cnsPaymentMethodCreditCard) = 0 Then objNew.IsCreditCard = False Else objNew.IsCreditCard = True
        If InStr(objOld.PaymentMethod, cnsPaymentMethodCharge) = 0 Then objNew.IsCharge = False Else objNew.IsCharge = True

        objNew.NameAndAddress = objOld.NameAddress
        ' A PSACardNo of 0 clears the contact; a non-zero card that is not in mdctContactsMap
        ' leaves PSAContactID at the new object's default.
        If objOld.PSACardNo = 0 Then
            objNew.PSAContactID = String.Empty
        Else
            If mdctContactsMap.ContainsKey(objOld.PSACardNo) Then objNew.PSAContactID = mdctContactsMap(objOld.PSACardNo)
        End If

        objNew.PrintChecked = ConvertStringToBoolean(objOld.PrintInvoice)
        objNew.GSTRate = objOld.GSTRate
        objNew.PSTRate = objOld.PSTRate
        ' An empty PSTBasis becomes "A" and an empty PSTDetail becomes "C"; non-empty values are
        ' copied.
        If objOld.PSTBasis = String.Empty Then objNew.PSTBasis = "A" Else objNew.PSTBasis = objOld.PSTBasis
        If objOld.PSTDetail = String.Empty Then objNew.PSTDetail = "C" Else objNew.PSTDetail = objOld.PSTDetail

        'Clear Now
        objNew.InternalNotes = String.Empty
        objNew.ExternalNotes = String.Empty


        ' The order of these tests matters: cnsFrenchPayroll is checked before the "PR" cases, and
        ' an empty Source with a Type other than "E" or "G" leaves ScreenEnteredWith at the new
        ' object's default.
        If objOld.Source = cnsFrenchPayroll Then
            objNew.ScreenEnteredWith = "RP"
        ElseIf objOld.Source = "PR" _
                    AndAlso objOld.Type = "E" Then
            objNew.ScreenEnteredWith = "PR"
        ElseIf objOld.Source = "PR" _
                    AndAlso objOld.Type = "P" Then
            objNew.ScreenEnteredWith = "RP"
        ElseIf objOld.Source = String.Empty Then
            If objOld.Type = "E" Then
                objNew.ScreenEnteredWith = "PR"
            ElseIf objOld.Type = "G" Then
                objNew.ScreenEnteredWith = "SY"
            End If
        Else
            objNew.ScreenEnteredWith = objOld.Source
        End If
        objNew.HasBeenPrinted = False


        ' ContainsValue scans every value in both queue dictionaries, so this check costs time in
        ' proportion to the queue sizes for each transaction; a number found in either queue marks
        ' the transaction as printed.
        If mdctOldInvoiceQ.ContainsValue(objOld.TransactionNo) Or mdctOldChequeQ.ContainsValue(objOld.TransactionNo) Then objNew.HasBeenPrinted = True
        objNew.SoftwareVersionEnteredWith = objOld.Version

        Return objNew
    End Function

    ''' <summary>
    ''' A transaction is fully editable only if it passes every test below; any single failing test
    ''' returns False.
    ''' </summary>
    Private Function TransactionIsFullyEditable(objOld As iclsTransactions) As Boolean
        'These are the criteria for a fully editable transaction, a tax free version 12 transaction. 
        'ie any transactions correctly entered (non-imported) since the AccessEntourage changes in 2014.

        If objOld.OriginalNo = 0 Then Return False
        If objOld.Type = "E" Then Return False
        If objOld.OpenBal = "Y" Then Return False
        If objOld.RevTransNo <> 0 Then Return False
        If objOld.NonReversable <> String.Empty Then Return False
        ' POS entries are editable only from cniPOSEditMinVersion onward, e.g. Version 10900
        ' returns False and 10901 passes this test.
        If objOld.Source = "PS" Then
            If objOld.Version < cniPOSEditMinVersion Then Return False
        End If
        Return True
    End Function




#End Region


End Class
End Namespace
