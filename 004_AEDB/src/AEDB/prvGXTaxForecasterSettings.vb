' Persists clsGXTaxForecasterSettings objects in the [TaxForecasterSettings] table of a SQL Server
' Compact database, mapping 100 columns one-to-one to object properties. SQL text is built by
' string concatenation and run through the shared glbConnections.Connection, with each value
' formatted by utlData.DbString, or by DbStringFK for FiscalYearID. Every read goes through
' GetSelectString, GetDataReader and then MapToObject, which fills the object by column position,
' so the column order in the select list is the contract that all list, dictionary and key lookups
' rely on. Writes and deletes locate a row by TaxForecasterID, while RowID is only a second lookup
' key.
Imports System.Data.SqlServerCe

Namespace AEDB
''' <summary>
''' Shared-only data-access class for one table. Keep the column lists in Insert, Update and
''' GetSelectString and the indexes in MapToObject in the same order: adding, removing or reordering
''' a column in one place but not the others silently shifts values into the wrong properties.
''' </summary>
Friend Class prvGXTaxForecasterSettings

	''' <summary>
	''' Adds one row built from every property of obj and returns the count reported by
	''' Connection.Execute, which QuickInsert reads as success when it is above zero.
	''' </summary>
	Public Shared Function Insert(ByRef obj as clsGXTaxForecasterSettings) As Integer
		' Missing keys are generated before the SQL is built, and they are assigned on the passed
		' object so the caller can read them afterwards. In VB a Nothing string compares equal to
		' String.Empty, so a Nothing key is replaced as well.
		If Obj.RowID = String.Empty Then Obj.RowID = glbConnections.Connection.GetGuid
		If Obj.TaxForecasterID = String.Empty Then Obj.TaxForecasterID = glbConnections.Connection.GetGuid

		Dim strInsert as String = "INSERT INTO [TaxForecasterSettings] ("
		strInsert &= "[RowID],"
		strInsert &= "[TaxForecasterID],"
		strInsert &= "[FiscalYearID],"
		strInsert &= "[Name],"
		strInsert &= "[ProvinceOfResidence],"
		strInsert &= "[YearOfBirth],"
		strInsert &= "[MaritalStatus],"
		strInsert &= "[ForecastIncome],"
		strInsert &= "[ForecastExpense],"
		strInsert &= "[ForecastCAClass],"
		strInsert &= "[ForecastCAPurchaseCost],"
		strInsert &= "[ForecastCASaleProceeds],"
		strInsert &= "[ForecastCAPurchaseDepExp],"
		strInsert &= "[ForecastCASaleDepExp],"
		strInsert &= "[DepreciationRate],"
		strInsert &= "[ForecastDepreciationRate],"
		strInsert &= "[AccountingMethod],"
		strInsert &= "[NetSelfEmpIncome],"
		strInsert &= "[T4GrossIncome],"
		strInsert &= "[CPPIncome],"
		strInsert &= "[OASIncome],"
		strInsert &= "[OASIncomeTaxDeducted],"
		strInsert &= "[Dividends],"
		strInsert &= "[Interest],"
		strInsert &= "[TaxableEligibleCapitalGains],"
		strInsert &= "[NetRentalIncome],"
		strInsert &= "[NetMiscTaxableIncome],"
		strInsert &= "[T4CPPContributions],"
		strInsert &= "[T4UnionDues],"
		strInsert &= "[T4CharitableDonations],"
		strInsert &= "[T4IncomeTaxDeductions],"
		strInsert &= "[CapitalGainExemptionUsed],"
		strInsert &= "[RRSPIncome],"
		strInsert &= "[ForecastRRSPIncome],"
		strInsert &= "[PrepaidTaxes],"
		strInsert &= "[TotalCapitalGainLoss],"
		strInsert &= "[CapitalLossThisYear],"
		strInsert &= "[CapitalLossNextYear],"
		strInsert &= "[PensionIncomeQual],"
		strInsert &= "[PensionIncomeNonQual],"
		strInsert &= "[OtherIncome],"
		strInsert &= "[TotalIncome],"
		strInsert &= "[RRSPContributions],"
		strInsert &= "[ForecastRRSPContributions],"
		strInsert &= "[EarnedIncomeLastYear],"
		strInsert &= "[T4PensionAdjustment],"
		strInsert &= "[UnusedRRSPContributions],"
		strInsert &= "[RRSPContributionsUnclaimed],"
		strInsert &= "[RRSPContributionsClaimed],"
		strInsert &= "[UnionDues],"
		strInsert &= "[ChildCareExp],"
		strInsert &= "[CarryingCharges],"
		strInsert &= "[SocialBenefitsRepaidOAS],"
		strInsert &= "[TotalSocialBenefitsRepaid],"
		strInsert &= "[OtherTaxDeductions],"
		strInsert &= "[TotalOtherDeductions],"
		strInsert &= "[NetIncome],"
		strInsert &= "[AvailableCGDeduction],"
		strInsert &= "[CGDeduction],"
		strInsert &= "[OtherRefundableDeductions],"
		strInsert &= "[TaxableIncome],"
		strInsert &= "[SpouseNetIncome],"
		strInsert &= "[TuitionFees],"
		strInsert &= "[MonthsFullTimeAtSchool],"
		strInsert &= "[MonthsPartTimeAtSchool],"
		strInsert &= "[OtherCharitableDonations],"
		strInsert &= "[TotalMedicalExpenses],"
		strInsert &= "[DisabilityAmount],"
		strInsert &= "[CPPOverpayment],"
		strInsert &= "[CPPPayable],"
		strInsert &= "[ClaimableTuitionFees],"
		strInsert &= "[AllowableMedicalExp],"
		strInsert &= "[OtherNonRefundableCredits],"
		strInsert &= "[AllowableCharitableDonations],"
		strInsert &= "[TotalNonRefundableCredits],"
		strInsert &= "[FederalDividendTaxCredit],"
		strInsert &= "[BasicFederalTax],"
		strInsert &= "[FederalPoliticalContribution],"
		strInsert &= "[InvestmentTaxCredit],"
		strInsert &= "[OtherFederalCredits],"
		strInsert &= "[TotalLessOtherFederalCredits],"
		strInsert &= "[FederalIndividualSurtax],"
		strInsert &= "[ProvincialTaxCreditsRebates],"
		strInsert &= "[NetProvincialTaxPayable],"
		strInsert &= "[CPPPayableSocialBenefitsRepayment],"
		strInsert &= "[TotalTaxesPayable],"
		strInsert &= "[TotalPrepaidTaxes],"
		strInsert &= "[TotalOverpayments],"
		strInsert &= "[TotalOtherCredits],"
		strInsert &= "[BalanceDue],"
		strInsert &= "[EIBenefits],"
		strInsert &= "[T4EIContributions],"
		strInsert &= "[SocialBenefitsRepaidEI],"
		strInsert &= "[EICalculatedOverpayment],"
		strInsert &= "[TotalFedNonRefundableCredits],"
		strInsert &= "[TotalProvNonRefundableCredits],"
		strInsert &= "[QuebecAbatement],"
		strInsert &= "[NumberOfDependants],"
		strInsert &= "[HealthServicesFundDue],"
		' The column list closes here and VALUES opens in the same statement string.
		' PrescriptionDrugPlanPremium is the last of the 100 columns, so it has no trailing comma.
		strInsert &= "[PrescriptionDrugPlanPremium]) VALUES ("
		' RowID and TaxForecasterID were filled above if they were blank, so both always carry a
		' value when this text is built.
		strInsert &= utlData.DbString(obj.RowID) & ","
		strInsert &= utlData.DbString(obj.TaxForecasterID) & ","
		' FiscalYearID is the one column formatted with DbStringFK instead of DbString. The same
		' helper is used in Update and in every FiscalYearID filter below, so stored values and
		' lookup values are formatted the same way.
		strInsert &= utlData.DbStringFK(obj.FiscalYearID) & ","
		strInsert &= utlData.DbString(obj.Name) & ","
		strInsert &= utlData.DbString(obj.ProvinceOfResidence) & ","
		strInsert &= utlData.DbString(obj.YearOfBirth) & ","
		strInsert &= utlData.DbString(obj.MaritalStatus) & ","
		strInsert &= utlData.DbString(obj.ForecastIncome) & ","
		strInsert &= utlData.DbString(obj.ForecastExpense) & ","
		strInsert &= utlData.DbString(obj.ForecastCAClass) & ","
		strInsert &= utlData.DbString(obj.ForecastCAPurchaseCost) & ","
		strInsert &= utlData.DbString(obj.ForecastCASaleProceeds) & ","
		strInsert &= utlData.DbString(obj.ForecastCAPurchaseDepExp) & ","
		strInsert &= utlData.DbString(obj.ForecastCASaleDepExp) & ","
		strInsert &= utlData.DbString(obj.DepreciationRate) & ","
		strInsert &= utlData.DbString(obj.ForecastDepreciationRate) & ","
		strInsert &= utlData.DbString(obj.AccountingMethod) & ","
		strInsert &= utlData.DbString(obj.NetSelfEmpIncome) & ","
		strInsert &= utlData.DbString(obj.T4GrossIncome) & ","
		strInsert &= utlData.DbString(obj.CPPIncome) & ","
		strInsert &= utlData.DbString(obj.OASIncome) & ","
		strInsert &= utlData.DbString(obj.OASIncomeTaxDeducted) & ","
		strInsert &= utlData.DbString(obj.Dividends) & ","
		strInsert &= utlData.DbString(obj.Interest) & ","
		strInsert &= utlData.DbString(obj.TaxableEligibleCapitalGains) & ","
		strInsert &= utlData.DbString(obj.NetRentalIncome) & ","
		strInsert &= utlData.DbString(obj.NetMiscTaxableIncome) & ","
		strInsert &= utlData.DbString(obj.T4CPPContributions) & ","
		strInsert &= utlData.DbString(obj.T4UnionDues) & ","
		strInsert &= utlData.DbString(obj.T4CharitableDonations) & ","
		strInsert &= utlData.DbString(obj.T4IncomeTaxDeductions) & ","
		strInsert &= utlData.DbString(obj.CapitalGainExemptionUsed) & ","
		strInsert &= utlData.DbString(obj.RRSPIncome) & ","
		strInsert &= utlData.DbString(obj.ForecastRRSPIncome) & ","
		strInsert &= utlData.DbString(obj.PrepaidTaxes) & ","
		strInsert &= utlData.DbString(obj.TotalCapitalGainLoss) & ","
		strInsert &= utlData.DbString(obj.CapitalLossThisYear) & ","
		strInsert &= utlData.DbString(obj.CapitalLossNextYear) & ","
		strInsert &= utlData.DbString(obj.PensionIncomeQual) & ","
		strInsert &= utlData.DbString(obj.PensionIncomeNonQual) & ","
		strInsert &= utlData.DbString(obj.OtherIncome) & ","
		strInsert &= utlData.DbString(obj.TotalIncome) & ","
		strInsert &= utlData.DbString(obj.RRSPContributions) & ","
		strInsert &= utlData.DbString(obj.ForecastRRSPContributions) & ","
		strInsert &= utlData.DbString(obj.EarnedIncomeLastYear) & ","
		strInsert &= utlData.DbString(obj.T4PensionAdjustment) & ","
		strInsert &= utlData.DbString(obj.UnusedRRSPContributions) & ","
		strInsert &= utlData.DbString(obj.RRSPContributionsUnclaimed) & ","
		strInsert &= utlData.DbString(obj.RRSPContributionsClaimed) & ","
		strInsert &= utlData.DbString(obj.UnionDues) & ","
		strInsert &= utlData.DbString(obj.ChildCareExp) & ","
		strInsert &= utlData.DbString(obj.CarryingCharges) & ","
		strInsert &= utlData.DbString(obj.SocialBenefitsRepaidOAS) & ","
		strInsert &= utlData.DbString(obj.TotalSocialBenefitsRepaid) & ","
		strInsert &= utlData.DbString(obj.OtherTaxDeductions) & ","
		strInsert &= utlData.DbString(obj.TotalOtherDeductions) & ","
		strInsert &= utlData.DbString(obj.NetIncome) & ","
		strInsert &= utlData.DbString(obj.AvailableCGDeduction) & ","
		strInsert &= utlData.DbString(obj.CGDeduction) & ","
		strInsert &= utlData.DbString(obj.OtherRefundableDeductions) & ","
		strInsert &= utlData.DbString(obj.TaxableIncome) & ","
		strInsert &= utlData.DbString(obj.SpouseNetIncome) & ","
		strInsert &= utlData.DbString(obj.TuitionFees) & ","
		strInsert &= utlData.DbString(obj.MonthsFullTimeAtSchool) & ","
		strInsert &= utlData.DbString(obj.MonthsPartTimeAtSchool) & ","
		strInsert &= utlData.DbString(obj.OtherCharitableDonations) & ","
		strInsert &= utlData.DbString(obj.TotalMedicalExpenses) & ","
		strInsert &= utlData.DbString(obj.DisabilityAmount) & ","
		strInsert &= utlData.DbString(obj.CPPOverpayment) & ","
		strInsert &= utlData.DbString(obj.CPPPayable) & ","
		strInsert &= utlData.DbString(obj.ClaimableTuitionFees) & ","
		strInsert &= utlData.DbString(obj.AllowableMedicalExp) & ","
		strInsert &= utlData.DbString(obj.OtherNonRefundableCredits) & ","
		strInsert &= utlData.DbString(obj.AllowableCharitableDonations) & ","
		strInsert &= utlData.DbString(obj.TotalNonRefundableCredits) & ","
		strInsert &= utlData.DbString(obj.FederalDividendTaxCredit) & ","
		strInsert &= utlData.DbString(obj.BasicFederalTax) & ","
		strInsert &= utlData.DbString(obj.FederalPoliticalContribution) & ","
		strInsert &= utlData.DbString(obj.InvestmentTaxCredit) & ","
		strInsert &= utlData.DbString(obj.OtherFederalCredits) & ","
		strInsert &= utlData.DbString(obj.TotalLessOtherFederalCredits) & ","
		strInsert &= utlData.DbString(obj.FederalIndividualSurtax) & ","
		strInsert &= utlData.DbString(obj.ProvincialTaxCreditsRebates) & ","
		strInsert &= utlData.DbString(obj.NetProvincialTaxPayable) & ","
		strInsert &= utlData.DbString(obj.CPPPayableSocialBenefitsRepayment) & ","
		strInsert &= utlData.DbString(obj.TotalTaxesPayable) & ","
		strInsert &= utlData.DbString(obj.TotalPrepaidTaxes) & ","
		strInsert &= utlData.DbString(obj.TotalOverpayments) & ","
		strInsert &= utlData.DbString(obj.TotalOtherCredits) & ","
		strInsert &= utlData.DbString(obj.BalanceDue) & ","
		strInsert &= utlData.DbString(obj.EIBenefits) & ","
		strInsert &= utlData.DbString(obj.T4EIContributions) & ","
		strInsert &= utlData.DbString(obj.SocialBenefitsRepaidEI) & ","
		strInsert &= utlData.DbString(obj.EICalculatedOverpayment) & ","
		strInsert &= utlData.DbString(obj.TotalFedNonRefundableCredits) & ","
		strInsert &= utlData.DbString(obj.TotalProvNonRefundableCredits) & ","
		strInsert &= utlData.DbString(obj.QuebecAbatement) & ","
		strInsert &= utlData.DbString(obj.NumberOfDependants) & ","
		strInsert &= utlData.DbString(obj.HealthServicesFundDue) & ","
		' The last value closes the VALUES list and the statement. Without the closing parenthesis
		' the SQL would not parse.
		strInsert &= utlData.DbString(obj.PrescriptionDrugPlanPremium) & ");"

		' Execute runs the statement on the shared connection. Its integer result becomes this
		' function's return value unchanged.
		Dim intCount as Integer = glbConnections.Connection.Execute(strInsert)

		Insert = intCount
	End Function

	''' <summary>
	''' Overwrites every non-key column of the row whose TaxForecasterID matches obj and returns the
	''' count from Execute. RowID and TaxForecasterID are not in the SET list, so neither key can be
	''' changed through this method. A result of 0 means no row had that TaxForecasterID.
	''' </summary>
	Public Shared Function Update(ByRef obj as clsGXTaxForecasterSettings) As Integer
		Dim strUpdate As String = "UPDATE [TaxForecasterSettings] SET "
		' Update writes FiscalYearID through DbStringFK, the same way Insert does, so an update
		' leaves the stored format unchanged.
		strUpdate &= "[FiscalYearID] = " & utlData.DbStringFK(obj.FiscalYearID) & ","
		strUpdate &= "[Name] = " & utlData.DbString(obj.Name) & ","
		strUpdate &= "[ProvinceOfResidence] = " & utlData.DbString(obj.ProvinceOfResidence) & ","
		strUpdate &= "[YearOfBirth] = " & utlData.DbString(obj.YearOfBirth) & ","
		strUpdate &= "[MaritalStatus] = " & utlData.DbString(obj.MaritalStatus) & ","
		strUpdate &= "[ForecastIncome] = " & utlData.DbString(obj.ForecastIncome) & ","
		strUpdate &= "[ForecastExpense] = " & utlData.DbString(obj.ForecastExpense) & ","
		strUpdate &= "[ForecastCAClass] = " & utlData.DbString(obj.ForecastCAClass) & ","
		strUpdate &= "[ForecastCAPurchaseCost] = " & utlData.DbString(obj.ForecastCAPurchaseCost) & ","
		strUpdate &= "[ForecastCASaleProceeds] = " & utlData.DbString(obj.ForecastCASaleProceeds) & ","
		strUpdate &= "[ForecastCAPurchaseDepExp] = " & utlData.DbString(obj.ForecastCAPurchaseDepExp) & ","
		strUpdate &= "[ForecastCASaleDepExp] = " & utlData.DbString(obj.ForecastCASaleDepExp) & ","
		strUpdate &= "[DepreciationRate] = " & utlData.DbString(obj.DepreciationRate) & ","
		strUpdate &= "[ForecastDepreciationRate] = " & utlData.DbString(obj.ForecastDepreciationRate) & ","
		strUpdate &= "[AccountingMethod] = " & utlData.DbString(obj.AccountingMethod) & ","
		strUpdate &= "[NetSelfEmpIncome] = " & utlData.DbString(obj.NetSelfEmpIncome) & ","
		strUpdate &= "[T4GrossIncome] = " & utlData.DbString(obj.T4GrossIncome) & ","
		strUpdate &= "[CPPIncome] = " & utlData.DbString(obj.CPPIncome) & ","
		strUpdate &= "[OASIncome] = " & utlData.DbString(obj.OASIncome) & ","
		strUpdate &= "[OASIncomeTaxDeducted] = " & utlData.DbString(obj.OASIncomeTaxDeducted) & ","
		strUpdate &= "[Dividends] = " & utlData.DbString(obj.Dividends) & ","
		strUpdate &= "[Interest] = " & utlData.DbString(obj.Interest) & ","
		strUpdate &= "[TaxableEligibleCapitalGains] = " & utlData.DbString(obj.TaxableEligibleCapitalGains) & ","
		strUpdate &= "[NetRentalIncome] = " & utlData.DbString(obj.NetRentalIncome) & ","
		strUpdate &= "[NetMiscTaxableIncome] = " & utlData.DbString(obj.NetMiscTaxableIncome) & ","
		strUpdate &= "[T4CPPContributions] = " & utlData.DbString(obj.T4CPPContributions) & ","
		strUpdate &= "[T4UnionDues] = " & utlData.DbString(obj.T4UnionDues) & ","
		strUpdate &= "[T4CharitableDonations] = " & utlData.DbString(obj.T4CharitableDonations) & ","
		strUpdate &= "[T4IncomeTaxDeductions] = " & utlData.DbString(obj.T4IncomeTaxDeductions) & ","
		strUpdate &= "[CapitalGainExemptionUsed] = " & utlData.DbString(obj.CapitalGainExemptionUsed) & ","
		strUpdate &= "[RRSPIncome] = " & utlData.DbString(obj.RRSPIncome) & ","
		strUpdate &= "[ForecastRRSPIncome] = " & utlData.DbString(obj.ForecastRRSPIncome) & ","
		strUpdate &= "[PrepaidTaxes] = " & utlData.DbString(obj.PrepaidTaxes) & ","
		strUpdate &= "[TotalCapitalGainLoss] = " & utlData.DbString(obj.TotalCapitalGainLoss) & ","
		strUpdate &= "[CapitalLossThisYear] = " & utlData.DbString(obj.CapitalLossThisYear) & ","
		strUpdate &= "[CapitalLossNextYear] = " & utlData.DbString(obj.CapitalLossNextYear) & ","
		strUpdate &= "[PensionIncomeQual] = " & utlData.DbString(obj.PensionIncomeQual) & ","
		strUpdate &= "[PensionIncomeNonQual] = " & utlData.DbString(obj.PensionIncomeNonQual) & ","
		strUpdate &= "[OtherIncome] = " & utlData.DbString(obj.OtherIncome) & ","
		strUpdate &= "[TotalIncome] = " & utlData.DbString(obj.TotalIncome) & ","
		strUpdate &= "[RRSPContributions] = " & utlData.DbString(obj.RRSPContributions) & ","
		strUpdate &= "[ForecastRRSPContributions] = " & utlData.DbString(obj.ForecastRRSPContributions) & ","
		strUpdate &= "[EarnedIncomeLastYear] = " & utlData.DbString(obj.EarnedIncomeLastYear) & ","
		strUpdate &= "[T4PensionAdjustment] = " & utlData.DbString(obj.T4PensionAdjustment) & ","
		strUpdate &= "[UnusedRRSPContributions] = " & utlData.DbString(obj.UnusedRRSPContributions) & ","
		strUpdate &= "[RRSPContributionsUnclaimed] = " & utlData.DbString(obj.RRSPContributionsUnclaimed) & ","
		strUpdate &= "[RRSPContributionsClaimed] = " & utlData.DbString(obj.RRSPContributionsClaimed) & ","
		strUpdate &= "[UnionDues] = " & utlData.DbString(obj.UnionDues) & ","
		strUpdate &= "[ChildCareExp] = " & utlData.DbString(obj.ChildCareExp) & ","
		strUpdate &= "[CarryingCharges] = " & utlData.DbString(obj.CarryingCharges) & ","
		strUpdate &= "[SocialBenefitsRepaidOAS] = " & utlData.DbString(obj.SocialBenefitsRepaidOAS) & ","
		strUpdate &= "[TotalSocialBenefitsRepaid] = " & utlData.DbString(obj.TotalSocialBenefitsRepaid) & ","
		strUpdate &= "[OtherTaxDeductions] = " & utlData.DbString(obj.OtherTaxDeductions) & ","
		strUpdate &= "[TotalOtherDeductions] = " & utlData.DbString(obj.TotalOtherDeductions) & ","
		strUpdate &= "[NetIncome] = " & utlData.DbString(obj.NetIncome) & ","
		strUpdate &= "[AvailableCGDeduction] = " & utlData.DbString(obj.AvailableCGDeduction) & ","
		strUpdate &= "[CGDeduction] = " & utlData.DbString(obj.CGDeduction) & ","
		strUpdate &= "[OtherRefundableDeductions] = " & utlData.DbString(obj.OtherRefundableDeductions) & ","
		strUpdate &= "[TaxableIncome] = " & utlData.DbString(obj.TaxableIncome) & ","
		strUpdate &= "[SpouseNetIncome] = " & utlData.DbString(obj.SpouseNetIncome) & ","
		strUpdate &= "[TuitionFees] = " & utlData.DbString(obj.TuitionFees) & ","
		strUpdate &= "[MonthsFullTimeAtSchool] = " & utlData.DbString(obj.MonthsFullTimeAtSchool) & ","
		strUpdate &= "[MonthsPartTimeAtSchool] = " & utlData.DbString(obj.MonthsPartTimeAtSchool) & ","
		strUpdate &= "[OtherCharitableDonations] = " & utlData.DbString(obj.OtherCharitableDonations) & ","
		strUpdate &= "[TotalMedicalExpenses] = " & utlData.DbString(obj.TotalMedicalExpenses) & ","
		strUpdate &= "[DisabilityAmount] = " & utlData.DbString(obj.DisabilityAmount) & ","
		strUpdate &= "[CPPOverpayment] = " & utlData.DbString(obj.CPPOverpayment) & ","
		strUpdate &= "[CPPPayable] = " & utlData.DbString(obj.CPPPayable) & ","
		strUpdate &= "[ClaimableTuitionFees] = " & utlData.DbString(obj.ClaimableTuitionFees) & ","
		strUpdate &= "[AllowableMedicalExp] = " & utlData.DbString(obj.AllowableMedicalExp) & ","
		strUpdate &= "[OtherNonRefundableCredits] = " & utlData.DbString(obj.OtherNonRefundableCredits) & ","
		strUpdate &= "[AllowableCharitableDonations] = " & utlData.DbString(obj.AllowableCharitableDonations) & ","
		strUpdate &= "[TotalNonRefundableCredits] = " & utlData.DbString(obj.TotalNonRefundableCredits) & ","
		strUpdate &= "[FederalDividendTaxCredit] = " & utlData.DbString(obj.FederalDividendTaxCredit) & ","
		strUpdate &= "[BasicFederalTax] = " & utlData.DbString(obj.BasicFederalTax) & ","
		strUpdate &= "[FederalPoliticalContribution] = " & utlData.DbString(obj.FederalPoliticalContribution) & ","
		strUpdate &= "[InvestmentTaxCredit] = " & utlData.DbString(obj.InvestmentTaxCredit) & ","
		strUpdate &= "[OtherFederalCredits] = " & utlData.DbString(obj.OtherFederalCredits) & ","
		strUpdate &= "[TotalLessOtherFederalCredits] = " & utlData.DbString(obj.TotalLessOtherFederalCredits) & ","
		strUpdate &= "[FederalIndividualSurtax] = " & utlData.DbString(obj.FederalIndividualSurtax) & ","
		strUpdate &= "[ProvincialTaxCreditsRebates] = " & utlData.DbString(obj.ProvincialTaxCreditsRebates) & ","
		strUpdate &= "[NetProvincialTaxPayable] = " & utlData.DbString(obj.NetProvincialTaxPayable) & ","
		strUpdate &= "[CPPPayableSocialBenefitsRepayment] = " & utlData.DbString(obj.CPPPayableSocialBenefitsRepayment) & ","
		strUpdate &= "[TotalTaxesPayable] = " & utlData.DbString(obj.TotalTaxesPayable) & ","
		strUpdate &= "[TotalPrepaidTaxes] = " & utlData.DbString(obj.TotalPrepaidTaxes) & ","
		strUpdate &= "[TotalOverpayments] = " & utlData.DbString(obj.TotalOverpayments) & ","
		strUpdate &= "[TotalOtherCredits] = " & utlData.DbString(obj.TotalOtherCredits) & ","
		strUpdate &= "[BalanceDue] = " & utlData.DbString(obj.BalanceDue) & ","
		strUpdate &= "[EIBenefits] = " & utlData.DbString(obj.EIBenefits) & ","
		strUpdate &= "[T4EIContributions] = " & utlData.DbString(obj.T4EIContributions) & ","
		strUpdate &= "[SocialBenefitsRepaidEI] = " & utlData.DbString(obj.SocialBenefitsRepaidEI) & ","
		strUpdate &= "[EICalculatedOverpayment] = " & utlData.DbString(obj.EICalculatedOverpayment) & ","
		strUpdate &= "[TotalFedNonRefundableCredits] = " & utlData.DbString(obj.TotalFedNonRefundableCredits) & ","
		strUpdate &= "[TotalProvNonRefundableCredits] = " & utlData.DbString(obj.TotalProvNonRefundableCredits) & ","
		strUpdate &= "[QuebecAbatement] = " & utlData.DbString(obj.QuebecAbatement) & ","
		strUpdate &= "[NumberOfDependants] = " & utlData.DbString(obj.NumberOfDependants) & ","
		strUpdate &= "[HealthServicesFundDue] = " & utlData.DbString(obj.HealthServicesFundDue) & ","
		' The last assignment has no trailing comma or space. GetPkWhereClause supplies the
		' leading space before WHERE, so the two pieces join into valid SQL.
		strUpdate &= "[PrescriptionDrugPlanPremium] = " & utlData.DbString(obj.PrescriptionDrugPlanPremium)
		' Restricts the update to the primary key. If this WHERE clause were missing, every row in
		' the table would be overwritten with obj's values.
		strUpdate &= GetPkWhereClause(obj)

		Dim intCount As Integer = glbConnections.Connection.Execute(strUpdate)
		Update = intCount
	End Function


	''' <summary>
	''' Builds the same query as the two-argument overload but limited to intRows rows, by splicing
	''' a TOP clause in after the SELECT keyword.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows as Integer) As String
		Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
		' Substring(7) removes the first seven characters, "SELECT" plus its trailing space, and
		' the prefix then adds the keyword back with the limit. For example, with intRows = 5,
		' "SELECT [RowID], … FROM [TaxForecasterSettings]" becomes "SELECT TOP(" & DbString(5) &
		' ") [RowID], … FROM [TaxForecasterSettings]". This depends on the other overload always
		' starting with exactly "SELECT ".
		strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
		GetSelectString = strSQL

	End Function

	''' <summary>
	''' Produces the full SELECT over all 100 columns, with optional WHERE and ORDER BY text
	''' appended exactly as given. Callers pass raw SQL fragments without the keywords.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
		GetSelectString = "SELECT "
		' The column positions here (RowID = 0 through PrescriptionDrugPlanPremium = 99) are the
		' ordinals MapToObject reads, so this order must match that method index for index.
		GetSelectString &= "[RowID], [TaxForecasterID], [FiscalYearID], [Name], [ProvinceOfResidence], [YearOfBirth], [MaritalStatus], [ForecastIncome], [ForecastExpense], [ForecastCAClass], [ForecastCAPurchaseCost], [ForecastCASaleProceeds], [ForecastCAPurchaseDepExp], [ForecastCASaleDepExp], [DepreciationRate], [ForecastDepreciationRate], [AccountingMethod], [NetSelfEmpIncome], [T4GrossIncome], [CPPIncome], [OASIncome], [OASIncomeTaxDeducted], [Dividends], [Interest], [TaxableEligibleCapitalGains], [NetRentalIncome], [NetMiscTaxableIncome], [T4CPPContributions], [T4UnionDues], [T4CharitableDonations], [T4IncomeTaxDeductions], [CapitalGainExemptionUsed], [RRSPIncome], [ForecastRRSPIncome], [PrepaidTaxes], [TotalCapitalGainLoss], [CapitalLossThisYear], [CapitalLossNextYear], [PensionIncomeQual], [PensionIncomeNonQual], [OtherIncome], [TotalIncome], [RRSPContributions], [ForecastRRSPContributions], [EarnedIncomeLastYear], [T4PensionAdjustment], [UnusedRRSPContributions], [RRSPContributionsUnclaimed], [RRSPContributionsClaimed], [UnionDues], [ChildCareExp], [CarryingCharges], [SocialBenefitsRepaidOAS], [TotalSocialBenefitsRepaid], [OtherTaxDeductions], [TotalOtherDeductions], [NetIncome], [AvailableCGDeduction], [CGDeduction], [OtherRefundableDeductions], [TaxableIncome], [SpouseNetIncome], [TuitionFees], [MonthsFullTimeAtSchool], [MonthsPartTimeAtSchool], [OtherCharitableDonations], [TotalMedicalExpenses], [DisabilityAmount], [CPPOverpayment], [CPPPayable], [ClaimableTuitionFees], [AllowableMedicalExp], [OtherNonRefundableCredits], [AllowableCharitableDonations], [TotalNonRefundableCredits], [FederalDividendTaxCredit], [BasicFederalTax], [FederalPoliticalContribution], [InvestmentTaxCredit], [OtherFederalCredits], [TotalLessOtherFederalCredits], [FederalIndividualSurtax], [ProvincialTaxCreditsRebates], [NetProvincialTaxPayable], [CPPPayableSocialBenefitsRepayment], [TotalTaxesPayable], [TotalPrepaidTaxes], [TotalOverpayments], [TotalOtherCredits], [BalanceDue], [EIBenefits], [T4EIContributions], [SocialBenefitsRepaidEI], [EICalculatedOverpayment], [TotalFedNonRefundableCredits], [TotalProvNonRefundableCredits], [QuebecAbatement], [NumberOfDependants], [HealthServicesFundDue], [PrescriptionDrugPlanPremium] "
		GetSelectString &= "FROM [TaxForecasterSettings]"
		' In VB, Len of Nothing is 0, so both an empty string and Nothing skip the clause. The ""
		' passed by the *All methods therefore select the whole table.
		If Len(strWhere) > 0 Then
			GetSelectString &= " WHERE " & strWhere
		End If
		If Len(strOrderBy) > 0 Then
			GetSelectString &= " ORDER BY " & strOrderBy
		End If
	End Function

	''' <summary>
	''' Reports whether any row has the given TaxForecasterID by counting matches through Count,
	''' rather than loading the row.
	''' </summary>
	Public Shared Function Exists(ByVal strTaxForecasterID As String) As Boolean
		Dim strWhere As String = String.Empty

		strWhere = "[TaxForecasterID] = " & utlData.DbString(strTaxForecasterID)
		Exists = (prvGXTaxForecasterSettings.Count(strWhere) > 0)
	End Function
	''' <summary>
	''' Hands the table name and the raw WHERE fragment to the connection's Count helper. CountAll
	''' passes an empty fragment to count every row.
	''' </summary>
	Public Shared Function Count(ByVal strWhere As String) As Integer
		Count = glbConnections.Connection.Count("[TaxForecasterSettings]", strWhere)
	End Function
	''' <summary>
	''' Returns the WHERE clause that Update appends. The leading space keeps it separate from the
	''' last SET assignment.
	''' </summary>
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXTaxForecasterSettings) As String
		GetPkWhereClause = " WHERE "
		GetPkWhereClause &= "[TaxForecasterID] = " & utlData.DbString(obj.TaxForecasterID)
	End Function

	''' <summary>
	''' Opens a reader over the unlimited query. The caller owns the reader and must close it, as
	''' every list, dictionary and key method in this class does after its loop.
	''' </summary>
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
		GetDataReader = glbConnections.Connection.GetDataReader(prvGXTaxForecasterSettings.GetSelectString(strWhere, strOrderBy))
	End Function
	''' <summary>
	''' Same as the overload above, but the query is limited to intRows rows through the TOP variant
	''' of GetSelectString. GetTopList uses this overload.
	''' </summary>
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, Byval intRows as Integer) As clsDbReader
		GetDataReader = glbConnections.Connection.GetDataReader(prvGXTaxForecasterSettings.GetSelectString(strWhere, strOrderBy, intRows))
	End Function

	''' <summary>
	''' Returns the same unlimited query as a DataSet from the connection, for callers that want
	''' tabular data instead of mapped objects.
	''' </summary>
	Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
		GetDataSet = glbConnections.Connection.GetDataset(prvGXTaxForecasterSettings.GetSelectString(strWhere, strOrderBy))
	End Function

	''' <summary>
	''' Creates a new object and copies the current reader row into it by ordinal. Index n must be
	''' the nth column of GetSelectString. The reader has to be positioned on a row already, so
	''' callers invoke this only after Read returns True.
	''' </summary>
	Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXTaxForecasterSettings
		MapToObject = New clsGXTaxForecasterSettings
		With MapToObject
			rdr.MapValue(.RowID, 0)
			rdr.MapValue(.TaxForecasterID, 1)
			rdr.MapValue(.FiscalYearID, 2)
			rdr.MapValue(.Name, 3)
			rdr.MapValue(.ProvinceOfResidence, 4)
			rdr.MapValue(.YearOfBirth, 5)
			rdr.MapValue(.MaritalStatus, 6)
			rdr.MapValue(.ForecastIncome, 7)
			rdr.MapValue(.ForecastExpense, 8)
			rdr.MapValue(.ForecastCAClass, 9)
			rdr.MapValue(.ForecastCAPurchaseCost, 10)
			rdr.MapValue(.ForecastCASaleProceeds, 11)
			rdr.MapValue(.ForecastCAPurchaseDepExp, 12)
			rdr.MapValue(.ForecastCASaleDepExp, 13)
			rdr.MapValue(.DepreciationRate, 14)
			rdr.MapValue(.ForecastDepreciationRate, 15)
			rdr.MapValue(.AccountingMethod, 16)
			rdr.MapValue(.NetSelfEmpIncome, 17)
			rdr.MapValue(.T4GrossIncome, 18)
			rdr.MapValue(.CPPIncome, 19)
			rdr.MapValue(.OASIncome, 20)
			rdr.MapValue(.OASIncomeTaxDeducted, 21)
			rdr.MapValue(.Dividends, 22)
			rdr.MapValue(.Interest, 23)
			rdr.MapValue(.TaxableEligibleCapitalGains, 24)
			rdr.MapValue(.NetRentalIncome, 25)
			rdr.MapValue(.NetMiscTaxableIncome, 26)
			rdr.MapValue(.T4CPPContributions, 27)
			rdr.MapValue(.T4UnionDues, 28)
			rdr.MapValue(.T4CharitableDonations, 29)
			rdr.MapValue(.T4IncomeTaxDeductions, 30)
			rdr.MapValue(.CapitalGainExemptionUsed, 31)
			rdr.MapValue(.RRSPIncome, 32)
			rdr.MapValue(.ForecastRRSPIncome, 33)
			rdr.MapValue(.PrepaidTaxes, 34)
			rdr.MapValue(.TotalCapitalGainLoss, 35)
			rdr.MapValue(.CapitalLossThisYear, 36)
			rdr.MapValue(.CapitalLossNextYear, 37)
			rdr.MapValue(.PensionIncomeQual, 38)
			rdr.MapValue(.PensionIncomeNonQual, 39)
			rdr.MapValue(.OtherIncome, 40)
			rdr.MapValue(.TotalIncome, 41)
			rdr.MapValue(.RRSPContributions, 42)
			rdr.MapValue(.ForecastRRSPContributions, 43)
			rdr.MapValue(.EarnedIncomeLastYear, 44)
			rdr.MapValue(.T4PensionAdjustment, 45)
			rdr.MapValue(.UnusedRRSPContributions, 46)
			rdr.MapValue(.RRSPContributionsUnclaimed, 47)
			rdr.MapValue(.RRSPContributionsClaimed, 48)
			rdr.MapValue(.UnionDues, 49)
			rdr.MapValue(.ChildCareExp, 50)
			rdr.MapValue(.CarryingCharges, 51)
			rdr.MapValue(.SocialBenefitsRepaidOAS, 52)
			rdr.MapValue(.TotalSocialBenefitsRepaid, 53)
			rdr.MapValue(.OtherTaxDeductions, 54)
			rdr.MapValue(.TotalOtherDeductions, 55)
			rdr.MapValue(.NetIncome, 56)
			rdr.MapValue(.AvailableCGDeduction, 57)
			rdr.MapValue(.CGDeduction, 58)
			rdr.MapValue(.OtherRefundableDeductions, 59)
			rdr.MapValue(.TaxableIncome, 60)
			rdr.MapValue(.SpouseNetIncome, 61)
			rdr.MapValue(.TuitionFees, 62)
			rdr.MapValue(.MonthsFullTimeAtSchool, 63)
			rdr.MapValue(.MonthsPartTimeAtSchool, 64)
			rdr.MapValue(.OtherCharitableDonations, 65)
			rdr.MapValue(.TotalMedicalExpenses, 66)
			rdr.MapValue(.DisabilityAmount, 67)
			rdr.MapValue(.CPPOverpayment, 68)
			rdr.MapValue(.CPPPayable, 69)
			rdr.MapValue(.ClaimableTuitionFees, 70)
			rdr.MapValue(.AllowableMedicalExp, 71)
			rdr.MapValue(.OtherNonRefundableCredits, 72)
			rdr.MapValue(.AllowableCharitableDonations, 73)
			rdr.MapValue(.TotalNonRefundableCredits, 74)
			rdr.MapValue(.FederalDividendTaxCredit, 75)
			rdr.MapValue(.BasicFederalTax, 76)
			rdr.MapValue(.FederalPoliticalContribution, 77)
			rdr.MapValue(.InvestmentTaxCredit, 78)
			rdr.MapValue(.OtherFederalCredits, 79)
			rdr.MapValue(.TotalLessOtherFederalCredits, 80)
			rdr.MapValue(.FederalIndividualSurtax, 81)
			rdr.MapValue(.ProvincialTaxCreditsRebates, 82)
			rdr.MapValue(.NetProvincialTaxPayable, 83)
			rdr.MapValue(.CPPPayableSocialBenefitsRepayment, 84)
			rdr.MapValue(.TotalTaxesPayable, 85)
			rdr.MapValue(.TotalPrepaidTaxes, 86)
			rdr.MapValue(.TotalOverpayments, 87)
			rdr.MapValue(.TotalOtherCredits, 88)
			rdr.MapValue(.BalanceDue, 89)
			rdr.MapValue(.EIBenefits, 90)
			rdr.MapValue(.T4EIContributions, 91)
			rdr.MapValue(.SocialBenefitsRepaidEI, 92)
			rdr.MapValue(.EICalculatedOverpayment, 93)
			rdr.MapValue(.TotalFedNonRefundableCredits, 94)
			rdr.MapValue(.TotalProvNonRefundableCredits, 95)
			rdr.MapValue(.QuebecAbatement, 96)
			rdr.MapValue(.NumberOfDependants, 97)
			rdr.MapValue(.HealthServicesFundDue, 98)
			rdr.MapValue(.PrescriptionDrugPlanPremium, 99)
		End With

	End Function


	''' <summary>
	''' Validates obj with IsValidForInsertUpdateGen, then inserts it. On success it returns the
	''' same object, with any blank keys now filled in by Insert. It returns Nothing when validation
	''' fails or when the insert reports zero rows, so callers test the result for Nothing rather
	''' than catching a count.
	''' </summary>
	Public Shared Function QuickInsert(ByRef obj as clsGXTaxForecasterSettings) As clsGXTaxForecasterSettings
		If Not obj.IsValidForInsertUpdateGen Then Return Nothing
		If prvGXTaxForecasterSettings.Insert(obj) > 0 Then
			Return obj
		Else
			Return Nothing
		End If
	End Function

	''' <summary>
	''' Builds a non-generic Hashtable keyed by each object's GetListKey. Hashtable.Add throws on a
	''' duplicate key, so two rows with the same key raise an error instead of one replacing the
	''' other.
	''' </summary>
	Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As System.Collections.Hashtable
		GetHashTable = New System.Collections.Hashtable
		Dim rdr As AEDB.clsDbReader = GetDataReader(strWhere, strOrderBy)
		Try
			Do While rdr.Read = True
				Dim obj As clsGXTaxForecasterSettings = MapToObject(rdr)
				GetHashTable.Add(obj.GetListKey, obj)
			Loop
		Finally
			rdr.Close()
		End Try
	End Function

	''' <summary>
	''' Collects every matching row, in query order, into an untyped ArrayList. Duplicates are kept
	''' because an ArrayList has no keys.
	''' </summary>
	Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As System.Collections.ArrayList
		GetArrayList = New System.Collections.ArrayList
		Dim rdr As AEDB.clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read = True
			Dim obj As clsGXTaxForecasterSettings = MapToObject(rdr)
			GetArrayList.Add(obj)
		Loop
		rdr.Close()
	End Function

	''' <summary>
	''' Collects matching rows into a typed list in the order set by strOrderBy. With no order
	''' given, the database decides the order. Many other methods here build on this one, including
	''' GetListAll, DeleteWhere and GetRecord.
	''' </summary>
	Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXTaxForecasterSettings)
		GetList = New List(Of clsGXTaxForecasterSettings)
		Dim rdr As AEDB.clsDbReader = prvGXTaxForecasterSettings.GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read = True
			GetList.Add(prvGXTaxForecasterSettings.MapToObject(rdr))
		Loop
		rdr.Close()
	End Function

	''' <summary>
	''' Works like GetList but goes through the row-limited reader, so at most intRows objects come
	''' back. For example, strOrderBy = "[Name]" with intRows = 1 returns the first row by Name.
	''' </summary>
	Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows as Integer) As List(Of clsGXTaxForecasterSettings)
		GetTopList = New List(Of clsGXTaxForecasterSettings)
		Dim rdr As AEDB.clsDbReader = prvGXTaxForecasterSettings.GetDataReader(strWhere, strOrderBy, intRows)
		Do While rdr.Read = True
			GetTopList.Add(prvGXTaxForecasterSettings.MapToObject(rdr))
		Loop
		rdr.Close()
	End Function
	''' <summary>
	''' Empty filter and ordering, so every row comes back in the order the database returns them.
	''' </summary>
	Public Shared Function GetListAll() As List(Of clsGXTaxForecasterSettings)
		Return GetList("", "")
	End Function

	''' <summary>
	''' Builds a typed dictionary keyed by GetListKey. Dictionary.Add throws ArgumentException on a
	''' duplicate key, and the Finally block below still closes the reader.
	''' </summary>
	Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As System.Collections.Generic.Dictionary(Of String, clsGXTaxForecasterSettings)
		GetDictionary = New Dictionary(Of String, clsGXTaxForecasterSettings)
		Dim rdr As AEDB.clsDbReader = GetDataReader(strWhere, strOrderBy)
		Try
			Do While rdr.Read = True
				Dim obj As clsGXTaxForecasterSettings = MapToObject(rdr)
				GetDictionary.Add(obj.GetListKey, obj)
			Loop
		Finally
			rdr.Close()
		End Try
	End Function

	''' <summary>
	''' Builds the keyed dictionary over the whole table, with no filter or ordering.
	''' </summary>
	Public Shared Function GetDictionaryAll() As System.Collections.Generic.Dictionary(Of String, clsGXTaxForecasterSettings)
		Return GetDictionary("", "")
	End Function

	''' <summary>
	''' Counts every row by passing an empty WHERE fragment to Count.
	''' </summary>
	Public Shared Function CountAll() As Integer
		Return Count("")
	End Function

	''' <summary>
	''' Loads the row with the given TaxForecasterID, or returns Nothing if no row matches.
	''' </summary>
	Public Shared Function GetByKey(ByVal strTaxForecasterID As String) As clsGXTaxForecasterSettings
		Dim rdr As clsDbReader
		Dim strWhere As String = String.empty
		GetByKey = Nothing
		' A blank or Nothing key returns Nothing straight away, without a database call.
		If strTaxForecasterID = String.Empty Then Exit Function

		strWhere = "[TaxForecasterID] = " & utlData.DbString(strTaxForecasterID)
		rdr = GetDataReader(strWhere, "")
		' The loop keeps the last row read. If several rows ever shared a TaxForecasterID, the
		' later one would replace the earlier, and with no match the return value stays Nothing.
		Do While rdr.Read
			GetByKey = MapToObject(rdr)
		Loop
		rdr.Close()
	End Function

	''' <summary>
	''' Looks a row up by RowID instead of the primary key. Unlike GetByKey, it has no early exit
	''' for a blank value, so the query always runs and returns Nothing when no row matches.
	''' </summary>
	Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXTaxForecasterSettings
		Dim rdr As clsDbReader
		Dim strWhere As String = String.empty
		GetByRowID = Nothing

		strWhere = "[RowID] = " & utlData.DbString(strRowID)
		rdr = GetDataReader(strWhere, "")
		Do While rdr.Read
			GetByRowID = MapToObject(rdr)
		Loop
        rdr.Close()
	End Function
	
	''' <summary>
	''' Deletes by primary key and returns the count from Execute. It is private, so outside callers
	''' go through Delete, DeleteWhere or DeleteByFiscalYearID.
	''' </summary>
	Private Shared Function DeleteByKey(ByVal strTaxForecasterID As String) As Integer
		Dim strDelete As String = "DELETE FROM [TaxForecasterSettings] WHERE "
		strDelete &= "[TaxForecasterID] = " & utlData.DbString(strTaxForecasterID)
		Dim intCount As Integer = glbConnections.Connection.Execute(strDelete)
		DeleteByKey = intCount
	End Function


	''' <summary>
	''' Deletes the row matching obj.TaxForecasterID. No other property of obj is used, and 0 is
	''' returned if that row no longer exists.
	''' </summary>
	Public Shared Function Delete(ByRef obj As clsGXTaxForecasterSettings) As Integer
		Dim intCount As Integer = prvGXTaxForecasterSettings.DeleteByKey(obj.TaxForecasterID)
		Return intCount
	End Function

	''' <summary>
	''' Deletes in two phases. It first reads every matching object into a list through GetList,
	''' which closes its reader before any delete runs. It then deletes each object by key and adds
	''' up the counts. The return value starts at 0, so no matches gives 0. For example, three
	''' matching rows that each report 1 give a result of 3.
	''' </summary>
	Public Shared Function DeleteWhere(strWhere As String) As Integer
		For Each obj As clsGXTaxForecasterSettings In prvGXTaxForecasterSettings.GetList(strWhere, "")
			DeleteWhere += prvGXTaxForecasterSettings.Delete(obj)
		Next
	End Function

	''' <summary>
	''' Passes an empty filter, so every row is loaded and then deleted one key at a time.
	''' </summary>
	Public Shared Function DeleteAll() As Integer
		Return prvGXTaxForecasterSettings.DeleteWhere("")
	End Function


	''' <summary>
	''' Counts rows for a fiscal year through the connection's Count helper, formatting the id with
	''' DbStringFK to match how Insert and Update store it.
	''' </summary>
	Public Shared Function CountByFiscalYearID(ByVal strFiscalYearID As String) As Integer
		CountByFiscalYearID = glbConnections.Connection.Count("[TaxForecasterSettings]", "[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
	End Function
	''' <summary>
	''' Filters by FiscalYearID with no ordering, so rows come back in the order the database
	''' returns them.
	''' </summary>
	Public Shared Function GetListByFiscalYearID(ByVal strFiscalYearID As String) As List(Of clsGXTaxForecasterSettings)
		Return prvGXTaxForecasterSettings.GetList("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")
	End Function
	''' <summary>
	''' Keyed by GetListKey like GetDictionary, so duplicate keys within one fiscal year throw.
	''' </summary>
	Public Shared Function GetDictionaryByFiscalYearID(ByVal strFiscalYearID As String) As Dictionary(Of String, clsGXTaxForecasterSettings)
        Return prvGXTaxForecasterSettings.GetDictionary("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")
	End Function
	''' <summary>
	''' Routes through DeleteWhere, so each matching row is loaded and deleted by key, and the
	''' number of deleted rows is returned.
	''' </summary>
	Public Shared Function DeleteByFiscalYearID(ByVal strFiscalYearID As String) As Integer
        Return prvGXTaxForecasterSettings.DeleteWhere("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
	End Function

	''' <summary>
	''' Returns the first object of an unfiltered, unordered GetListAll, or Nothing if the table is
	''' empty. Because there is no ORDER BY, which row counts as first is up to the database when
	''' more than one exists, and all rows are loaded even though only one is returned.
	''' </summary>
	Public Shared Function GetRecord() As clsGXTaxForecasterSettings
		Dim l As List(Of clsGXTaxForecasterSettings) = GetListAll()
		If l.Count > 0 Then
			Return l(0)
		Else
			Return Nothing
		End If
	End Function
End Class
End Namespace
