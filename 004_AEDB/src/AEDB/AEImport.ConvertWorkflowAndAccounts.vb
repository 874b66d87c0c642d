' Converts an old accounting database into the new schema and checks the old data before or during
' that work. DoConvert runs the conversion steps in a fixed order, naming each one in
' mstrCurrentModule and raising progress events, and stops at the first step that returns False.
' The steps shown here create the past and current fiscal years along with the business
' information, then convert accounts in ordered passes, then their fair market values.
' ProcessAccounts fills mdctAccountMap from old account numbers to new account IDs and
' PreValidateAccount reads it, so inventory accounts must be converted after the accounts they
' refer to. Failures are reported through malErrors, AddConversionError, mstrErrID or glbError.
Namespace AEDB
Partial Public Class AEImport

    'Used to store the current module name used In the log.

#Region " Conversion error checking "
    ' checks for bank details that have no bank account.
    ' if any are found, add a conversion error.


    Private Function CheckBankDetailWithNoBankAccount() As Boolean

        '***********************************************************************
        '
        '   Description: Show the conversion error if there are bank details which dont have a bank account attached.
        '
        '   Parameters: none
        '
        '   Returns: True if there are no bank details without a bank account.
        '            False otherwise.
        '
        '***********************************************************************
        Dim strChecks As String = String.Empty
        ' blnReturn starts False and becomes True only when the list is empty. Any detail without
        ' a bank account therefore makes the method return False, even though each such detail is
        ' reattached below before returning.
        Dim blnReturn As Boolean = False
        'we'll use the bank account given for the preferences and map the bank detail to it.
        Dim alBankDetailsWithoutBankAcct As ArrayList = iprvTransactionsDetails.GetBankDetailWithNoBankAccount


        If alBankDetailsWithoutBankAcct.Count = 0 Then
            blnReturn = True
        End If

        If Not blnReturn Then
            ' Every orphaned detail is pointed at the same bank account, the one chosen for the
            ' preferences. It is fetched once, before the loop, and reused for each detail.
            Dim intNewBankAcctNo As Integer = GetBankAcctNoForPreferences()
            Dim i As Integer


            ' Each ID is both repaired in the data and appended to strChecks. The comma goes in
            ' only between items, so IDs 12 and 15 give "12,15", which is wrapped below into
            ' "(12,15)".
            For i = 0 To alBankDetailsWithoutBankAcct.Count - 1
                'update a few field actually
                iprvTransactionsDetails.UpdateBankDetailsWithoutBankAcct(CInt(alBankDetailsWithoutBankAcct(i)), intNewBankAcctNo)
                strChecks += CStr(alBankDetailsWithoutBankAcct(i))
                If i < alBankDetailsWithoutBankAcct.Count - 1 Then strChecks += ","
            Next

            strChecks = "(" + strChecks + ")"
            ' One error record covers all repaired details. The bracketed ID list goes both into
            ' message 2027 and into Parm1, under error ID "1-01" with eErrEnum 8.
            Dim objErr As iclsConversionError = New iclsConversionError
            objErr.ConversionModule = ""    'ConversionModule
            objErr.ID = "1-01"              'ID
            objErr.ErrorMessage = utlMsg.GetString(2027, strChecks, "", "")
            objErr.eErrEnum = 8 'eErrEnum
            objErr.Parm1 = strChecks
            Me.malErrors.Add(objErr)
        End If
        ' True means nothing was found and nothing was changed. False means details were updated
        ' and the error was queued in malErrors.
        Return blnReturn
    End Function

    ''' <summary>
    ''' iAcctNo is ByRef and is written only when a cross-referenced non-postable account is found.
    ''' On a True result the caller's value is left as it was.
    ''' </summary>
    Private Function CheckAcctRefs(ByRef iAcctNo As Integer) As Boolean

        '***********************************************************************
        '
        '   Description: Check for references To non-postable accounts.
        '
        '   Parameters: none
        '
        '   Returns: True if no non-postable account is cross-referenced.
        '            False If a non-postable account is cross-referenced.
        '
        '***********************************************************************
        Dim iprvAcct As New iprvAccounts
        Dim bReturn As Boolean = True

        Dim alAccounts As New ArrayList
        Dim iclsAcct As New iclsAccounts

        alAccounts = iprvAccounts.GetNonPostableAccounts

        ' An empty list skips the loop and keeps the initial True.
        If alAccounts.Count > 0 Then
            bReturn = False

            ' The loop stops at the first cross-referenced account. When none is cross-referenced,
            ' the Else branch leaves bReturn True after the last item. Example: non-postable
            ' accounts 1000 and 2000, with only 2000 cross-referenced, set True for 1000 and then
            ' iAcctNo = 2000 and False, and the loop exits.
            For Each iclsAcct In alAccounts
                ' WARNING: Possible speed problem here.
                If iprvAccounts.IsCrossReferenced(iclsAcct.AcctNo) Then
                    iAcctNo = iclsAcct.AcctNo
                    bReturn = False
                    Exit For
                Else
                    bReturn = True
                End If

            Next

        End If

        Return bReturn

    End Function

    ''' <summary>
    ''' sType chooses which transaction details are scanned. The scan does not stop at the first
    ''' missing reference; it checks every detail, so one missing reference is enough to make the
    ''' result False.
    ''' </summary>
    Private Function CheckArApPayments(ByVal sType As String) As Boolean
        '***********************************************************************
        '
        '   Description: Checks for Referenced Transactions in SATRANSACTION.
        '
        '   Parameters: none
        '
        '   Returns: True if all the referenced transactions exist.
        '            False if any referenced transaction is missing.
        '
        '***********************************************************************
        ' WARNING: Possible speed problem here
        Dim iclsTranDet As New iclsTransactionsDetails
        Dim alTransactionsDetails As New ArrayList
        Dim strTrans As String = String.Empty
        Dim bReturn As Boolean = True

        alTransactionsDetails = iprvTransactionsDetails.GetArrayListByType(sType)

        For Each iclsTranDet In alTransactionsDetails
            ' Details with a RefTransNo of zero or below carry no reference. They are skipped and
            ' never affect the result.
            If iclsTranDet.RefTransNo > 0 Then
                ' A referenced transaction counts as missing when the lookup by its key returns
                ' Nothing.
                If iprvTransactions.GetByKey(iclsTranDet.RefTransNo) Is Nothing Then
                    strTrans = strTrans & CStr(iclsTranDet.TransactionNo) & "|"
                    bReturn = False
                End If
            End If
        Next

        Return bReturn

    End Function


    ''' <summary>
    ''' The debit total for "D" and the credit total for "C" both come from GetTransactionDetailSum.
    ''' They must match exactly as Decimal values, with no tolerance: debits of 100.00 against
    ''' credits of 99.99 give False.
    ''' </summary>
    Private Function CheckBalance(ByVal bReadyOnly As Boolean) As Boolean

        '***********************************************************************
        '
        '   Purpose: Check the D/C totals are balanced.
        '
        '   Inputs: none
        '
        '   Returns: True if the debit and credit totals are balanced
        '
        '***********************************************************************

        Dim decDebits As Decimal
        Dim decCredits As Decimal

        'Do a summary check of the D/C totals
        decDebits = iprvTransactionsDetails.GetTransactionDetailSum("D")
        decCredits = iprvTransactionsDetails.GetTransactionDetailSum("C")

        If decCredits = decDebits Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Public, unlike the other checks here. Reads the single year-end control record through
    ''' GetByKey with no key argument and accepts only two mode values.
    ''' </summary>
    Public Function IsValidYearEnd() As Boolean

        '***********************************************************************
        '
        '   Description: Check the yearend mode is normal
        '
        '   Parameters: None
        '
        '   Returns: True if mode normal or final
        '            False otherwise
        '
        '***********************************************************************

        Dim iprvYearEndControl As New iprvYearEndControl
        Dim iclsYearEndControl As iclsYearEndControl

        'Is the system ready for converstion...meaning we are in year-end 
        IsValidYearEnd = False
        'AsysObjConst.MODE_NORMAL
        iclsYearEndControl = iprvYearEndControl.GetByKey

        ' The result is assigned through the function name. It starts False, so any mode other
        ' than the two cases below falls out of the Select Case and returns False.
        Select Case iclsYearEndControl.Mode

            Case "NORMAL" 'AsysObjConst.MODE_NORMAL
                IsValidYearEnd = True

            Case "FINAL" 'MODE finality
                IsValidYearEnd = True

        End Select

    End Function

