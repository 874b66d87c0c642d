Option Explicit On
Imports AnalystDataAccess.utlConversion
Imports AnalystDataAccess.clsDbAccount
Imports AnalystDataAccess.clsDbAccount.cnsAccountType
Imports AnalystDataAccess.clsDbPayLedger
Imports System.Text
Imports System.Data.SqlServerCe
Imports AnalystConvertDb.utlConversionUtility
Imports AnalystConvertDb.mgrSDOStatic



Namespace AEDB
Partial Public Class AEImport

    'New maps on-the-fly from old GUID to new GUID to track relationships between old tables and new tables

#Region "Conversion routines from iclsClass to clsGXClass"

    ''' <summary>
    ''' _calls routines to Maps CashFlow object
    ''' _converts iclsCashFlow to clsGXCashFlow
    ''' </summary>
    ''' <param name="objOld">Object of type iclsCashFlow (old format)</param>
    ''' <param name="strFiscalYearID">ID for Fiscal Year as a String</param>
    ''' <param name="dteStartingMonth">Start Month of the Fiscal Year</param>
    ''' <param name="intDiffBetweenMonths">Difference of month between the start and end month </param>
    ''' <returns>Object of type clsGXCashFlow (new format)</returns>
    Private Function MapCashFlow(ByVal objOld As iclsCashFlow, ByVal strFiscalYearID As String, _
                                                             ByVal dteStartingMonth As Date, _
                                                             ByVal intDiffBetweenMonths As Integer) As clsGXCashFlow
        Dim objNew As New clsGXCashFlow
        Dim decMonthValue As Decimal
        objNew.FiscalYearID = strFiscalYearID
        objNew.Section = objOld.Section
        ' The account must already be converted. A missing account number makes the dictionary
        ' lookup throw KeyNotFoundException.
        objNew.AccountID = mdctAccountMap(objOld.AcctNo)

        ' The loop bound is inclusive, so a difference of 11 writes twelve months.
        For intCycle As Integer = 0 To intDiffBetweenMonths

            Select Case intCycle
                Case 0
                    decMonthValue = objOld.P1
                Case 1
                    decMonthValue = objOld.P2
                Case 2
                    decMonthValue = objOld.P3
                Case 3
                    decMonthValue = objOld.P4
                Case 4
                    decMonthValue = objOld.P5
                Case 5
                    decMonthValue = objOld.P6
                Case 6
                    decMonthValue = objOld.P7
                Case 7
                    decMonthValue = objOld.P8
                Case 8
                    decMonthValue = objOld.P9
                Case 9
                    decMonthValue = objOld.P10
                Case 10
                    decMonthValue = objOld.P11
                Case 11
                    decMonthValue = objOld.P12
            End Select

            ' P1 is the first month of the fiscal year. Only the calendar month number is used, so
            ' the values wrap across the year end. For example, with a start in April, P1 goes to
            ' Apr and P10 goes to Jan.
            MapCashFlowMonth(objNew, dteStartingMonth.AddMonths(intCycle).Month, decMonthValue)
        Next

        Return objNew
    End Function

    ''' <summary>
    ''' _subroutine called by MapCashFlow to set period value month
    ''' _sets values of a particular month
    ''' </summary>
    ''' <param name="objCashFlow">New Cash Flow object of type clsGXCashFlow</param>
    ''' <param name="intMonth">Corresponding month</param>
    ''' <param name="decPeriodValue">Value of money assosiated with a particular Month</param>
    Private Sub MapCashflowMonth(ByVal objCashFlow As clsGXCashFlow, ByVal intMonth As Integer, ByVal decPeriodValue As Decimal)
        ' AddMonths(...).Month is always between 1 and 12. Any other value leaves the object
        ' unchanged.
        Select Case intMonth
            Case 1
                objCashFlow.Jan = decPeriodValue
            Case 2
                objCashFlow.Feb = decPeriodValue
            Case 3
                objCashFlow.Mar = decPeriodValue
            Case 4
                objCashFlow.Apr = decPeriodValue
            Case 5
                objCashFlow.May = decPeriodValue
            Case 6
                objCashFlow.Jun = decPeriodValue
            Case 7
                objCashFlow.Jul = decPeriodValue
            Case 8
                objCashFlow.Aug = decPeriodValue
            Case 9
                objCashFlow.Sep = decPeriodValue
            Case 10
                objCashFlow.Oct = decPeriodValue
            Case 11
                objCashFlow.Nov = decPeriodValue
            Case 12
                objCashFlow.Dec = decPeriodValue
        End Select
    End Sub

    ''' <summary>
    ''' _calls routine to map existing cash flow object from its old format to new object
    ''' _converts iclsCashFlow to clsGXCashFlowBeginningCash
    ''' </summary>
    ''' <param name="objOld">Object of type iclsCashFlow (old format)</param>
    ''' <param name="strFiscalYearID">ID for the Fiscal Year as a string</param>
    ''' <returns>Object of type clsGXCashFlowBeginningCash (new format)</returns>
    Private Function MapCashFlowBeginningCash(ByVal objOld As iclsCashFlow, ByVal strFiscalYearID As String) As clsGXCashFlowBeginningCash
        Dim objNew As New clsGXCashFlowBeginningCash
        objNew.FiscalYearID = strFiscalYearID
        ' Beginning cash is taken from the first period column of the old row.
        objNew.BeginningCash = objOld.P1
        Return objNew
    End Function

    ''' <summary>
    ''' _calls routine to map existing cca schedule object from its old format to new object
    ''' _converts iclsCCASchedule to clsGXCCASchedule
    ''' </summary>
    ''' <param name="objOld">Object of type iclsCCASchedule (old format)</param>
    ''' <returns>Object of type clsGXCCASchedule (new format)</returns>
    Private Function MapCCASchedule(ByVal objOld As iclsCCASchedule) As clsGXCCASchedule
        Dim objNew As New clsGXCCASchedule
        objNew.ClassNumber = objOld.ClassNo

        objNew.BookValueAccountID = mdctAccountMap(objOld.BookValAcctNo)
        objNew.AccumulatedDepreciationAccountID = mdctAccountMap(objOld.AccDepAcctNo)


        Return objNew
    End Function

    ''' <summary>
    ''' _calls subroutine to convert objOld of type iclsCCASchedule to clsGXCCAScheduleYears
    ''' </summary>
    ''' <param name="objOld">Object of type iclsCCASchedule (old format)</param>
    ''' <param name="objNewCCASchedule">Object of type clsGXCCASchedule (new format)</param>
    ''' <returns>Object of type clsGXCCAScheduleYears (new format)</returns>
    Private Function MapCCAScheduleYears(ByVal objOld As iclsCCASchedule, ByVal objNewCCASchedule As clsGXCCASchedule) As clsGXCCAScheduleYears
        Dim objNew As New clsGXCCAScheduleYears

        ' The schedule ID is copied as it stands, so objNewCCASchedule must carry its ID before
        ' this call.
        objNew.CCAScheduleID = objNewCCASchedule.CCAScheduleID
        objNew.FiscalYearID = mobjCurrentFiscalYear.FiscalYearID
        objNew.BeginningBalance = objOld.BegBal
        ' Rates above 100 are capped at 100 and logged for information only. Values of 100 or
        ' less, including negative ones, pass through unchanged.
        If objOld.UserCCARate > 100 Then
            objNew.UserDepreciationRate = 100
            AddConversionError(utlMsg.GetString(5330, objOld.ClassNo.ToString, 100D.ToString, 100D.ToString), objOld.ClassNo.ToString, menmErrType.intInfoOnly)
        Else
            objNew.UserDepreciationRate = objOld.UserCCARate
        End If
        If objOld.MaxCCARate > 100 Then
            objNew.MaximumCCADepreciationRate = 100
            AddConversionError(utlMsg.GetString(5329, objOld.ClassNo.ToString, 100D.ToString, 100D.ToString), objOld.ClassNo.ToString, menmErrType.intInfoOnly)
        Else
            objNew.MaximumCCADepreciationRate = objOld.MaxCCARate
        End If
        ' This runs after both caps, so the user rate never exceeds the maximum rate. This
        ' reduction is not logged.
        If objNew.MaximumCCADepreciationRate < objNew.UserDepreciationRate Then
            objNew.UserDepreciationRate = objNew.MaximumCCADepreciationRate
        End If


        Return objNew
    End Function

    ''' <summary>
    ''' _calls routine to convert objOld of type iclsChequeTemplate to clsGXChequeTemplates
    ''' </summary>
    ''' <param name="objOld">Object of type iclsChequeTemplate (old format)</param>
    ''' <returns>Object of type clsGXCheckTemplates (new format)</returns>
    Private Function MapChequeTemplates(ByVal objOld As iclsChequeTemplate) As clsGXChequeTemplates
        Dim objNew As New clsGXChequeTemplates

        objNew.ChequeTemplateName = objOld.ChequeTemplateName
        objNew.ChequePaperType = objOld.ChequePaperType
        ' A date format that is not found in the static dictionary falls back to "A".
        If mgrGXStatic.StSDictionary(mgrGXStatic.genmSStatic.ChequeDateFormat).ContainsKey(objOld.ChequeDateFormat) Then
            objNew.ChequeDateFormat = mgrGXStatic.StSDictionary(mgrGXStatic.genmSStatic.ChequeDateFormat).Item(objOld.ChequeDateFormat).ID
        Else
            objNew.ChequeDateFormat = "A"
        End If

        If mgrGXStatic.StSDictionary(mgrGXStatic.genmSStatic.ChequeDateFormat).ContainsKey(objOld.ChequeStubFormat) Then
            objNew.ChequeStubFormat = mgrGXStatic.StSDictionary(mgrGXStatic.genmSStatic.ChequeDateFormat).Item(objOld.ChequeStubFormat).ID
        Else
            objNew.ChequeStubFormat = "A"
        End If
        objNew.ShowCompanyLogo = ConvertStringToBoolean(objOld.CompanyLogoShow)
        objNew.ShowBusinessInformation = ConvertStringToBoolean(objOld.BusinessInformationShow)
        objNew.ShowChequeNumber = ConvertStringToBoolean(objOld.ChequeNumberShow)
        objNew.ShowDateFormat = ConvertStringToBoolean(objOld.DateFormatShow)
        objNew.ShowDollarSign = ConvertStringToBoolean(objOld.DollarSignShow)
        objNew.CompanyLogoX = objOld.CompanyLogoX
        objNew.CompanyLogoY = objOld.CompanyLogoY
        objNew.BusinessInformationX = objOld.BusinessInformationX
        objNew.BusinessInformationY = objOld.BusinessInformationY
        objNew.ChequeNumberX = objOld.ChequeNumberX
        objNew.ChequeNumberY = objOld.ChequeNumberY
        objNew.Date1X = objOld.Date1X
        objNew.Date1Y = objOld.Date1Y
        objNew.Date2X = objOld.Date2X
        objNew.Date2Y = objOld.Date2Y
        objNew.Date3X = objOld.Date3X
        objNew.Date3Y = objOld.Date3Y
        objNew.Date4X = objOld.Date4X
        objNew.Date4Y = objOld.Date4Y
        objNew.Date5X = objOld.Date5X
        objNew.Date5Y = objOld.Date5Y
        objNew.Date6X = objOld.Date6X
        objNew.Date6Y = objOld.Date6Y
        objNew.Date7X = objOld.Date7X
        objNew.Date7Y = objOld.Date7Y
        objNew.Date8X = objOld.Date8X
        objNew.Date8Y = objOld.Date8Y
        objNew.AmountWordsX = objOld.AmountWordsX
        objNew.AmountWordsY = objOld.AmountWordsY
        objNew.AmountX = objOld.AmountX
        objNew.AmountY = objOld.AmountY
        objNew.PayeeInformationX = objOld.PayeeInformationX
        objNew.PayeeInformationY = objOld.PayeeInformationY
        objNew.CompanyLogo = objOld.CompanyLogo
        objNew.ShowSinglePayeeLine = ConvertStringToBoolean(objOld.SinglePayeeLineShow)
        objNew.SinglePayeeLineX = objOld.SinglePayeeLineX
        objNew.SinglePayeeLineY = objOld.SinglePayeeLineY
        Return objNew
    End Function

    ''' <summary>
    ''' _calls routine to convert objOld of type iclsInvoiceTemplate to clsGXInvoiceTemplates
    ''' </summary>
    ''' <param name="objOld">Object of type iclsInvoiceTemplate (old format)</param>
    ''' <returns>Object of type clsGXInvoiceTemplates (new format)</returns>
    Private Function MapInvoiceTemplates(ByVal objOld As iclsInvoiceTemplate) As clsGXInvoiceTemplates
        Dim objNew As New clsGXInvoiceTemplates

        objNew.InvoiceTemplateName = objOld.InvoiceTemplateName
        objNew.InvoicePaperType = objOld.InvoicePaperType
        ' An invoice date format that is not found falls back to "C".
        If mgrGXStatic.StSDictionary(mgrGXStatic.genmSStatic.InvoiceDateFormat).ContainsKey(objOld.InvoiceDateFormat) Then
            objNew.InvoiceDateFormat = mgrGXStatic.StSDictionary(mgrGXStatic.genmSStatic.InvoiceDateFormat).Item(objOld.InvoiceDateFormat).ID
        Else
            objNew.InvoiceDateFormat = "C"
        End If

        objNew.ShowCompanyLogo = ConvertStringToBoolean(objOld.CompanyLogoShow)
        objNew.ShowBusinessInformation = ConvertStringToBoolean(objOld.BusinessInformationShow)
        objNew.ShowGSTNumber = ConvertStringToBoolean(objOld.GSTNumberShow)
        objNew.ShowInvoiceNumber = ConvertStringToBoolean(objOld.InvoiceNumberShow)
        objNew.ShowBorder = ConvertStringToBoolean(objOld.BorderShow)
        objNew.ShowUnitPrice = ConvertStringToBoolean(objOld.UnitPriceShow)
        objNew.ShowMessage = ConvertStringToBoolean(objOld.MessageShow)
        objNew.CompanyLogoX = objOld.CompanyLogoX
        objNew.CompanyLogoY = objOld.CompanyLogoY
        objNew.BusinessInformationX = objOld.BusinessInformationX
        objNew.BusinessInformationY = objOld.BusinessInformationY
        objNew.GSTNumberX = objOld.GSTNumberX
        objNew.GSTNumberY = objOld.GSTNumberY
        objNew.InvoiceNumberX = objOld.InvoiceNumberX
        objNew.InvoiceNumberY = objOld.InvoiceNumberY
        objNew.InvoiceLabelX = objOld.InvoiceLabelX
        objNew.InvoiceLabelY = objOld.InvoiceLabelY
        objNew.DateX = objOld.DateX
        objNew.DateY = objOld.DateY
        objNew.CustomerInformationX = objOld.CustomerInformationX
        objNew.CustomerInformationY = objOld.CustomerInformationY
        objNew.InvoiceMessage1 = objOld.InvoiceMessage1
        objNew.InvoiceMessage2 = objOld.InvoiceMessage2
        objNew.InvoiceMessage3 = objOld.InvoiceMessage3
        objNew.CompanyLogoScale = System.Convert.ToInt32(objOld.CompanyLogoScale)
        objNew.CompanyLogo = objOld.CompanyLogo
        Return objNew
    End Function

    ''' <summary>
    ''' _calls routine to convert objOld of type iclsCommodities to clsGXCommodities
    ''' </summary>
    ''' <param name="objOld">Object of type iclsCommodities (old format)</param>
    ''' <returns>Object of type clsGXCommodities (new format)</returns>
    Private Function MapCommodities(ByVal objOld As iclsCommodities) As clsGXCommodities
        Dim objNew As New clsGXCommodities
        objNew.Description = objOld.Description
        objNew.QuantityLabel = objOld.QuantityLabel
        objNew.IsActive = objOld.Enabled
        Return objNew
    End Function

    ''' <summary>
    ''' _calls a function to assign appropriate contact type to old format contact type
    ''' _converts iclsCardFile object to clsGXContacts object
    ''' </summary>
    ''' <param name="objOld">Object of type iclsCardFile (old format)</param>
    ''' <returns>Object of type clsGXContacts (new format)</returns>
    Private Function MapContacts(ByVal objOld As iclsCardFile) As clsGXContacts
        Dim objNew As New clsGXContacts


        ' Any type other than U, S or R leaves all three active flags at their defaults.
        Select Case objOld.Type
            Case "U"
                objNew.IsActiveCustomer = True
                objNew.IsActiveSupplier = False
                objNew.IsActivePersonal = False

            Case "S"
                objNew.IsActiveSupplier = True
                objNew.IsActiveCustomer = False
                objNew.IsActivePersonal = False

            Case "R"
                objNew.IsActivePersonal = True
                objNew.IsActiveCustomer = False
                objNew.IsActiveSupplier = False
        End Select

        ' For a company card, the old LastName field holds the company name, and the new last name
        ' is left blank.
        If objOld.Company = cnsIsCompany Then
            objNew.CompanyName = objOld.LastName
            objNew.LastName = String.Empty
        Else
            objNew.LastName = objOld.LastName
        End If

        objNew.FirstName = objOld.FirstName
        objNew.Address1 = objOld.Address1
        objNew.Address2 = objOld.Address2
        objNew.City = objOld.Town
        objNew.Province = objOld.Province
        objNew.PostalCode = objOld.PostalCode
        objNew.PhoneNumber = VerifyTelephoneNumber(objOld.Phone)
        objNew.CellPhoneNumber = VerifyTelephoneNumber(objOld.Cell)
        objNew.FaxNumber = VerifyTelephoneNumber(objOld.Fax)
        objNew.EMail = objOld.EMail
        objNew.ContactName = objOld.Contact
        objNew.Notes = objOld.Notes
        objNew.CreditLimit = objOld.CreditLimit
        objNew.LastReceivablesStatementDate = objOld.LastStatementDate

        ' The display names are built before the placeholders below replace empty names, so they
        ' keep the original blanks. For a person named John Smith, the cheque name is "John Smith"
        ' and the general name is "Smith, John".
        If objNew.CompanyName.Length > 0 Then
            objNew.ChequeDisplayName = objNew.CompanyName
            objNew.GeneralDisplayName = objNew.CompanyName
        Else
            objNew.ChequeDisplayName = objNew.FirstName + " " + objNew.LastName
            objNew.GeneralDisplayName = objNew.LastName + ", " + objNew.FirstName
        End If

        ' Companies are exempt from these checks. For people, each empty name part is filled with
        ' a bracketed placeholder and logged, and the log message uses the name after
        ' substitution.
        If objOld.Company <> cnsIsCompany Then
            If objNew.FirstName = String.Empty Then
                objNew.FirstName = "<" & utlMsg.GetString(4811, "", "", "") & ">"
                AddConversionError(utlMsg.GetString(5159, objNew.FirstName, objNew.LastName, ""), objOld.CardNo.ToString, menmErrType.intInfoOnly)
            End If

            If objNew.LastName = String.Empty Then
                objNew.LastName = "<" & utlMsg.GetString(4795, "", "", "") & ">"
                AddConversionError(utlMsg.GetString(5160, objNew.FirstName, objNew.LastName, ""), objOld.CardNo.ToString, menmErrType.intInfoOnly)
            End If
        End If

        Return objNew
    End Function

    ''' <summary>
    ''' _ takes only the numeric values taking only the first 10 digits and ignoring the remaining
    ''' </summary>
    ''' <param name="strNumber">String of numbers as old telephone number</param>
    ''' <returns>String of new Telephone Number derived from the original telephone number string</returns>
    Private Function VerifyTelephoneNumber(ByVal strNumber As String) As String
        Dim strFormattedNumber As String

        strFormattedNumber = utlCmn.StripPhoneFormat(strNumber)
        ' Only the first 10 characters of the stripped number are kept, and anything beyond is
        ' dropped. Shorter numbers are returned as they are.
        If strFormattedNumber.Length > 10 Then
            strFormattedNumber = strFormattedNumber.Substring(0, 10)
        End If

        Return strFormattedNumber
    End Function

    ''' <summary>
    ''' _calls routine to convert objOld of type iclsEnteprises to clsGXEnterprises
    ''' </summary>
    ''' <param name="objOld">Object of type iclsEnterprises (old format)</param>
    ''' <returns>Object of type clsGXEnterprises (new format)</returns>
    Private Function MapEnterprises(ByVal objOld As iclsEnterprises) As clsGXEnterprises
        Dim objNew As New clsGXEnterprises

        objNew.Description = objOld.Name
        objNew.Notes = objOld.Comments
        objNew.IsActive = True
        Return objNew
    End Function

    ''' <summary>
    ''' _calls routine to convert objOld of type iclsEnteprisesSplit to clsGXEnterprisesSplit
    ''' </summary>
    ''' <param name="objOld">Object of type iclsEnterprisesSplit (old format)</param>
    ''' <returns>Object of type clsGXEnterprisesSplit (new format)</returns>
    Private Function MapEnterpriseSplits(ByVal objOld As iclsEnterpriseSplit) As clsGXEnterpriseSplits
        Dim objNew As New clsGXEnterpriseSplits

        ' Both accounts and enterprises must be converted before their splits.
        objNew.AccountID = mdctAccountMap(objOld.AcctNo)
        objNew.EnterpriseID = mdctEnterpriseMap(objOld.EnterpriseNo)
        objNew.Percent = objOld.Percent

        Return objNew
    End Function

    ''' <summary>
    ''' _calls routine to convert objOld of type iclsFieldManagerAccounts to clsGXFMPROImportAccountSettings
    ''' </summary>
    ''' <param name="objOld">Object of type iclsFieldManagerAccounts (old format)</param>
    ''' <returns>Object of type clsGXFMPROImportAccountSettings (new format)</returns>
    Private Function MapFMPROImportAccountSettings(ByVal objOld As iclsFieldManagerAccounts) As clsGXFMPROImportAccountSettings
        Dim objNew As New clsGXFMPROImportAccountSettings
        objNew.FMPRODatabaseID = objOld.DatabaseID
        objNew.FMPROCropID = objOld.CropID
        objNew.AnalystRecordType = objOld.RecordType
        objNew.AccountID = mdctAccountMap.Item(objOld.AcctNo)

        Return objNew
    End Function

    ''' <summary>
    ''' _calls routine to convert objOld of type iclsFieldManagerRecords to clsGxFMPROImportRecords
    ''' </summary>
    ''' <param name="objOld">Object of type iclsFieldManagerRecord (old format)</param>
    ''' <returns>Object of type clsGxFMPROImportRecords (new format)</returns>
    Private Function MapFMPROImportRecords(ByVal objOld As iclsFieldManagerRecords) As clsGxFMPROImportRecords
        Dim objNew As New clsGxFMPROImportRecords
        objNew.FMPRODatabaseID = objOld.DatabaseID
        objNew.FMPRORecordType = objOld.RecordType
        ' The transaction must already be converted, or the lookup throws KeyNotFoundException.
        objNew.TransactionID = mdctTransactionsMap(objOld.TransactionNo)
        Return objNew
    End Function

    ''' <summary>
    ''' _calls routine to convert objOld of type iclsFieldManagerSale to clsGXFMPROImportSaleSettings
    ''' </summary>
    ''' <param name="objOld">Object of type iclsFieldManagerSale (old format)</param>
    ''' <returns>Object of type clsGXFMPROImportSaleSettings (new format)</returns>
    Private Function MapFMPROImportSaleSettings(ByVal objOld As iclsFieldManagerSale) As clsGXFMPROImportSaleSettings
        Dim objNew As New clsGXFMPROImportSaleSettings
        objNew.FMPRODatabaseID = objOld.DatabaseID
        objNew.FMPROCropID = objOld.CropID
        objNew.TransactionType = objOld.Type
        objNew.AccountID = mdctAccountMap.Item(objOld.AcctNo)
        objNew.ContactID = mdctContactsMap(objOld.CardNo)
        ' UsePSA is always set to True for converted sale settings.
        objNew.UsePSA = True
        ' The sale deduction, rebate and adjustment accounts are optional. An account number that
        ' is not in the map leaves the matching ID unset, while the account and contact above must
        ' be mapped.
        If mdctAccountMap.ContainsKey(objOld.SaleDeduction1AcctNo) Then
            objNew.SaleDeduction1AccountID = mdctAccountMap.Item(objOld.SaleDeduction1AcctNo)
        End If
        If mdctAccountMap.ContainsKey(objOld.SaleDeduction2AcctNo) Then
            objNew.SaleDeduction2AccountID = mdctAccountMap.Item(objOld.SaleDeduction2AcctNo)
        End If
        If mdctAccountMap.ContainsKey(objOld.SaleDeduction3AcctNo) Then
            objNew.SaleDeduction3AccountID = mdctAccountMap.Item(objOld.SaleDeduction3AcctNo)
        End If
        If mdctAccountMap.ContainsKey(objOld.SaleDeduction4AcctNo) Then
            objNew.SaleDeduction4AccountID = mdctAccountMap.Item(objOld.SaleDeduction4AcctNo)
        End If
        If mdctAccountMap.ContainsKey(objOld.SaleDeduction5AcctNo) Then
            objNew.SaleDeduction5AccountID = mdctAccountMap.Item(objOld.SaleDeduction5AcctNo)
        End If
        If mdctAccountMap.ContainsKey(objOld.SaleDeduction6AcctNo) Then
            objNew.SaleDeduction6AccountID = mdctAccountMap.Item(objOld.SaleDeduction6AcctNo)
        End If
        If mdctAccountMap.ContainsKey(objOld.SaleRebate1AcctNo) Then
            objNew.SaleRebate1AccountID = mdctAccountMap.Item(objOld.SaleRebate1AcctNo)
        End If
        If mdctAccountMap.ContainsKey(objOld.SaleRebate2AcctNo) Then
            objNew.SaleRebate2AccountID = mdctAccountMap.Item(objOld.SaleRebate2AcctNo)
        End If
        If mdctAccountMap.ContainsKey(objOld.AdjustmentAcctNo) Then
            objNew.InventoryAdjustmentAccountID = mdctAccountMap.Item(objOld.AdjustmentAcctNo)
        End If

        Return objNew
    End Function

    ''' <summary>
    ''' _calls routine to convert objOld of type iclsMandatoryInfo to clsGXMandatoryAccountSettings
    ''' </summary>
    ''' <param name="objOld">Oject of type iclsMandatoryInfo (old format)</param>
    ''' <returns>Object of type clsGXMandatoryAccountSettings (new format)</returns>
    Private Function MapMandatoryAccountSettings(ByVal objOld As iclsMandatoryInfo) As clsGXMandatoryAccountSettings
        Dim objNew As New clsGXMandatoryAccountSettings

        ' Every mandatory account must be present in the map. Any one that is missing makes this
        ' throw, and no settings object is returned.
        objNew.RetainedEarningsAccountID = mdctAccountMap.Item(objOld.RetainedEarningsAcct)
        objNew.CurrentEarningsAccountID = mdctAccountMap.Item(objOld.CurrentEarningsAcct)
        objNew.CapitalGainsAccountID = mdctAccountMap.Item(objOld.CapitalGainsAcct)
        objNew.CapitalLossAccountID = mdctAccountMap.Item(objOld.CapitalLossAcct)
        objNew.GSTReceivedAccountID = mdctAccountMap.Item(objOld.GstReceivedAcct)
        objNew.GSTPaidAccountID = mdctAccountMap.Item(objOld.GstPaidAcct)
        objNew.PSTReceivedAccountID = mdctAccountMap.Item(objOld.PSTReceivedAcct)
        objNew.PSTPaidAccountID = mdctAccountMap.Item(objOld.PSTPaidAcct).ToString
        objNew.AccountsReceivableAccountID = mdctAccountMap.Item(objOld.AccountsReceivableAcct)
        objNew.AccountsPayableAccountID = mdctAccountMap.Item(objOld.AccountsPayableAcct)
        objNew.DepreciationExpenseAccountID = mdctAccountMap.Item(objOld.DepreciationExpenseAcct)

        Return objNew
    End Function

    ''' <summary>
    ''' _calls routine to convert objOld of type iclsOptMandInventory to clsGXOptionalMandatoryInventoryAdjustments
    ''' </summary>
    ''' <param name="objOld">Object of type iclsOptMandInventory (old format)</param>
    ''' <param name="intYear">Fiscal Year to generate Optional and Mandatory Inventory</param>
    ''' <returns>Object of type clsGXOptionalMandatoryInventoryAdjustments (new format)</returns>
    Private Function MapOptionalMandatoryInventoryAdjustments(ByVal objOld As iclsOptMandInventory, ByVal intYear As Integer) As clsGXOptionalMandatoryInventoryAdjustments
        Dim objNew As New clsGXOptionalMandatoryInventoryAdjustments
        ' Year 0 fills the current fiscal year and year 1 fills the past year. Any other value
        ' returns an object with no fiscal year and default amounts.
        Select Case intYear
            Case 0
                objNew.FiscalYearID = mobjCurrentFiscalYear.FiscalYearID
                objNew.OptionalInventoryAdjustmentAmount = objOld.OptionalInventoryCurYear
                objNew.MandatoryInventoryAdjustmentAmount = objOld.MandatoryInventoryCurYear
            Case 1
                objNew.FiscalYearID = mobjPastFiscalYear.FiscalYearID
                objNew.OptionalInventoryAdjustmentAmount = objOld.OptionalInventoryPastYear1
                objNew.MandatoryInventoryAdjustmentAmount = objOld.MandatoryInventoryPastYear1
        End Select
        Return objNew
    End Function

    ''' <summary>
    ''' _calls routine to convert objOld of type iclsRecords to clsGXPayCheques
    ''' </summary>
    ''' <param name="objOld">Object of type iclsRecords (old format)</param>
    ''' <param name="blnReverse">Boolean value as byReference whether the Record has been Reversed</param>
    ''' <returns>Object of type clsGXPayCheques (new format) </returns>
    Private Function MapPayCheques(ByVal objOld As iclsRecords, ByRef blnReverse As Boolean) As clsGXPayCheques
        Dim objNew As New clsGXPayCheques
        Dim objDetails As New iprvRecordDetails
        Dim decHSFPayHours As Decimal
        Dim objPayTax As iclsHSFHistory

        objNew.PayPeriodEndDate = objOld.PayPeriodEndDate
        objNew.ChequeDate = objOld.ChequeDate
        objNew.ChequeType = objOld.ChequeType
        objNew.EmployeeID = mdctPayrollEmployeesMap(objOld.EmployeeNo)
        objNew.ChequeNumber = objOld.ChequeNumber
        objNew.NetAmount = objOld.NetAmt
        objNew.GrossAmount = objOld.GrossAmt
        objNew.Posted = ConvertStringToBoolean(objOld.Posted)
        ' Only cheques dated on or after the start of the current fiscal year are linked to a
        ' transaction. Earlier cheques get Nothing. An in-year reference that is not in the map
        ' leaves TransactionID at its default.
        If objOld.RefTransNo > 0 Then
            If objOld.ChequeDate >= mobjCurrentFiscalYear.FiscalYearBegin Then
                If mdctTransactionsMap.ContainsKey(objOld.RefTransNo) Then
                    objNew.TransactionID = mdctTransactionsMap(objOld.RefTransNo)
                End If
            Else
                objNew.TransactionID = Nothing
            End If
        End If
        objNew.WCBEligibleWages = objOld.WCBEligibleWages
        objNew.WCBRate = objOld.WCBRate
        objNew.WCBAmount = objOld.WCBAmount
        ' HSF fields are filled only for records present in mdctHSFHistory. The amount is eligible
        ' wages times rate with no rounding; for example, 1000 at 0.02 gives 20.
        If mdctHSFHistory.ContainsKey(objOld.RecordNo) Then
            objPayTax = mdctHSFHistory.Item(objOld.RecordNo)
            decHSFPayHours = objDetails.GetRemitHSFPay(objOld.RecordNo)
            objNew.HSFRemitted = True
            objNew.HSFTaxTable = "QC"
            objNew.HSFEligibleWages = decHSFPayHours
            objNew.HSFRate = objPayTax.Rate
            objNew.HSFAmount = decHSFPayHours * objPayTax.Rate

        End If
        objNew.WCBTaxTable = ConvertProvinceCode(objOld.WCBTaxTable)
        ' The WCB remittance ID exists only if ProcessPayrollRemittanceTransactions has already
        ' run for WCB.
        If mdctPayrollRemittanceWCBMap.ContainsKey(objOld.RecordNo) Then
            objNew.WCBPayrollRemittanceID = mdctPayrollRemittanceWCBMap.Item(objOld.RecordNo)
        End If

        ' blnReverse is only ever set to True here and is never cleared, so the caller must reset
        ' it before each call.
        If objOld.RevRecNo > 0 Then
            blnReverse = True
        End If
        Return objNew
    End Function

    ''' <summary>
    ''' _calls routine to convert objOld of type iclsRecordDetails to clsGXPayChequeDetails
    ''' </summary>
    ''' <param name="objOld">Object of type iclsRecordDetails (old format)</param>
    ''' <returns>Object of type clsGXPayChequeDetails (new format)</returns>
    Private Function MapPayChequeDetails(ByVal objOld As iclsRecordDetails) As clsGXPayChequeDetails
        Dim objNew As New clsGXPayChequeDetails
        Dim strMapKey As String

        ' The cheque for this record must already be in mdctPayChequesMap, or the lookup throws
        ' KeyNotFoundException.
        objNew.PayChequeID = mdctPayChequesMap(objOld.RecordNo)
        objNew.DetailType = objOld.Type
        ' A number of 0 or less means the detail has no pay type, benefit or deduction of that
        ' kind, so no lookup is made.
        If objOld.PayTypeNo > 0 Then
            objNew.PayTypeID = mdctPayrollPayTypesMap(objOld.PayTypeNo)
        End If
        If objOld.BenefitNo > 0 Then
            objNew.BenefitID = mdctPayrollBenefitsMap(objOld.BenefitNo)
        End If
        If objOld.DeductionNo > 0 Then
            objNew.DeductionID = mdctPayrollDeductionsMap(objOld.DeductionNo)
        End If
        objNew.Quantity = objOld.Quantity
        objNew.Rate = objOld.Rate
        objNew.Amount = objOld.Amount
        objNew.EmployerDeductionAmount = objOld.EmployerAmount
        objNew.NonCashBenefit = ConvertStringToBoolean(objOld.NonCash)
        ' A detail finds its remittance only if the remittances were mapped before this call.
        ' Otherwise PayrollRemittanceID stays unset.
        strMapKey = objOld.RecordNo.ToString & "," & objOld.DetailNo.ToString
        If mdctPayrollRemittanceRDMap.ContainsKey(strMapKey) Then
            objNew.PayrollRemittanceID = mdctPayrollRemittanceRDMap.Item(strMapKey)
        End If
        Return objNew
    End Function

    ''' <summary>
    ''' _calls routine MapPayrollRemittances to convert arlRecords & intRemmitanceType to clsGXPayrollRemittances
    ''' </summary>
    ''' <param name="arlRecords">ArrayList of Records (old format)</param>
    ''' <param name="intRemittanceNumber">Remittance Number for the Remittance</param>
    ''' <param name="datRemitStartDate">Starting Date of the Remit</param>
    ''' <param name="datRemitStopDate">Ending Date of the Remit</param>
    ''' <param name="intRemmitanceType">Type of Remmitance (old format)</param>
    ''' <param name="decHSFRate">Rate for Health Service Tax</param>
    ''' <returns>Boolean value after the results are mapped</returns>
    Private Function MapPayrollRemittances(ByVal arlRecords As ArrayList, ByVal intRemittanceNumber As Integer, ByVal datRemitStartDate As Date, ByVal datRemitStopDate As Date, _
                                                                      ByVal intRemmitanceType As mgrGXStatic.genmPayrollRemittanceType, _
                                                                       ByVal decHSFRate As Decimal) As Boolean
        Dim objRecord As iclsRecordDetails
        Dim strMapKey As String

        Dim dctHSFRemitRD As New Dictionary(Of String, String)
        Dim objRemit As New clsGXPayrollRemittances

        objRemit.StartDate = datRemitStartDate
        objRemit.StopDate = datRemitStopDate
        objRemit.RemittanceType = intRemmitanceType
        objRemit.HSFRate = decHSFRate
        objRemit.PayrollRemittanceNumber = intRemittanceNumber
        ' When validation fails, nothing is inserted and none of the records are mapped to this
        ' remittance.
        If objRemit.IsValidForInsertUpdateGen = False Then
            Return False
        End If

        ' The records below are mapped to objRemit.PayrollRemittanceID as it stands after Insert.
        prvGXPayrollRemittances.Insert(objRemit)

        ' A Nothing list still leaves an inserted remittance, with no records pointing to it.
        If Not arlRecords Is Nothing Then
            For Each objRecord In arlRecords
                If intRemmitanceType = mgrGXStatic.genmPayrollRemittanceType.WCB Then
                    ' WCB remittances are keyed by record number alone. The first remittance that
                    ' covers a record keeps it, and later periods do not overwrite it.
                    If Not mdctPayrollRemittanceWCBMap.ContainsKey(objRecord.RecordNo) Then
                        mdctPayrollRemittanceWCBMap.Add(objRecord.RecordNo, objRemit.PayrollRemittanceID)
                    End If
                Else
                    ' The key is "RecordNo,DetailNo", for example "15,2". MapPayChequeDetails
                    ' builds the same key, so the two formats must stay identical.
                    strMapKey = objRecord.RecordNo.ToString & "," & objRecord.DetailNo.ToString
                    ' Unlike the WCB branch, there is no ContainsKey check here. A detail key
                    ' already added by an earlier remittance makes Add throw.
                    mdctPayrollRemittanceRDMap.Add(strMapKey, objRemit.PayrollRemittanceID)
                End If
            Next
        End If
        Return True
    End Function


    ''' <summary>
    ''' _calls GetWcbRemitArrayList or GetRemitArrayList and then calls MapPayrollRemittance with converted results
    ''' </summary>
    ''' <param name="intRemittanceType">Type of Remittance</param>
    ''' <param name="intYear">Corresponding fiscal year for the Payroll Remmitance</param>
    ''' <param name="arlRemitDates">ArrayList of Remit Dates</param>
    ''' <param name="strTag">Identifies the employer or deduction type</param>
    ''' <param name="strProvince">Province Code</param>
    ''' <returns>Boolean value if Payroll Transaction occured or not</returns>
    Private Function ProcessPayrollRemittanceTransactions(ByVal intRemittanceType As mgrGXStatic.genmPayrollRemittanceType, ByVal intYear As Integer, ByVal arlRemitDates As ArrayList, _
                                                                               ByVal strTag As String, Optional ByVal strProvince As String = "") As Boolean
        Dim arlRemits As ArrayList
        Dim datStartDate As Date
        Dim datEndDate As Date
        Dim intRemitLength As Integer
        Dim intRemitPeriodStopper As Integer
        Dim decHSFRate As Decimal
        Dim objRecordsRemitted As New iprvRecordDetails
        Dim datRemitDate As Date
        Dim arlProcessedRemitStop As New ArrayList
        Dim intPayrollRemittanceNumber As Integer
        Dim intRemitStartMonth As Integer
        Dim objHSFTax As iclsHSFHistory


        ' Numbering restarts at 1 on each call, so each remittance type and year has its own
        ' sequence.
        intPayrollRemittanceNumber = 0

        ' The period length in months is taken from the WCB setting for WCB remittances and from
        ' the general payroll setting for all other types.
        If intRemittanceType = mgrGXStatic.genmPayrollRemittanceType.WCB Then
            intRemitLength = mintPayrollWCBRemitLength
        Else
            intRemitLength = mintPayrollInfoRemitLength
        End If

        For Each datRemitDate In arlRemitDates

            intRemitPeriodStopper = GetRemitMonthForChequeDate(datRemitDate, intRemitLength)

            ' Several remit dates can fall in the same period, but each stop month yields only one
            ' remittance. Numbers are given from 1 upward, in the order the dates appear in
            ' arlRemitDates.
            If Not arlProcessedRemitStop.Contains(intRemitPeriodStopper) Then
                arlProcessedRemitStop.Add(intRemitPeriodStopper)
                intPayrollRemittanceNumber = intPayrollRemittanceNumber + 1

                ' The period runs back intRemitLength months from the stop month, inclusive. For
                ' example, a length of 3 with stop month 6 gives start month 4.
                intRemitStartMonth = intRemitPeriodStopper - (intRemitLength - 1)

                ' A period that would begin before January is clipped to month 1, so a remittance
                ' never reaches into the previous year. For example, length 3 with stop month 2
                ' gives 0, which becomes 1.
                If intRemitStartMonth < 1 Then
                    intRemitStartMonth = 1
                End If


                datStartDate = New Date
                datStartDate = DateSerial(intYear, intRemitStartMonth, 1)
                datEndDate = New Date
                ' Day 0 of the following month is the last day of the stop month. For example,
                ' stop month 3 gives DateSerial(intYear, 4, 0), which is 31 March. Stop month 12
                ' gives month 13, day 0, which is 31 December of the same year.
                datEndDate = DateSerial(intYear, intRemitPeriodStopper + 1, 0)

                If intRemittanceType = mgrGXStatic.genmPayrollRemittanceType.Quebec Then

                    ' The HSF rate is looked up by year and stop month. When no history row
                    ' exists, the Quebec remittance is stored with a rate of 0.
                    objHSFTax = iprvHSFHistory.GetByKey(intYear, intRemitPeriodStopper)
                    If objHSFTax Is Nothing Then
                        decHSFRate = 0
                    Else
                        decHSFRate = objHSFTax.Rate
                    End If

                Else
                    decHSFRate = 0
                End If

                If intRemittanceType = mgrGXStatic.genmPayrollRemittanceType.WCB Then
                    arlRemits = objRecordsRemitted.GetWCBRemitArrayList(strProvince, datStartDate, datEndDate, strTag, True)
                Else
                    arlRemits = objRecordsRemitted.GetRemitArrayList(intRemittanceType, datStartDate, datEndDate, strTag, True)
                End If

                ' The function returns True once any remittance is created. A remittance that fails
                ' validation is skipped, but its number has already been counted.
                ProcessPayrollRemittanceTransactions = MapPayrollRemittances(arlRemits, intPayrollRemittanceNumber, datStartDate, datEndDate, intRemittanceType, decHSFRate) Or ProcessPayrollRemittanceTransactions

            End If
        Next

    End Function
    ''' <summary>
    ''' _calls routine to convert objOld of type iclsPayrollInfo to clsGXPayrollSettings
    ''' </summary>
    ''' <param name="objOld">Object of type iclsPayrollInfo (old format)</param>
    ''' <returns>Object of type clsGXPayrollSettings (new format)</returns>
    Private Function MapPayrollSettings(ByVal objOld As iclsPayrollInfo) As clsGXPayrollSettings
        Dim objNew As New clsGXPayrollSettings
        objNew.ChequingAccountID = mdctAccountMap.Item(objOld.PayrollBankAcctNo)
        objNew.VacationPayLiabilityAccountID = mdctAccountMap.Item(objOld.VacationLiabAcctNo)
        objNew.AdvancesAccountID = mdctAccountMap.Item(objOld.AdvancesAcctNo)
        objNew.HSFAccountID = mdctAccountMap.Item(objOld.HSFAcctNo)
        objNew.WCBAccountID = mdctAccountMap.Item(objOld.WCBAcctNo)
        ' All three remittance contacts must already be in mdctContactsMap, or the lookup throws
        ' KeyNotFoundException.
        objNew.CRARemittanceContactID = mdctContactsMap.Item(objOld.RemitCardNo)
        objNew.QuebecRemittanceContactID = mdctContactsMap.Item(objOld.QuebecRemitCardNo)
        objNew.WCBRemittanceContactID = mdctContactsMap.Item(objOld.WCBRemitCardNo)
        ' The old setting is a period length. The CRA and WCB tables below map the same old values
        ' to the same new codes.
        objNew.RemittanceFrequency = MapRemittanceFrequencyCRA(objOld.RemitPeriodLength)
        objNew.WCBRemittanceFrequency = MapRemittanceFrequencyWCB(objOld.WCBRemitPeriodLength)
        objNew.PreferredPayCycle = objOld.PrefPayCycle.ToString

        objNew.ShowEmployeeNumberOnCheque = ConvertStringToBoolean(objOld.ShowEmployeeNumberOnCheque)
        objNew.ShowPayPeriodOnCheque = ConvertStringToBoolean(objOld.ShowPayPeriodOnCheque)
        objNew.VacationDisplayType = objOld.VacationDisplayType
        objNew.VacationRate1 = objOld.VacationRate1
        objNew.VacationRate2 = objOld.VacationRate2
        objNew.VacationRate3 = objOld.VacationRate3
        objNew.VacationStart1 = objOld.VacationStart1
        objNew.VacationStart2 = objOld.VacationStart2
        objNew.VacationStart3 = objOld.VacationStart3

        Return objNew
    End Function

    ''' <summary>
    ''' _changes RemittanceFrequency value from old value to a new value
    ''' </summary>
    ''' <param name="intRemittance">Remmitance Period Length Integer value</param>
    ''' <returns>Changes the Fromat from Old to new Format</returns>
    Private Function MapRemittanceFrequencyCRA(ByVal intRemittance As Integer) As Integer
        ' Old values 0, 1, 3, 6 and 12 map to 1, 2, 4, 5 and 3. Any other value maps to 0.
        Select Case intRemittance
            Case 0 'monthly
                Return 1
            Case 1
                Return 2
            Case 3
                Return 4
            Case 6
                Return 5
            Case 12
                Return 3
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' changes WCB RemittanceFrequency value from old value to a new value
    ''' </summary>
    ''' <param name="intRemittance">Remmitance Period Length Integer value</param>
    ''' <returns>Changes the Fromat from Old to new Format</returns>
    Private Function MapRemittanceFrequencyWCB(ByVal intRemittance As Integer) As Integer
        ' This uses the same table as MapRemittanceFrequencyCRA: 0, 1, 3, 6 and 12 map to 1, 2, 4,
        ' 5 and 3, and anything else maps to 0.
        Select Case intRemittance
            Case 0 'monthly
                Return 1
            Case 1
                Return 2
            Case 3
                Return 4
            Case 6
                Return 5
            Case 12
                Return 3
            Case Else
                Return 0
        End Select
    End Function
#End Region
End Class
End Namespace
