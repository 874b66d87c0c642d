' Converts records from an older data model (the iclsXxx objects) into new clsGX objects, one Map
' function per record type, each building and returning one new object. Each function copies
' fields across and replaces empty or out-of-range values with defaults, logging each substitution
' through AddConversionError. Old numeric keys become new IDs through class-level maps such as
' mdctAccountMap, mdctTransactionDetailsMap, mdctBankRecMap and the payroll maps, which are filled
' elsewhere. Referenced records must therefore be mapped and registered before the records that
' point to them, and lookups made with Item rather than guarded by ContainsKey assume the key is
' present. MapBusinessInformation sets mstrBusinessType, which MapAccounts reads, so business
' information has to be mapped before accounts.
Option Compare Binary
Option Explicit On
Option Strict Off

Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.Text

Namespace AEDB
#Region "   Partial Class AEImport   "

    Partial Public Class AEImport

#Region "   Dictionaries    "

#End Region

#Region "   Map Functions       "

        ''' <summary>
        ''' Builds one new account from an old one; the account whose number equals
        ''' intCapitalGainsAcct is the only one forced to GSTUsed "Y".
        ''' </summary>
        Private Function MapAccounts(ByVal objOld As iclsAccounts, ByVal intCapitalGainsAcct As Integer) As clsGXAccounts

            Dim objNewAccount As clsGXAccounts
            Dim intQuantity As Integer
            Dim intSubCode As Integer

            intQuantity = 0
            intSubCode = 99999999
            ' Trimming writes back into the caller's object, so a description of only spaces
            ' counts as empty in the check below.
            objOld.Description = objOld.Description.Trim

            objNewAccount = New clsGXAccounts
            ' An empty description gets a placeholder message text wrapped in angle brackets, and
            ' an info-only entry records the account number and that placeholder.
            If objOld.Description = String.Empty Then
                objNewAccount.Description = "<" & utlMsg.GetString(3663) & ">"
                Call AddConversionError(utlMsg.GetString(5175, objOld.AcctNo.ToString, objNewAccount.Description), objOld.AcctNo.ToString, menmErrType.intInfoOnly)
            Else
                objNewAccount.Description = objOld.Description
            End If

            With objNewAccount

                .AccountNumber = objOld.AcctNo
                .ClassCode = objOld.ClassCode
                .TypeCode = objOld.TypeCode
                .QuantityLabel = objOld.QuantityLabel
                .CashFlowSections = objOld.CashFlow
                .NextChequeNumber = objOld.NextChequeNumber
                ' Both tax reference codes are resolved to IDs through their providers rather than
                ' copied as codes.
                .T2042CodeID = prvGXT2042Codes.GetIDFromStaticByCodeAndInsert(objOld.T2042Ref)
                ' For business type "C", a positive NISARef takes priority as the T1163 source.
                ' For example, type "C" with NISARef 0 falls back to T1163Ref, and so does any
                ' other business type.
                If mstrBusinessType = "C" AndAlso objOld.NISARef > 0 Then
                    .T1163CodeID = prvGXT1163Codes.GetIDFromStaticByCodeAndInsert(objOld.NISARef)
                Else
                    .T1163CodeID = prvGXT1163Codes.GetIDFromStaticByCodeAndInsert(objOld.T1163Ref)
                End If

                ' The capital gains account is set to "Y" whatever the old flag says; for other
                ' accounts an empty GST flag becomes "N".
                If objOld.AcctNo = intCapitalGainsAcct Then
                    objNewAccount.GSTUsed = "Y"
                ElseIf objOld.GSTUsed = String.Empty Then
                    objNewAccount.GSTUsed = "N"
                Else
                    .GSTUsed = objOld.GSTUsed
                End If
                ' An empty PST flag becomes "N"; any other value is copied unchanged.
                If objOld.PSTUsed = String.Empty Then
                    objNewAccount.PSTUsed = "N"
                Else
                    .PSTUsed = objOld.PSTUsed
                End If

                If objOld.FMMRef = 0 Then
                    .FMPROFarmPlanSection = 0
                Else
                    .FMPROFarmPlanSection = objOld.FMMRef
                End If

                ' Both values are derived by helpers, from the old commodity ID and the old
                ' account number.
                .AgriStabilityCommodityType = GetCommodityTypeByOldCommodityID(objOld.CommodityId)
                .ExpenseCategory = GetExpenseCategory(objOld.AcctNo)

                'added inventory adjustment
                If (objOld.TypeCode = "V" AndAlso (objOld.ClassCode = "D" Or objOld.ClassCode = "S")) Then
                    ' Type "V" accounts of class "D" or "S" take their inventory adjustment
                    ' account straight from mdctAccountMap with no ContainsKey check, so that
                    ' account must already be mapped.
                    .InventoryAdjustmentAccountID = mdctAccountMap.Item(objOld.InvAdjAcct)
                End If

                'PUTC 3.0
                If objOld.TypeCode = "E" Or objOld.TypeCode = "I" Then

                    ' percent business
                    If objOld.PercentBusiness < 100 Then
                        'personal
                        If mdctAccountMap.ContainsKey(objOld.PersonalPortionAcct) Then
                            ' Income and expense accounts used partly for personal purposes are
                            ' linked to their personal portion account only when that account is
                            ' already mapped; otherwise PersonalAccountID is left unset.
                            .PersonalAccountID = mdctAccountMap.Item(objOld.PersonalPortionAcct)
                        End If
                    End If
                End If

                If objOld.ClassCode = "S" Then
                    ' A class "S" account looks for its parent under AccountNumberBase * 100 (for
                    ' example, base 123 gives key 12300), read from the new object after
                    ' AccountNumber was set. The parent is linked only if it was mapped earlier.
                    If mdctAccountMap.ContainsKey(.AccountNumberBase * 100) Then
                        .ParentAccountID = mdctAccountMap.Item(.AccountNumberBase * 100)
                    End If
                End If

                .IsActive = True

                ' An expense account of class "D" or "S" with partial business use but no personal
                ' portion account cannot carry the split. For example, PercentBusiness 80 with
                ' PersonalPortionAcct 0 becomes 100, and the change is logged.
                If objOld.PercentBusiness < 100 AndAlso objOld.PersonalPortionAcct = 0 AndAlso objOld.TypeCode = "E" AndAlso (objOld.ClassCode = "D" Or objOld.ClassCode = "S") Then
                    objNewAccount.PercentBusiness = 100
                    Call AddConversionError(utlMsg.GetString(5182, objOld.AcctNo.ToString, String.Empty), objOld.AcctNo.ToString, menmErrType.intInfoOnly)
                Else
                    objNewAccount.PercentBusiness = objOld.PercentBusiness
                End If
            End With

            Return objNewAccount

        End Function

        '-------------------------

        Private Function MapAgriStabilityAcresPlanted(ByVal objOld As iclsCAISCrop) As clsGXAgriStabilityAcresPlanted

            ' Acres planted are stored against a commodity ID, resolved from the old grouping ID,
            ' for the current fiscal year.
            Dim objNewAcresPlanted As clsGXAgriStabilityAcresPlanted

            objNewAcresPlanted = New clsGXAgriStabilityAcresPlanted

            With objNewAcresPlanted
                .AgriStabilityCommodityID = Me.GetCommodityIDByOldGradeID(objOld.GroupingId)
                .FiscalYearID = mobjCurrentFiscalYear.FiscalYearID
                .Acres = objOld.Acres
            End With

            Return objNewAcresPlanted

        End Function

        '-------------------------

        Private Function MapAgriStabilityAcresPlantedAccount(ByVal objOld As iclsCAISCrop) As clsGXAgriStabilityAcresPlanted

            ' Produces the same record type keyed by account instead of commodity: the crop's
            ' GroupingId is used as an old account number and must be present in mdctAccountMap.
            Dim objNewAcresPlanted As clsGXAgriStabilityAcresPlanted

            objNewAcresPlanted = New clsGXAgriStabilityAcresPlanted

            With objNewAcresPlanted
                .AccountID = mdctAccountMap.Item(objOld.GroupingId)
                .FiscalYearID = mobjCurrentFiscalYear.FiscalYearID
                .Acres = objOld.Acres
            End With

            Return objNewAcresPlanted

        End Function

        '-------------------------

        Private Function MapAgriStabilityAcresUnharvested(ByVal objOld As iclsCAISCropUnsalvageable) As clsGXAgriStabilityAcresUnharvested

            ' Unharvested acres are keyed by the commodity resolved from the old inventory grade
            ' ID, for the current fiscal year.
            Dim objNewAcresUnharvested As clsGXAgriStabilityAcresUnharvested

            objNewAcresUnharvested = New clsGXAgriStabilityAcresUnharvested

            With objNewAcresUnharvested
                .AgriStabilityCommodityID = Me.GetCommodityIDByOldGradeID(objOld.InventoryGradeId)
                .FiscalYearID = mobjCurrentFiscalYear.FiscalYearID
                .Acres = objOld.Acres
            End With

            Return objNewAcresUnharvested

        End Function

        '-------------------------

        Private Function MapAgriStabilityPEIPerishableSales(ByVal objOld As iclsCAISOther) As clsGXAgriStabilityPEIPerishableSales

            Dim objNewPEIPerishableSales As clsGXAgriStabilityPEIPerishableSales
            Dim intOldTransactionId As Integer

            objNewPEIPerishableSales = New clsGXAgriStabilityPEIPerishableSales

            ' KeyValue carries the old transaction detail number and TextValue the payment date as
            ' text; CInt runs before the blank-date check.
            intOldTransactionId = CInt(objOld.KeyValue)
            ' Only this exact text counts as "no date". In that case the function returns Nothing,
            ' so callers must skip a Nothing result. Any other text is parsed with the AppNeutral
            ' culture.
            If objOld.TextValue = "01/01/0001 00:00:00" Then
                Return Nothing
            End If
            With objNewPEIPerishableSales
                ' The transaction detail must already be registered in mdctTransactionDetailsMap.
                .TransactionDetailID = mdctTransactionDetailsMap.Item(intOldTransactionId)
                .FiscalYearID = mobjCurrentFiscalYear.FiscalYearID
                .PaymentDate = Date.Parse(objOld.TextValue, glbCulture.AppNeutral)
            End With

            Return objNewPEIPerishableSales

        End Function

        '-------------------------

        Private Function MapAgriStabilityPEIResaleAccounts(ByVal objOld As iclsCAISOther) As clsGXAgriStabilityPEIResaleAccounts

            Dim objNewPEIResaleAccounts As clsGXAgriStabilityPEIResaleAccounts
            Dim intOldAcctNo As Integer

            objNewPEIResaleAccounts = New clsGXAgriStabilityPEIResaleAccounts

            ' KeyValue holds the old account number as text, converted with CInt and translated
            ' through mdctAccountMap.
            intOldAcctNo = CInt(objOld.KeyValue)
            With objNewPEIResaleAccounts
                .AccountID = mdctAccountMap.Item(intOldAcctNo)
                .FiscalYearID = mobjCurrentFiscalYear.FiscalYearID
            End With

            Return objNewPEIResaleAccounts

        End Function

        '-------------------------

        Private Function MapBankRecHistoryDetails(ByVal objOld As iclsBankRecHistoryDetail) As clsGXBankRecDetails

            Dim objBankRecDetails As clsGXBankRecDetails

            objBankRecDetails = New clsGXBankRecDetails

            ' A detail line with a transaction detail number of zero or less is not tied to a
            ' transaction and keeps TransactionDetailID unset. A positive number must already be
            ' mapped.
            If objOld.TransactionDetailNo > 0 Then
                objBankRecDetails.TransactionDetailID = mdctTransactionDetailsMap.Item(objOld.TransactionDetailNo)
            End If
            ' The parent history must already be mapped, so MapBankRecHistory results have to be
            ' registered in mdctBankRecMap before details are mapped.
            objBankRecDetails.BankRecID = mdctBankRecMap.Item(objOld.BankRecHistoryNo)
            objBankRecDetails.TransactionDate = objOld.DateFld
            objBankRecDetails.Reference = objOld.Number
            objBankRecDetails.Description = objOld.Description
            objBankRecDetails.Column = objOld.Column
            objBankRecDetails.Amount = objOld.Amount
            ' The cleared flag is stored as text in the old record and converted to a Boolean.
            objBankRecDetails.ItemCleared = ConvertStringToBoolean(objOld.ItemCleared)

            Return objBankRecDetails

        End Function

        '-------------------------

        Private Function MapBankRecHistory(ByVal objOld As iclsBankRecHistory) As clsGXBankRecs

            Dim objBankRecs As clsGXBankRecs

            objBankRecs = New clsGXBankRecs

            ' A bank date whose year is below cnsYearMin is replaced by mdtmMinimumDate and logged
            ' under the history number.
            If objOld.BankDate.Year < cnsYearMin Then
                objBankRecs.BankDate = mdtmMinimumDate
                Call AddConversionError(utlMsg.GetString(5173, objOld.BankAcctNo.ToString), objOld.BankRecHistoryNo.ToString, menmErrType.intInfoOnly)
            Else
                objBankRecs.BankDate = objOld.BankDate
            End If
            ' The bank account must already exist in mdctAccountMap.
            objBankRecs.BankAccountID = mdctAccountMap.Item(objOld.BankAcctNo)
            objBankRecs.BankBalance = objOld.BankBal
            objBankRecs.AccountBalance = objOld.AccountBal
            objBankRecs.Deposits = objOld.Deposits
            objBankRecs.Withdrawals = objOld.Withdrawals

            Return objBankRecs

        End Function

        '-------------------------

        Private Function MapBankRecSettings(ByVal objOld As iclsBankRecInfo) As clsGXBankRecSettings

            Dim objOutBankRecSettings As clsGXBankRecSettings

            objOutBankRecSettings = New clsGXBankRecSettings

            ' Settings are stored per bank account, so the old bank account number must already be
            ' mapped.
            objOutBankRecSettings.BankAccountID = mdctAccountMap.Item(objOld.BankAcctNo)
            objOutBankRecSettings.BankDate = objOld.BankDate
            objOutBankRecSettings.BankBalance = objOld.BankBal
            ' A year below cnsYearMin is clamped to mdtmMinimumDate, and the log entry is keyed by
            ' the bank account number.
            If objOld.BankDate.Year < cnsYearMin Then
                objOutBankRecSettings.BankDate = mdtmMinimumDate
                Call AddConversionError(utlMsg.GetString(5173, objOld.BankAcctNo.ToString), objOld.BankAcctNo.ToString, menmErrType.intInfoOnly)
            Else
                objOutBankRecSettings.BankDate = objOld.BankDate
            End If

            Return objOutBankRecSettings

        End Function

        '-------------------------

        Private Function MapBenchmarkingSettings(ByVal objOld As iclsBenchmarking) As clsGXBenchmarkingSettings

            Dim objBenchmarkingSettings As clsGXBenchmarkingSettings

            objBenchmarkingSettings = New clsGXBenchmarkingSettings

            With objBenchmarkingSettings

                ' Most settings copy straight across; the Show and flag fields arrive as text and
                ' go through ConvertStringToBoolean.
                .FinancialRatiosAccountingMethod = objOld.FinancialRatiosAccountingMethod
                .FinancialRatiosBalanceSource = objOld.FinancialRatiosBalanceSource
                .FinancialRatiosEndDate = objOld.FinancialRatiosEndDate
                .FinancialRatiosShowFiveYear = ConvertStringToBoolean(objOld.FinancialRatiosShowFiveYear)

                .ProductionUnitCostingReportType = objOld.ProductionUnitCostingReportType
                .ProductionUnitCostingMethod = objOld.ProductionUnitCostingMethod
                .ProductionUnitCostingQuantity = CInt(objOld.ProductionUnitCostingQuantity)
                .ProductionUnitCostingQuantityLabel = objOld.ProductionUnitCostingQuantityLabel
                .ProductionUnitCostingShowFiveYear = ConvertStringToBoolean(objOld.ProductionUnitCostingShowFiveYear)
                ' The costing fiscal year always comes from the fiscal year currently being
                ' imported, not from the old record.
                .ProductionUnitCostingFiscalYearID = mobjCurrentFiscalYear.FiscalYearID

                .AverageSalePriceStartDate = objOld.AverageSalePriceStartDate
                .AverageSalePriceEndDate = objOld.AverageSalePriceEndDate
                .AverageSalePriceShowZero = ConvertStringToBoolean(objOld.AverageSalePriceShowZero)
                .AverageSalePriceShowFiveYear = ConvertStringToBoolean(objOld.AverageSalePriceShowFiveYear)

                .EfficiencyMeasuresShowFiveYear = ConvertStringToBoolean(objOld.EfficiencyMeasuresShowFiveYear)
                .EfficiencyMeasuresAccountingMethod = objOld.EfficiencyMeasuresAccountingMethod
                .EfficiencyMeasuresShowChart = ConvertStringToBoolean(objOld.EfficiencyMeasuresShowChart)

                ' A commodity is linked only for a positive old ID, which must then be present in
                ' mdctCommodityMap.
                If objOld.CostOfProductionCommodityId > 0 Then
                    .CostOfProductionCommodityID = mdctCommodityMap.Item(objOld.CostOfProductionCommodityId)
                End If

                ' Quantities below 1, including zero and negatives, become 1. Otherwise CInt
                ' rounds them, so 2.6 becomes 3.
                If objOld.CostOfProductionQuantity < 1 Then
                    .CostOfProductionQuantity = 1
                Else
                    .CostOfProductionQuantity = CInt(objOld.CostOfProductionQuantity)
                End If

                ' The crop year is the calendar year in which the current fiscal year ends.
                .CostOfProductionCropYear = mobjCurrentFiscalYear.FiscalYearEnd.Year

            End With

            Return objBenchmarkingSettings

        End Function

        '-------------------------

        Private Function MapBenefits(ByVal objOld As iclsBenefits) As clsGXBenefits

            Dim objNewBenefits As clsGXBenefits

            objNewBenefits = New clsGXBenefits

            ' Descriptions come from the old Name field, and the taxable code is converted to a
            ' Boolean.
            objNewBenefits.Description = objOld.Name
            objNewBenefits.T4Box = objOld.T4BoxNo
            objNewBenefits.RL1Box = objOld.RL1BoxNo
            objNewBenefits.IsTaxable = ConvertStringToBoolean(objOld.TaxableCode)
            ' An expense account is linked only for a positive old account number.
            If objOld.ExpenseAcctNo > 0 Then
                objNewBenefits.ExpenseAccountID = mdctAccountMap.Item(objOld.ExpenseAcctNo)
            End If
            objNewBenefits.HSF = ConvertStringToBoolean(objOld.HSF)
            objNewBenefits.WCB = objOld.WCB
            ' Every converted benefit starts active.
            objNewBenefits.IsActive = True

            Return objNewBenefits

        End Function

        '-------------------------

        Private Function MapDeductions(ByVal objOld As iclsDeductions) As clsGXDeductions

            Dim objNewDeduction As clsGXDeductions

            objNewDeduction = New clsGXDeductions

            objNewDeduction.Description = objOld.Name
            objNewDeduction.T4Box = objOld.T4BoxNo
            objNewDeduction.RL1Box = objOld.RL1BoxNo
            ' The deduction type ID is looked up in the static CRA source table using the old
            ' SourceDeduction value as the index.
            objNewDeduction.DeductionType = mgrGXStatic.StCRASource(objOld.SourceDeduction).ID
            objNewDeduction.Tag = objOld.Tag
            objNewDeduction.MaxAnnualContribution = objOld.MaxAnnualContribution
            objNewDeduction.EmployerShareRate = objOld.EmpShareRate
            ' Each of the four account links is set only when its old number is non-zero; a
            ' non-zero number must already be in mdctAccountMap.
            If objOld.EmpExpAcctNo <> 0 Then
                objNewDeduction.EmployerShareExpenseAccountID = mdctAccountMap.Item(objOld.EmpExpAcctNo)
            End If
            If objOld.ExpenseAcctNo <> 0 Then
                objNewDeduction.ExpenseAccountID = mdctAccountMap.Item(objOld.ExpenseAcctNo)
            End If
            If objOld.IncomeAcctNo <> 0 Then
                objNewDeduction.IncomeAccountID = mdctAccountMap.Item(objOld.IncomeAcctNo)
            End If
            If objOld.LiabilityAcctNo <> 0 Then
                objNewDeduction.LiabilityAccountID = mdctAccountMap.Item(objOld.LiabilityAcctNo)
            End If
            objNewDeduction.IsActive = True

            Return objNewDeduction

        End Function

        '-------------------------

        Private Function MapPayTypes(ByVal objOld As iclsPayTypes) As clsGXPayTypes

            Dim objNewPayType As clsGXPayTypes

            objNewPayType = New clsGXPayTypes

            objNewPayType.Description = objOld.Name
            objNewPayType.T4Box = objOld.T4BoxNo
            objNewPayType.RL1Box = objOld.RL1BoxNo
            ' A zero expense account number leaves ExpenseAccountID unset; the HSF and
            ' Vacationable flags are converted from text.
            If objOld.ExpenseAcctNo <> 0 Then
                objNewPayType.ExpenseAccountID = mdctAccountMap.Item(objOld.ExpenseAcctNo)
            End If
            objNewPayType.HSF = ConvertStringToBoolean(objOld.HSF)
            objNewPayType.WCB = objOld.WCB
            objNewPayType.Vacationable = ConvertStringToBoolean(objOld.Vacationable)
            objNewPayType.IsActive = True

            Return objNewPayType

        End Function

        '-------------------------

        Private Function MapEmployees(ByVal objOld As iclsEmployees) As clsGXEmployees

            Dim objNewEmployee As clsGXEmployees

            objNewEmployee = New clsGXEmployees

            ' An empty employee number becomes "0", logged with the employee's name and keyed by
            ' the old EmployeeNo.
            If objOld.EmployeeNumber = String.Empty Then
                objNewEmployee.EmployeeNumber = "0"
                Call AddConversionError(utlMsg.GetString(5186, objOld.FirstName & " " & objOld.LastName), objOld.EmployeeNo.ToString, menmErrType.intInfoOnly)
            Else
                objNewEmployee.EmployeeNumber = objOld.EmployeeNumber
            End If

            ' Names are trimmed in the caller's object, so names of only spaces are treated as
            ' empty.
            objOld.FirstName = objOld.FirstName.Trim

            ' An empty first name takes a fixed message text, and the log entry includes the last
            ' name.
            If objOld.FirstName = String.Empty Then
                objNewEmployee.FirstName = utlMsg.GetString(5245)
                Call AddConversionError(utlMsg.GetString(5331, objOld.LastName.Trim, objNewEmployee.FirstName))
            Else
                objNewEmployee.FirstName = objOld.FirstName
            End If

            objOld.LastName = objOld.LastName.Trim

            ' An empty last name takes the same fallback text. The log uses the first name already
            ' resolved above, so it may be the fallback too.
            If objOld.LastName = String.Empty Then
                objNewEmployee.LastName = utlMsg.GetString(5245)
                Call AddConversionError(utlMsg.GetString(5332, objNewEmployee.FirstName, objNewEmployee.LastName))
            Else
                objNewEmployee.LastName = objOld.LastName
            End If
            objNewEmployee.Tag = objOld.Tag
            objNewEmployee.MiddleInitial = objOld.MiddleInitial
            objNewEmployee.Address1 = objOld.Address1
            objNewEmployee.Address2 = objOld.Address2
            objNewEmployee.City = objOld.Town
            ' Province and TaxTable both go through ConvertProvinceCode, and phone and fax numbers
            ' are stripped of formatting.
            objNewEmployee.Province = ConvertProvinceCode(objOld.Province)
            objNewEmployee.PostalCode = objOld.PostalCode
            objNewEmployee.PhoneNumber = utlCmn.StripPhoneFormat(objOld.Phone)
            objNewEmployee.FaxNumber = utlCmn.StripPhoneFormat(objOld.Fax)
            objNewEmployee.SIN = objOld.SIN
            objNewEmployee.SINExpiryDate = objOld.SINExpiryDate
            objNewEmployee.UseDefaultDeductionAmounts = ConvertStringToBoolean(objOld.UseDefDedAmts)
            objNewEmployee.DateOfBirth = objOld.DateOfBirth
            objNewEmployee.DateHired = objOld.DateHired
            ' Comparing with Nothing tests for the default Date value, so an unset termination
            ' date leaves DateTerminated untouched.
            If objOld.DateTerminated <> Nothing Then
                ' A termination date on or before the hire date is replaced by the hire date and
                ' logged; only a strictly later date is copied.
                If objOld.DateTerminated > objOld.DateHired Then
                    objNewEmployee.DateTerminated = objOld.DateTerminated
                Else
                    objNewEmployee.DateTerminated = objNewEmployee.DateHired
                    Call AddConversionError(utlMsg.GetString(5183, objNewEmployee.FirstName & " " & objNewEmployee.LastName), objOld.EmployeeNo.ToString, menmErrType.intInfoOnly)
                End If
            End If
            objNewEmployee.TaxTable = ConvertProvinceCode(objOld.TaxTable)
            ' PayCycle is stored as the string form of the old value.
            objNewEmployee.PayCycle = objOld.PayCycle.ToString
            objNewEmployee.Status = objOld.Status
            objNewEmployee.RetainVacationPay = objOld.RetainVacationPay
            objNewEmployee.AccruedVacationPay = objOld.AccruedVacationPay
            ' A zero vacation expense account leaves the field unset. A non-zero account that is
            ' not in the map is stored as "0" instead of failing the lookup.
            If objOld.VacationExpAcctNo <> 0 Then
                If mdctAccountMap.ContainsKey(objOld.VacationExpAcctNo) Then
                    objNewEmployee.VacationPayExpenseAccountID = mdctAccountMap.Item(objOld.VacationExpAcctNo)
                Else
                    objNewEmployee.VacationPayExpenseAccountID = "0"
                End If
            End If
            ' A negative accrued advance is logged with its amount and keyed by EmployeeNumber;
            ' only non-negative amounts are copied to the new employee.
            If objOld.AccruedAdvances < 0 Then
                Call AddConversionError(utlMsg.GetString(5324, objOld.FirstName & " " & objOld.LastName, objOld.AccruedAdvances.ToString), objOld.EmployeeNumber, menmErrType.intInfoOnly)
                objOld.AccruedAdvances = 0
            Else
                objNewEmployee.AccruedAdvances = objOld.AccruedAdvances
            End If
            objNewEmployee.VacationOnVacationPay = ConvertStringToBoolean(objOld.VacationOnVacationPay)
            objNewEmployee.TD1ClaimProvincial = objOld.TD1ClaimP
            objNewEmployee.TD1ClaimFederal = objOld.TD1ClaimF
            objNewEmployee.RL1Number = objOld.RL1Number
            objNewEmployee.RL1BoxOSource = objOld.RL1BoxOSource
            objNewEmployee.RPPRegistrationNumber = objOld.RPPRegistrationNumber
            objNewEmployee.WCBRate = objOld.WCBRate

            Return objNewEmployee

        End Function

        '-------------------------

        Private Function MapEmployeeBenefits(ByVal objOld As iclsEmployeeBenefits) As clsGXEmployeeBenefits

            Dim objNewEmployeeBenefits As clsGXEmployeeBenefits

            objNewEmployeeBenefits = New clsGXEmployeeBenefits

            ' The employee and benefit must both already be mapped, so employees and benefits are
            ' converted before their links.
            objNewEmployeeBenefits.EmployeeID = mdctPayrollEmployeesMap.Item(objOld.EmployeeNo)
            objNewEmployeeBenefits.BenefitID = mdctPayrollBenefitsMap.Item(objOld.BenefitNo)
            objNewEmployeeBenefits.Amount = objOld.Amount

            Return objNewEmployeeBenefits

        End Function

        '-------------------------

        Private Function MapEmployeeDeductions(ByVal objOld As iclsEmployeeDeductions) As clsGXEmployeeDeductions

            Dim objNewEmployeeDeduction As clsGXEmployeeDeductions

            objNewEmployeeDeduction = New clsGXEmployeeDeductions

            ' The employee and deduction must both already be registered in their payroll maps.
            objNewEmployeeDeduction.EmployeeID = mdctPayrollEmployeesMap.Item(objOld.EmployeeNo)
            objNewEmployeeDeduction.DeductionID = mdctPayrollDeductionsMap.Item(objOld.DeductionNo)
            objNewEmployeeDeduction.Amount = objOld.Amount

            Return objNewEmployeeDeduction

        End Function

        '-------------------------

        Private Function MapEmployeePayTypes(ByVal objOld As iclsEmployeePayTypes) As clsGXEmployeePayTypes

            Dim objNewEmployeePayType As clsGXEmployeePayTypes

            objNewEmployeePayType = New clsGXEmployeePayTypes

            ' The old Hours value becomes Quantity, and both the employee and pay type keys must
            ' already be mapped.
            objNewEmployeePayType.EmployeeID = mdctPayrollEmployeesMap.Item(objOld.EmployeeNo)
            objNewEmployeePayType.PayTypeID = mdctPayrollPayTypesMap.Item(objOld.PayTypeNo)
            objNewEmployeePayType.Quantity = objOld.Hours
            objNewEmployeePayType.Rate = objOld.Rate

            Return objNewEmployeePayType

        End Function

        '-------------------------

        Private Function MapBudget(ByVal objOld As iclsBudget, ByVal strFiscalYearID As String, ByVal dteStartingMonth As Date, ByVal intDiffBetweenMonths As Integer) As clsGXBudget

            Dim objNewBudget As clsGXBudget
            Dim decPeriodValue As Decimal
            Dim intCounter As Integer

            objNewBudget = New clsGXBudget

            objNewBudget.FiscalYearID = strFiscalYearID
            ' The budget's account must already be in mdctAccountMap.
            objNewBudget.AccountID = mdctAccountMap.Item(objOld.AcctNo)

            ' Period n+1 of the old budget goes into the calendar month reached by adding n months
            ' to dteStartingMonth. For example, a start in month 4 with intDiffBetweenMonths 11
            ' puts P1 in Apr, P9 in Dec, P10 in Jan and P12 in Mar. A smaller difference leaves
            ' the later calendar months unassigned.
            For intCounter = 0 To intDiffBetweenMonths
                Select Case intCounter
                    Case 0
                        decPeriodValue = objOld.P1
                    Case 1
                        decPeriodValue = objOld.P2
                    Case 2
                        decPeriodValue = objOld.P3
                    Case 3
                        decPeriodValue = objOld.P4
                    Case 4
                        decPeriodValue = objOld.P5
                    Case 5
                        decPeriodValue = objOld.P6
                    Case 6
                        decPeriodValue = objOld.P7
                    Case 7
                        decPeriodValue = objOld.P8
                    Case 8
                        decPeriodValue = objOld.P9
                    Case 9
                        decPeriodValue = objOld.P10
                    Case 10
                        decPeriodValue = objOld.P11
                    Case 11
                        decPeriodValue = objOld.P12
                End Select
                Call MapBudgetMonth(objNewBudget, dteStartingMonth.AddMonths(intCounter).Month, decPeriodValue)
            Next intCounter

            Return objNewBudget

        End Function

        '-------------------------

        Private Sub MapBudgetMonth(ByVal objBudget As clsGXBudget, ByVal intMonth As Integer, ByVal decPeriodValue As Decimal)

            ' Writes into the budget object passed in. Months come from Date.Month, so they are
            ' always 1 through 12.
            Select Case intMonth
                Case 1
                    objBudget.Jan = decPeriodValue
                Case 2
                    objBudget.Feb = decPeriodValue
                Case 3
                    objBudget.Mar = decPeriodValue
                Case 4
                    objBudget.Apr = decPeriodValue
                Case 5
                    objBudget.May = decPeriodValue
                Case 6
                    objBudget.Jun = decPeriodValue
                Case 7
                    objBudget.Jul = decPeriodValue
                Case 8
                    objBudget.Aug = decPeriodValue
                Case 9
                    objBudget.Sep = decPeriodValue
                Case 10
                    objBudget.Oct = decPeriodValue
                Case 11
                    objBudget.Nov = decPeriodValue
                Case 12
                    objBudget.Dec = decPeriodValue
            End Select

        End Sub

        '-------------------------

        Private Function MapBusinessInformation(ByVal objOld As iclsBusinessInfo) As clsGXBusinessInformation

            Dim objNewBusinessInfo As clsGXBusinessInformation

            objNewBusinessInfo = New clsGXBusinessInformation

            ' The old record has only a company name, so the personal name fields are set empty.
            objNewBusinessInfo.FirstName = String.Empty
            objNewBusinessInfo.LastName = String.Empty
            objNewBusinessInfo.CompanyName = objOld.Name
            objNewBusinessInfo.Address1 = objOld.Address1
            objNewBusinessInfo.Address2 = objOld.Address2
            objNewBusinessInfo.City = objOld.Town
            objNewBusinessInfo.Province = ConvertProvinceCode(objOld.Province)
            objNewBusinessInfo.PostalCode = objOld.PostalCode
            objNewBusinessInfo.PhoneNumberDay = utlCmn.StripPhoneFormat(objOld.Phone)
            objNewBusinessInfo.PhoneNumberEvening = utlCmn.StripPhoneFormat(objOld.PhoneEvening)
            objNewBusinessInfo.FaxNumber = utlCmn.StripPhoneFormat(objOld.Fax)
            objNewBusinessInfo.EMail = objOld.EMail
            objNewBusinessInfo.TypeOfBusiness = objOld.TypeOfBusiness
            objNewBusinessInfo.QuebecEnterpriseNumber = objOld.QuebecEnterpriseNumber
            objNewBusinessInfo.GSTRate = objOld.GSTRate
            objNewBusinessInfo.PSTRate = objOld.PSTRate
            objNewBusinessInfo.GSTRegistrationNumber = objOld.GSTRegistrationNo
            objNewBusinessInfo.PSTRegistrationNumber = objOld.PSTRegistrationNo
            objNewBusinessInfo.CurrentFiscalYearID = mobjCurrentFiscalYear.FiscalYearID
            objNewBusinessInfo.StartupDate = objOld.StartupDate

            ' This stored business type is what MapAccounts checks for "C", so business
            ' information has to be mapped before accounts.
            mstrBusinessType = objNewBusinessInfo.TypeOfBusiness

            ' Empty GST and PST names fall back to the first static text entry for that tax, and
            ' each substitution is logged.
            If objOld.GSTName = String.Empty Then
                objNewBusinessInfo.GSTName = mgrGXStatic.StText(mgrGXStatic.genmIStatic.GSTName, 1)
                Call AddConversionError(utlMsg.GetString(5177, objNewBusinessInfo.GSTName))
            Else
                objNewBusinessInfo.GSTName = objOld.GSTName
            End If

            If objOld.PSTName = String.Empty Then
                objNewBusinessInfo.PSTName = mgrGXStatic.StText(mgrGXStatic.genmIStatic.PSTName, 1)
                Call AddConversionError(utlMsg.GetString(5178, objNewBusinessInfo.PSTName))
            Else
                objNewBusinessInfo.PSTName = objOld.PSTName
            End If

            ' An empty PST basis defaults to "A" and an empty PST detail to "C"; both defaults are
            ' logged.
            If objOld.PSTBasis = String.Empty Then
                objNewBusinessInfo.PSTBasis = "A"
                Call AddConversionError(utlMsg.GetString(5179, objNewBusinessInfo.PSTBasis))
            Else
                objNewBusinessInfo.PSTBasis = objOld.PSTBasis
            End If

            If objOld.PSTDetail = String.Empty Then
                objNewBusinessInfo.PSTDetail = "C"
                Call AddConversionError(utlMsg.GetString(5180, objNewBusinessInfo.PSTDetail))
            Else
                objNewBusinessInfo.PSTDetail = objOld.PSTDetail
            End If

            Return objNewBusinessInfo

        End Function

        '-------------------------

        Private Function MapCapitalAssetFairMarketValues(ByVal objOld As iclsCapitalAssets) As clsGXCapitalAssetFairMarketValues

            Dim objCapitalAssetFairMarketValues As clsGXCapitalAssetFairMarketValues

            objCapitalAssetFairMarketValues = New clsGXCapitalAssetFairMarketValues

            ' An asset purchased before cnsYearMin gets that year; any other asset gets the year
            ' in which the current fiscal year ends. In both cases the month comes from the
            ' purchase date.
            If objOld.PurchaseDate.Year < cnsYearMin Then
                objCapitalAssetFairMarketValues.Year = cnsYearMin
            Else
                objCapitalAssetFairMarketValues.Year = mobjCurrentFiscalYear.FiscalYearEnd.Year
            End If
            objCapitalAssetFairMarketValues.Month = objOld.PurchaseDate.Month
            ' The asset must already be in mdctCapitalAssetMap, so MapCapitalAssets results are
            ' registered before fair market values are mapped.
            objCapitalAssetFairMarketValues.CapitalAssetID = mdctCapitalAssetMap.Item(objOld.AssetNo)
            objCapitalAssetFairMarketValues.TotalValue = objOld.MarketValue

            Return objCapitalAssetFairMarketValues

        End Function

        '-------------------------

        Private Function MapCapitalAssets(ByVal objOld As iclsCapitalAssets) As clsGXCapitalAssets

            Dim objNewAsset As clsGXCapitalAssets

            objNewAsset = New clsGXCapitalAssets

            ' Class "10.1" schedules are kept per asset number, while all other classes share one
            ' schedule per class string. When no entry is found, CCAScheduleID stays unset.
            If objOld.CCAClass = "10.1" Then
                If mdctCCASchedule101Map.ContainsKey(objOld.AssetNo) Then
                    objNewAsset.CCAScheduleID = mdctCCASchedule101Map.Item(objOld.AssetNo)
                End If
            Else
                If mdctCCAScheduleMap.ContainsKey(objOld.CCAClass) Then
                    objNewAsset.CCAScheduleID = mdctCCAScheduleMap.Item(objOld.CCAClass)
                End If
            End If

            ' A purchase date earlier than mdtmMinimumDate is clamped to it and logged with the
            ' asset description.
            If objOld.PurchaseDate < mdtmMinimumDate Then
                objNewAsset.PurchaseDate = mdtmMinimumDate
                Call AddConversionError(utlMsg.GetString(5164, objOld.AssetDescription), objOld.AssetNo.ToString, menmErrType.intInfoOnly)
            Else
                objNewAsset.PurchaseDate = objOld.PurchaseDate
            End If

            ' A negative original cost becomes 0 and is logged.
            If objOld.OriginalCost < 0 Then
                objNewAsset.OriginalCost = 0
                Call AddConversionError(utlMsg.GetString(5242, objOld.AssetDescription), objOld.AssetNo.ToString, menmErrType.intInfoOnly)
            Else
                objNewAsset.OriginalCost = objOld.OriginalCost
            End If

            ' Trimming modifies the caller's object, so a description of only spaces is treated as
            ' empty.
            objOld.AssetDescription = objOld.AssetDescription.Trim

            If objOld.AssetDescription = String.Empty Then
                objNewAsset.Description = utlMsg.GetString(5245)
                Call AddConversionError(utlMsg.GetString(5306, objNewAsset.Description))
            Else
                objNewAsset.Description = objOld.AssetDescription
            End If
            objNewAsset.SerialNumber = objOld.SerialNo
            objNewAsset.GSTPaid = objOld.GSTPaid
            objNewAsset.ScreenPSTAmount = objOld.ScreenPSTAmount
            objNewAsset.PSTPaid = objOld.PSTPaid
            objNewAsset.AssetLife = objOld.AssetLife
            objNewAsset.SalvageValue = objOld.SalvageValue
            objNewAsset.ManagementDepreciationRate = objOld.DepreciationRate
            objNewAsset.NetBookValue = objOld.NetBookValue

            'If the CCA class is 10.1 then the business percent needs to be set to 100 in the GXDB
            If objOld.CCAClass = "10.1" And objOld.BusinessPercent < 100 Then
                objNewAsset.BusinessPercent = 100
            Else
                objNewAsset.BusinessPercent = objOld.BusinessPercent
                If mdctAccountMap.ContainsKey(objOld.PersonalPortionAcct) Then
                    objNewAsset.PersonalDrawingAccountID = mdctAccountMap.Item(objOld.PersonalPortionAcct)
                End If
            End If

            objNewAsset.Tag = String.Empty

            ' An adjusted cost above 99999999.99 is replaced by the old original cost and logged
            ' with that limit. A negative adjusted cost becomes 0. For example, 100000000.00 is
            ' replaced by OriginalCost.
            If objOld.AdjustedCost > 99999999.99D Then
                objNewAsset.AdjustedCost = objOld.OriginalCost
                AddConversionError(utlMsg.GetString(5172, objOld.AssetDescription, (99999999.99D).ToString), objOld.AssetNo.ToString, menmErrType.intInfoOnly)
            ElseIf objOld.AdjustedCost < 0 Then
                objNewAsset.AdjustedCost = 0
                AddConversionError(utlMsg.GetString(5243, objOld.AssetDescription), objOld.AssetNo.ToString, menmErrType.intInfoOnly)
            Else
                objNewAsset.AdjustedCost = objOld.AdjustedCost
            End If

            Return objNewAsset

        End Function

        '-------------------------

#End Region

    End Class

#End Region

End Namespace