#End Region

#Region " Tables and fields conversion "

    ''' <summary>
    ''' Each step first sets mstrCurrentModule and raises UpdateProgress, then returns False at once
    ''' if its converter fails. Later steps never run, and mstrCurrentModule still names the failing
    ''' step. The order carries dependencies: fiscal years are made inside the business info step,
    ''' before accounts, and the account-based steps follow the account conversion.
    ''' </summary>
    Private Function DoConvert() As Boolean

        '***********************************************************************
        '
        '   Description: Boss code for conversion of old data To new data
        '
        '   Parameters: none
        '
        '   Returns: True If data Is converted successfully.
        '            False otherwise
        '
        '   Assumptions: ConversionError property() has been set.
        '
        '***********************************************************************
        Try
            ' clear errors from last time
            glbError.ClearError()

            ' set the flags
            RaiseEvent UpdateProgressBegin()

            '**********************************************
            ' 1. Database Info/System Settings            ***
            '**********************************************
            mstrCurrentModule = "Database Info/System Settings"
            ' glbError was cleared at the start, so any error it holds after this call came from
            ' this run. Most steps pass an empty message to UpdateProgress; only the Business Info
            ' step passes message 5318.
            RaiseEvent UpdateProgress("")
            If Not ConvertSystemSettings() Then
                Return False
            End If

            '****************************************************
            ' 3. Business Info                               ***
            '****************************************************
            mstrCurrentModule = "Business Info"
            RaiseEvent UpdateProgress(utlMsg.GetString(5318, "", "", ""))
            ' ConvertBusinessInfo also creates the past and current fiscal years and keeps the
            ' province and GST/PST names in instance fields, so it must succeed before the
            ' accounts are converted.
            If Not ConvertBusinessInfo() Then Return False
            '****************************************************
            ' 4. Accounts                                    ***
            '****************************************************
            mstrCurrentModule = "Accounts"
            RaiseEvent UpdateProgress("")
            ' ConvertAccounts fills mdctAccountMap and runs UpdateInventoryAccounts. Every later
            ' step runs only after it returns True.
            If Not ConvertAccounts() Then Return False


            'COMMENTS: AsysObjConst.DB4Data account map is transfered into the table DataGX_AccountComparisonMapData at the end
            ' of the conversion after accounts, enterprise, commodities are converted.

            '****************************************************
            ' 5. Enterprises                                 ***
            '****************************************************
            mstrCurrentModule = "Enterprises"
            RaiseEvent UpdateProgress("")
            If Not ConvertEnterprises() Then Return False
            '****************************************************
            ' 6. Enterprise Splits                           ***
            '****************************************************
            mstrCurrentModule = "Enterprise Splits"
            RaiseEvent UpdateProgress("")
            If Not ConvertEnterpriseSplits() Then Return False
            '****************************************************
            ' 8. Mandatory Accounts                          ***
            '****************************************************
            mstrCurrentModule = "Mandatory Accounts"
            RaiseEvent UpdateProgress("")
            If Not ConvertMandatoryAccounts() Then Return False

            '****************************************************
            ' 9. Account FMV                                 ***
            '****************************************************
            mstrCurrentModule = "Account FMV"
            RaiseEvent UpdateProgress("")
            ' ConvertAccountsFMV reads mobjMandatoryOld to exclude the PST paid, GST paid and
            ' receivables accounts, so that object must be set before this step runs.
            If Not ConvertAccountsFMV() Then Return False

            '*****************************************************
            ' 10. Contacts                                   ***
            '*****************************************************
            mstrCurrentModule = "Card file"
            RaiseEvent UpdateProgress("")
            If Not ConvertContacts() Then Return False
            '*****************************************************
            ' 14. CCA Schedule                               ***
            '*****************************************************
            mstrCurrentModule = "CCA Schedule"
            RaiseEvent UpdateProgress("")
            If Not ConvertCCASchedule() Then Return False
            '*****************************************************
            ' 15. Capital Assets                             ***
            '*****************************************************
            mstrCurrentModule = "Capital Assets"
            RaiseEvent UpdateProgress("")
            If Not ConvertCapitalAssets() Then Return False

            '*****************************************************
            ' 19. Payroll Info                               ***
            '*****************************************************
            mstrCurrentModule = "Payroll Info"
            RaiseEvent UpdateProgress("")
            ' Payroll info and the benefit, deduction and pay type lists are converted before
            ' employees. The employee benefit, deduction and pay type steps come only after both
            ' employees and those lists exist.
            If Not ConvertPayrollInfo() Then Return False
            '*****************************************************
            ' 20. Benefits                                   ***
            '*****************************************************
            mstrCurrentModule = "Benefits"
            RaiseEvent UpdateProgress("")
            If Not ConvertBenefits() Then Return False
            '*****************************************************
            ' 21. Deductions                                 ***
            '*****************************************************
            mstrCurrentModule = "Deductions"
            RaiseEvent UpdateProgress("")
            If Not ConvertDeductions() Then Return False
            '*****************************************************
            ' 22. Pay types                                  ***
            '*****************************************************
            mstrCurrentModule = "Pay types"
            RaiseEvent UpdateProgress("")
            If Not ConvertPayTypes() Then Return False
            '*****************************************************
            ' 23. Employees                                  ***
            '*****************************************************
            mstrCurrentModule = "Employees"
            RaiseEvent UpdateProgress("")
            If Not ConvertEmployees() Then Return False
            '*****************************************************
            ' 24. Employee benefits                          ***
            '*****************************************************
            mstrCurrentModule = "Employee benefits"
            RaiseEvent UpdateProgress("")
            If Not ConvertEmployeesAndBenefits() Then Return False
            '*****************************************************
            ' 25. Employee deductions                        ***
            '*****************************************************
            mstrCurrentModule = "Employee deductions"
            RaiseEvent UpdateProgress("")
            If Not ConvertEmployeesAndDeductions() Then Return False
            '*****************************************************
            ' 26. Employee pay types                         ***
            '*****************************************************
            mstrCurrentModule = "Employee pay types"
            RaiseEvent UpdateProgress("")
            If Not ConvertEmployeesAndPayTypes() Then Return False

            '*****************************************************
            ' 30. Cheque Template                            ***
            '*****************************************************
            mstrCurrentModule = "Cheque Template"
            RaiseEvent UpdateProgress("")
            If Not ConvertChequeTemplate() Then Return False
            '*****************************************************
            ' 31. Invoice template                           ***
            '*****************************************************
            mstrCurrentModule = "Invoice template"
            RaiseEvent UpdateProgress("")
            If Not ConvertInvoiceTemplate() Then Return False
            '*****************************************************
            ' 32. Preferences                                ***
            '*****************************************************
            mstrCurrentModule = "Preferences"
            RaiseEvent UpdateProgress("")
            If Not ConvertPreferences() Then Return False

            '*****************************************************
            ' 33. Transactions                               ***
            ' this must stay exactly this place.
            ' if we want to delete transactions, postdate, do it after this step.
            '*****************************************************
            mstrCurrentModule = "Transactions"
            RaiseEvent UpdateProgress("")
            If Not ConvertTransactions() Then Return False
            '*****************************************************
            ' 34. Transaction details                        ***
            '*****************************************************
            mstrCurrentModule = "Transaction details"
            RaiseEvent UpdateProgress("")
            ' Transaction details run right after transactions and ahead of the payroll
            ' remittance, payroll record and memorized transaction steps.
            If Not ConvertTransactionDetails() Then Return False
            '*****************************************************
            ' 35. Payroll Remittances                        ***
            '*****************************************************
            mstrCurrentModule = "Payroll Remittances"
            RaiseEvent UpdateProgress("")
            If Not ConvertPayrollRemittances() Then Return False
            '*****************************************************
            ' 36. Records                                    ***
            '*****************************************************
            mstrCurrentModule = "Records"
            RaiseEvent UpdateProgress("")
            If Not ConvertPayrollRecords() Then Return False
            '*****************************************************
            ' 37. RecordsDetails                             ***
            '*****************************************************
            mstrCurrentModule = "RecordsDetails"
            RaiseEvent UpdateProgress("")
            If Not ConvertPayrollRecordDetails() Then Return False
            mstrCurrentModule = "Optional Mandatory Inventory Adjustments"
            RaiseEvent UpdateProgress("")
            If Not ConvertOptionalMandatoryInventoryAdjustments() Then Return False


            '****************************************************
            ' 40. Transaction templates                      ***
            '****************************************************
            mstrCurrentModule = "Memorized Transactions"
            RaiseEvent UpdateProgress("")
            If Not ConvertMemorizedTrans() Then Return False
            '****************************************************
            ' 41. Transaction template details              ***
            '****************************************************
            mstrCurrentModule = "Memorized Transaction Details"
            RaiseEvent UpdateProgress("")
            If Not ConvertMemorizedTransDetails() Then Return False
            '****************************************************
            ' 42. Budget                                     ***
            '****************************************************
            mstrCurrentModule = "Budget"
            RaiseEvent UpdateProgress("")
            If Not ConvertBudget() Then Return False

            '****************************************************
            ' 43. Cash Flow info/Bank Rec Settings/Cash Flow - Adjust Selections   ***
            '****************************************************
            mstrCurrentModule = "Cash Flow"
            RaiseEvent UpdateProgress("")
            If Not ConvertCashFlow() Then Return False

            '****************************************************
            ' 44. Past Year Balance                          ***
            '****************************************************
            mstrCurrentModule = "Past Years Balance/Past years FMV"
            RaiseEvent UpdateProgress("")
            If Not ConvertPastYearsFMV() Then Return False

            '****************************************************
            ' 45.  Bank Rec Info/Bank Rec Settings       ***
            '****************************************************
            mstrCurrentModule = "Bank Rec Info/Bank Rec Settings"
            RaiseEvent UpdateProgress("")
            If Not ConvertBankRecInfo() Then Return False


            '****************************************************
            ' 46. Bank Rec History                           ***
            '****************************************************
            mstrCurrentModule = "Bank Rec History"
            RaiseEvent UpdateProgress("")
            If Not ConvertBankRecHistory() Then Return False


            '****************************************************
            ' 47. Bank Rec History Details                           ***
            '****************************************************
            mstrCurrentModule = "Bank Rec History Details"
            RaiseEvent UpdateProgress("")
            If Not ConvertBankRecHistoryDetails() Then Return False


            '****************************************************
            ' 48. Commodities                                ***
            '****************************************************
            mstrCurrentModule = "Commodities"
            RaiseEvent UpdateProgress("")
            If Not ConvertCommodities() Then Return False

            '****************************************************
            ' 49.  RL1 Info                                  ***
            '****************************************************
            mstrCurrentModule = "RL1 Info"
            RaiseEvent UpdateProgress("")
            If Not ConvertRL1Info() Then Return False

            '****************************************************
            ' 50.  T4 Info                                   ***
            '****************************************************
            mstrCurrentModule = "T4 Info"
            RaiseEvent UpdateProgress("")
            If Not ConvertT4Info() Then Return False

            '****************************************************
            ' 51.  Account Map                                   ***
            '****************************************************

            mstrCurrentModule = "Account Map"
            RaiseEvent UpdateProgress("")
            ' The three account map steps run in the order map, categories, data, after accounts,
            ' enterprises and commodities have all been converted.
            If Not ConvertAccountComparisonMap() Then Return False

            '****************************************************
            ' 52.  Account Map Categories                               ***
            '****************************************************

            mstrCurrentModule = "Account Map Categories"
            RaiseEvent UpdateProgress("")
            If Not ConvertAccountComparisonMapCategories() Then Return False

            '****************************************************
            ' 53. DataGX_AccountComparisonMapData                   ***
            '****************************************************
            mstrCurrentModule = "Account Map Data"
            RaiseEvent UpdateProgress("")
            If Not ConvertAccountComparisonMapData() Then Return False

            '****************************************************
            ' 54.  Transaction Commodities                   ***
            '****************************************************
            mstrCurrentModule = "Transaction Commodities"
            RaiseEvent UpdateProgress("")
            If Not ConvertTransactionCommodities() Then Return False


            mstrCurrentModule = "Personal tax data"
            RaiseEvent UpdateProgress("")
            If Not ConvertPersonalTaxData() Then Return False

            mstrCurrentModule = "Field Manager Accounts"
            RaiseEvent UpdateProgress("")
            If Not ConvertFMProAccounts() Then Return False

            mstrCurrentModule = "Field Manager Records"
            RaiseEvent UpdateProgress("")
            If Not ConvertFMProRecords() Then Return False

            mstrCurrentModule = "Field Manager Sales"
            RaiseEvent UpdateProgress("")
            If Not ConvertFMProSales() Then Return False

            mstrCurrentModule = "Repair Log"
            RaiseEvent UpdateProgress("")
            If Not ConvertRepairLog() Then Return False

            mstrCurrentModule = "Report Column Settings"
            RaiseEvent UpdateProgress("")
            If Not ConvertReportColumnSettings() Then Return False

            mstrCurrentModule = "Benchmarking"
            RaiseEvent UpdateProgress("")
            If Not ConvertBenchmarking() Then Return False

            mstrCurrentModule = "Transactions Unrec"
            RaiseEvent UpdateProgress("")
            If Not ConvertTransactionsUnrec() Then Return False

            mstrCurrentModule = "Transactions Details Unrec"
            RaiseEvent UpdateProgress("")
            If Not ConvertTransactionDetailsUnrec() Then Return False

            mstrCurrentModule = "CAIS Crop"
            RaiseEvent UpdateProgress("")
            If Not ConvertCAISCrop() Then Return False

            mstrCurrentModule = "CAIS Crop Unsalvageable"
            RaiseEvent UpdateProgress("")
            If Not ConvertCAISCropUnsalvageable() Then Return False

            mstrCurrentModule = "CAIS Other"
            RaiseEvent UpdateProgress("")
            If Not ConvertCAISOther() Then Return False

            mstrCurrentModule = "Account list items"
            RaiseEvent UpdateProgress("")
            If Not ConvertAccountListItems() Then Return False

            mstrCurrentModule = "Enterprise list items"
            RaiseEvent UpdateProgress("")
            If Not ConvertEnterpriseListItems() Then Return False

            ' Reached only when every step returned True.
            Return True
        Catch ex As Exception
            ' An exception from any step is logged through glbError with code -1 and turned into
            ' False. Callers therefore see one failure result for both exceptions and steps that
            ' returned False.
            glbError.SetError(ex, -1, "", "", "")
            Return False
        Finally
            ' Finally raises UpdateProgressDone with message 4872 on every exit: success, an early
            ' Return False, or a caught exception.
            RaiseEvent UpdateProgressDone(utlMsg.GetString(4872, "", "", ""))
        End Try

    End Function

#End Region

#Region " Conversion work flow "

    ''' <summary>
    ''' Shared, so no instance is needed. It fills a Jet 4.0 OLE DB template: |DBFILE| becomes the
    ''' given path, and |WKGRPFILE| becomes that path passed through utlCmn.ChangeExtension with
    ''' "mdw". The workgroup file is therefore expected beside the database with the same base name.
    ''' Mode=Share Exclusive asks Jet for exclusive use of the database file.
    ''' </summary>
    Public Shared Function BuildConnectionString(ByVal strDatabaseNameFullWithPath As String) As String

        Dim strConnectionString As String

        strConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Mode=Share Exclusive;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;Data Source=|DBFILE|;Jet OLEDB:System Database=|WKGRPFILE|"

        strConnectionString = strConnectionString.Replace("|DBFILE|", strDatabaseNameFullWithPath)
        strConnectionString = strConnectionString.Replace("|WKGRPFILE|", utlCmn.ChangeExtension(strDatabaseNameFullWithPath, "mdw"))

        Return strConnectionString

    End Function

    ''' <summary>
    ''' Reads the one old business info record, creates the fiscal years from its begin and end
    ''' dates, maps it to the new record, validates it, then inserts it. A failure in
    ''' CreateFiscalYears returns before anything is mapped or inserted.
    ''' </summary>
    Private Function ConvertBusinessInfo() As Boolean


        Dim iclsOldBusinessInfo As iclsBusinessInfo
        Dim iclsNewBusinessInfo As clsGXBusinessInformation  ' no need to define as object as we are always using the .net framework version.

        iclsOldBusinessInfo = iprvBusinessInfo.GetRecord

        If Not CreateFiscalYears(iclsOldBusinessInfo.FiscalYearBeg, iclsOldBusinessInfo.FiscalYearEnd) Then
            Return False
        End If

        iclsNewBusinessInfo = MapBusinessInformation(iclsOldBusinessInfo)

        ' this should not occur at all.
        If Not iclsNewBusinessInfo.IsValidForInsert() Then
            Return False
        End If

        ' The province is stored before the insert and the GST and PST names after it, all in
        ' fields of this instance.
        Me.mstrBusinessInfoProvince = iclsNewBusinessInfo.Province

        ' this is the only record to be created at this point.  This record MUST ALWAYS EXIST.
        prvGXBusinessInformation.Insert(iclsNewBusinessInfo)

        Me.mstrGSTName = iclsNewBusinessInfo.GSTName
        Me.mstrPSTName = iclsNewBusinessInfo.PSTName

        Return True

    End Function

    ''' <summary>
    ''' Both fiscal year objects are kept in mobjPastFiscalYear and mobjCurrentFiscalYear, so they
    ''' remain available on this instance after the method returns.
    ''' </summary>
    Private Function CreateFiscalYears(ByVal dtmFiscalYearBegin As Date, ByVal dtmFiscalYearEnd As Date) As Boolean
        '***********************************************************************
        '
        '   Description: 1. Create past fiscal year
        '                2. Create current fiscal year
        '
        '   Parameters: begin and end dates of the current fiscal year
        '
        '   Returns:  True passed
        '             False Failed
        '***********************************************************************

        mobjCurrentFiscalYear = New clsGXFiscalYears
        mobjPastFiscalYear = New clsGXFiscalYears


        ' set the last year's fiscal year dates.
        Dim dtmPastFiscalYearBeg As Date = DateAdd(Microsoft.VisualBasic.DateInterval.Year, -1, dtmFiscalYearBegin)
        ' The past year ends the day before the current one begins and starts one calendar year
        ' before the current start. For a current start on the 1st of a month, the past year runs
        ' from the 1st of that month a year earlier to the last day of the month before the
        ' current start.
        Dim dtmPastFiscalYearEnd As Date = DateAdd(Microsoft.VisualBasic.DateInterval.Day, -1, dtmFiscalYearBegin)
        ' When the current year starts on the last day of its month, the past start is moved to
        ' the last day of its own month, because DateAdd alone can land short of it. A start on
        ' the last day of February in a year after a leap year steps back to the 28th and is moved
        ' to the 29th.
        If dtmFiscalYearBegin.Day = Date.DaysInMonth(dtmFiscalYearBegin.Year, dtmFiscalYearBegin.Month) Then
            dtmPastFiscalYearBeg = New Date(dtmPastFiscalYearBeg.Year, dtmPastFiscalYearBeg.Month, Date.DaysInMonth(dtmPastFiscalYearBeg.Year, dtmPastFiscalYearBeg.Month))
        End If

        mobjPastFiscalYear.FiscalYearBegin = dtmPastFiscalYearBeg
        mobjPastFiscalYear.FiscalYearEnd = dtmPastFiscalYearEnd

        ' The past year is validated and inserted before the current one is built. If the current
        ' year then fails validation, False is returned with the past year already inserted.
        If Not mobjPastFiscalYear.IsValidForInsert Then
            Return False
        End If

        prvGXFiscalYears.Insert(mobjPastFiscalYear)


        ' set the current fiscal year  
        mobjCurrentFiscalYear = New clsGXFiscalYears
        mobjCurrentFiscalYear.FiscalYearBegin = dtmFiscalYearBegin
        mobjCurrentFiscalYear.FiscalYearEnd = dtmFiscalYearEnd

        If Not mobjCurrentFiscalYear.IsValidForInsert Then
            Return False
        End If

        prvGXFiscalYears.Insert(mobjCurrentFiscalYear)

        Return True

    End Function

    ''' <summary>
    ''' Each pass fetches its own filter ordered by AcctNo ascending, and any failing pass stops the
    ''' method. Class P, H and T come first. Then class D and S accounts of type J, then types P or
    ''' D, then V, then all other types, and last those with no class code. Type V follows type J
    ''' because PreValidateAccount resolves an inventory account's adjustment account through
    ''' mdctAccountMap or falls back to the first J account, which must already be converted.
    ''' </summary>
    Private Function ConvertAccounts() As Boolean
        '***********************************************************************
        '
        '   Description: Convert the accounts table
        '
        '   Parameters: none
        '
        '   Returns:  True passed
        '             False Failed
        '
        '   Notes:
        '         Make sure you assign the ParentAcct, TopAcct
        '         and ClosingAcct tags Before inserting the
        '         account. Otherwise, these accounts won't
        '         be tagged In SACHARTOFACCOUNT.
        '
        '***********************************************************************

        Dim arlOldAccts As New ArrayList

        LoadExpenseCategoryHashTables()

        arlOldAccts = iprvAccounts.GetArrayList("ClassCode IN ('P','H','T')", "AcctNo ASC")

        If Not ProcessAccounts(arlOldAccts) Then
            Return False
        End If


        arlOldAccts = iprvAccounts.GetArrayList("(TypeCode = 'J') AND ClassCode IN ('D', 'S')", "AcctNo ASC")

        If Not ProcessAccounts(arlOldAccts) Then
            Return False
        End If


        arlOldAccts = iprvAccounts.GetArrayList("(TypeCode = 'P' OR TypeCode = 'D') AND ClassCode IN ('D', 'S')", "AcctNo ASC")

        If Not ProcessAccounts(arlOldAccts) Then
            Return False
        End If


        arlOldAccts = iprvAccounts.GetArrayList("(TypeCode = 'V') AND ClassCode IN ('D', 'S')", "AcctNo ASC")

        If Not ProcessAccounts(arlOldAccts) Then
            Return False
        End If


        ' This pass takes class D or S accounts whose type is none of P, D, J or V. Together with
        ' the three passes above, that splits those classes by type code.
        arlOldAccts = iprvAccounts.GetArrayList("(NOT TypeCode In ('P', 'D', 'J', 'V')) AND ClassCode IN ('D', 'S')", "AcctNo ASC")

        If Not ProcessAccounts(arlOldAccts) Then
            Return False
        End If


        ' Accounts with an empty or NULL class code come last. ProcessAccounts sends each of them
        ' through PreValidateAccount, which either assigns a class code or aborts.
        arlOldAccts = iprvAccounts.GetArrayList("ClassCode = '' OR ClassCode IS NULL", "AcctNo ASC")

        If Not ProcessAccounts(arlOldAccts) Then
            Return False
        End If

        ' UpdateInventoryAccounts runs only after all six passes have succeeded.
        If Not UpdateInventoryAccounts() Then
            Return False
        End If

        Return True

    End Function

    Private Function ProcessAccounts(ByVal arlOldAccts As ArrayList) As Boolean
        '***********************************************************************
        '
        '   Description: Convert the accounts table
        '
        '   Parameters: Accounts to process 
        '
        '   Returns:  True passed
        '             False Failed
        '
        '   Notes:
        '         Make sure you assign the ParentAcct, TopAcct
        '         and ClosingAcct tags Before inserting the
        '         account. Otherwise, these accounts won't
        '         be tagged In SACHARTOFACCOUNT.
        '
        '***********************************************************************
        Dim iclsOldAccount As iclsAccounts
        Dim iclsNewAccount As clsGXAccounts

        Dim iCapitalGainAcct As Integer

        ' An empty list returns True without reading the mandatory info record. Otherwise the
        ' capital gains account is read once and passed to every MapAccounts call in the loop.
        If arlOldAccts.Count > 0 Then

            ' GET THE CAPITAL GAINS ACCOUNT
            iCapitalGainAcct = iprvMandatoryInfo.GetByKey.CapitalGainsAcct

            For Each iclsOldAccount In arlOldAccts

                'Inventory accounts and accounts without a class code are validated first.
                'Handle cases where the customer's account codes are messed up.
                If iclsOldAccount.TypeCode = "V" OrElse iclsOldAccount.ClassCode = String.Empty Then
                    ' PreValidateAccount may rewrite InvAdjAcct and ClassCode on this old account
                    ' object, and MapAccounts below sees those changed values.
                    If Not PreValidateAccount(iclsOldAccount) Then
                        Return False
                    End If
                End If

                iclsNewAccount = MapAccounts(iclsOldAccount, iCapitalGainAcct)

                VerifyAccountBeforeInsert(iclsNewAccount)

                ' this should not occur at all.
                If Not iclsNewAccount.IsValidForInsert(Nothing) Then
                    ' The first account that fails validation stops the loop. mstrErrID holds its
                    ' old account number, and accounts later in the list are not inserted.
                    mstrErrID = iclsOldAccount.AcctNo.ToString
                    Return False
                End If

                ' insert
                prvGXAccounts.Insert(iclsNewAccount)
                ' The key is the old account number and the value is the new account's AccountID
                ' read after the insert. If an old number appears twice, the first mapping is kept
                ' and the later one is not added.
                If Not mdctAccountMap.ContainsKey(iclsOldAccount.AcctNo) Then
                    mdctAccountMap.Add(iclsOldAccount.AcctNo, iclsNewAccount.AccountID)
                End If
            Next
        End If

        Return True

    End Function

    ''' <summary>
    ''' Does two independent checks on the same old account and edits its properties in place, so
    ''' the caller's object carries any new InvAdjAcct or ClassCode into mapping.
    ''' </summary>
    Private Function PreValidateAccount(ByRef objOld As iclsAccounts) As Boolean
        '***********************************************************************
        '
        '   Description: Handle inventory accounts whose inventory adjustment
        '                account was not converted, and assign a class code
        '                to accounts that have none.
        '
        '   Parameters:  object to be checked
        '
        '   Returns:  True passed
        '             False Failed
        '
        '***********************************************************************


        ' If the inventory adjustment account was not converted, use the first
        ' converted inventory adjustment account and add an information message.
        ' Abort only if no such account exists.


        Dim objAcct As iclsAccounts
        Dim ysInBetweenAndFinal As Boolean
        Dim ysSubCode As Integer
        Dim strReduced As String

        If objOld.TypeCode = "V" Then

            ' For a type V account whose InvAdjAcct was not converted, the fallback is the first
            ' old account of class D or S and type J, by ascending number. If that account is in
            ' mdctAccountMap, InvAdjAcct is rewritten and info message 5181 is logged. If it
            ' exists but was not converted, InvAdjAcct is left unchanged and the method carries
            ' on.
            If Not mdctAccountMap.ContainsKey(objOld.InvAdjAcct) Then
                objAcct = iprvAccounts.GetFirstAccount("ClassCode IN (" + utlData.DbString("D") + "," + utlData.DbString("S") + ") AND TypeCode = " + utlData.DbString("J"), "ACCTNO ASC")
                If Not objAcct Is Nothing Then
                    If mdctAccountMap.ContainsKey(objAcct.AcctNo) Then
                        objOld.InvAdjAcct = objAcct.AcctNo
                        AddConversionError(utlMsg.GetString(5181, objOld.AcctNo.ToString, objAcct.AcctNo.ToString, ""), objOld.AcctNo.ToString, menmErrType.intInfoOnly)
                    End If
                Else
                    ' Only when no class D or S account of type J exists at all does the method
                    ' abort, with message 5313 naming the inventory account.
                    AddConversionError(utlMsg.GetString(5313, objOld.AcctNo.ToString + " - " + objOld.Description, "", ""), objOld.AcctNo.ToString, menmErrType.intAbort)
                    Return False
                End If
            End If
        End If

        'If no class code is set, use SUB, then DETAIL.
        If objOld.ClassCode = String.Empty Then

            ysInBetweenAndFinal = False
            ' The subcode is the two characters at zero-based positions 4 and 5 of the account
            ' number's text, so the number needs at least six digits. Example: 123456 gives "56",
            ' which is above zero, so the class becomes "S". 123400 gives "00" and falls through
            ' to the detail test.
            strReduced = objOld.AcctNo.ToString.Substring(4, 2)
            ysSubCode = CInt(strReduced)

            If ysSubCode > 0 Then
                objOld.ClassCode = "S"
                ysInBetweenAndFinal = True
            ElseIf objOld.InvAdjAcct > 0 OrElse objOld.InventoryAcct > 0 OrElse objOld.PercentBusiness > 0 OrElse objOld.T2042Ref > 0 OrElse objOld.T1163Ref > 0 Then
                objOld.ClassCode = "D"
                ysInBetweenAndFinal = True
            End If

            ' An account matching neither rule keeps its empty class code. Message 5333 is logged
            ' as an abort with an empty ID, and False is returned.
            If Not ysInBetweenAndFinal Then
                AddConversionError(utlMsg.GetString(5333, objOld.AcctNo.ToString + " - " + objOld.Description, "", ""), "", menmErrType.intAbort)
                Return False
            End If
        End If

        Return True

    End Function


    ''' <summary>
    ''' Only type A accounts of class D or S with both a positive fair market quantity and a
    ''' positive value are selected. The PST paid, GST paid and accounts receivable numbers from
    ''' mobjMandatoryOld are excluded, and results are ordered by account number.
    ''' </summary>
    Private Function ConvertAccountsFMV() As Boolean
        '***********************************************************************
        '
        '   Description: This code creates the account fair market values
        '                and fair market qty for this fiscal year
        '
        '   Parameters: none
        '
        '   Returns:  True passed
        '             False Failed
        '
        '
        '***********************************************************************
        Dim arlAccounts As ArrayList
        Dim iclsOldAccount As iclsAccounts
        Dim iclsNewFMV As clsGXAccountFairMarketValues

        ' MAJOR accounts must have fair market value
        arlAccounts = iprvAccounts.GetArrayList("TYPECODE = " + utlData.DbString("A") +
                                                " AND CLASSCODE IN (" + utlData.DbString("D") + "," + utlData.DbString("S") + ") AND (FAIRMARKETQTY > 0 AND FAIRMARKETVALUE > 0) " +
                                                " AND ACCTNO NOT IN (" + CStr(mobjMandatoryOld.PSTPaidAcct) + "," + CStr(mobjMandatoryOld.GstPaidAcct) + "," + CStr(mobjMandatoryOld.AccountsReceivableAcct) + ")", "ACCTNO ASC")

        ' Insert FMV for all target accounts

        For Each iclsOldAccount In arlAccounts
            ' An empty selection skips the loop and returns True. Otherwise each account is mapped
            ' to one FMV record for the current fiscal year.
            iclsNewFMV = MapAccountFairMarketValues(iclsOldAccount)

            ' this should not occur at all.
            If Not iclsNewFMV.IsValidForInsert Then
                ' The first invalid record stops the loop with mstrErrID set to the old account
                ' number, and the FMV records for later accounts are not inserted.
                mstrErrID = iclsOldAccount.AcctNo.ToString
                Return False
            End If

            ' insert
            prvGXAccountFairMarketValues.Insert(iclsNewFMV)

        Next

        Return True
    End Function


#End Region

End Class

End Namespace
