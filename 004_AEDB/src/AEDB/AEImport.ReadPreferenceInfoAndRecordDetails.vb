' Reads rows from three tables through the shared helper mobjImportDatahelper and turns each row
' into a typed object. Each nested class builds a SELECT text (its column list plus optional WHERE
' and ORDER BY fragments) and asks the helper for a data reader. It then maps every row by column
' position, so the column order in GetSelectString and in MapToObject must stay in step. Callers
' get back one object, an ArrayList or a Hashtable, and each reader is closed after its rows are
' read. The Record_Details class also builds queries that list the distinct cheque dates of
' records whose detail lines match remittance filters.
Imports System.Text
Imports System.Data.OleDb
Imports System.Windows.Forms

Namespace AEDB
Partial Public Class AEImport

    Partial Private Class iprvPersonalTaxData
        ''' <summary>
        ''' Copies the current row into a new iclsPersonalTaxData by ordinals 0 through 106, which
        ''' must follow the order of the column list in GetSelectString. A reader with a different
        ''' column order would put values into the wrong properties, or a typed getter would throw
        ''' InvalidCastException. A NULL column is skipped, so that property keeps the value the new
        ''' object starts with. The caller must already have called Read. rdr is never reassigned
        ''' here.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsPersonalTaxData
            Dim objNew As New iclsPersonalTaxData
            ' Year, YearOfBirth, the three month counts and NumberOfDependants are read with
            ' GetInt16, so those columns must come back as 16-bit integers. Text columns use
            ' GetString and every other column uses GetDecimal. The typed getters do no conversion
            ' between types.
            If Not rdr.IsDBNull(0) Then objNew.Year = rdr.GetInt16(0)
            If Not rdr.IsDBNull(1) Then objNew.Name = rdr.GetString(1)
            If Not rdr.IsDBNull(2) Then objNew.ProvinceOfResidence = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then objNew.YearOfBirth = rdr.GetInt16(3)
            If Not rdr.IsDBNull(4) Then objNew.MaritalStatus = rdr.GetString(4)
            If Not rdr.IsDBNull(5) Then objNew.ForecastIncome = rdr.GetDecimal(5)
            If Not rdr.IsDBNull(6) Then objNew.ForecastExpense = rdr.GetDecimal(6)
            If Not rdr.IsDBNull(7) Then objNew.ForecastCAClass = rdr.GetString(7)
            If Not rdr.IsDBNull(8) Then objNew.ForecastCAPurchaseCost = rdr.GetDecimal(8)
            If Not rdr.IsDBNull(9) Then objNew.ForecastCASaleProceeds = rdr.GetDecimal(9)
            If Not rdr.IsDBNull(10) Then objNew.ForecastCAPurchaseDepExp = rdr.GetDecimal(10)
            If Not rdr.IsDBNull(11) Then objNew.ForecastCASaleDepExp = rdr.GetDecimal(11)
            If Not rdr.IsDBNull(12) Then objNew.DepreciationRate = rdr.GetString(12)
            If Not rdr.IsDBNull(13) Then objNew.ForecastDepreciationRate = rdr.GetString(13)
            If Not rdr.IsDBNull(14) Then objNew.AccountingMethod = rdr.GetString(14)
            If Not rdr.IsDBNull(15) Then objNew.NetSelfEmpIncome = rdr.GetDecimal(15)
            If Not rdr.IsDBNull(16) Then objNew.T4GrossIncome = rdr.GetDecimal(16)
            If Not rdr.IsDBNull(17) Then objNew.CPPIncome = rdr.GetDecimal(17)
            If Not rdr.IsDBNull(18) Then objNew.OASIncome = rdr.GetDecimal(18)
            If Not rdr.IsDBNull(19) Then objNew.OASIncomeTaxDeducted = rdr.GetDecimal(19)
            If Not rdr.IsDBNull(20) Then objNew.Dividends = rdr.GetDecimal(20)
            If Not rdr.IsDBNull(21) Then objNew.Interest = rdr.GetDecimal(21)
            If Not rdr.IsDBNull(22) Then objNew.TaxableEligibleCapitalGains = rdr.GetDecimal(22)
            If Not rdr.IsDBNull(23) Then objNew.NetRentalIncome = rdr.GetDecimal(23)
            If Not rdr.IsDBNull(24) Then objNew.NetMiscTaxableIncome = rdr.GetDecimal(24)
            If Not rdr.IsDBNull(25) Then objNew.T4CPPContributions = rdr.GetDecimal(25)
            If Not rdr.IsDBNull(26) Then objNew.T4UnionDues = rdr.GetDecimal(26)
            If Not rdr.IsDBNull(27) Then objNew.T4CharitableDonations = rdr.GetDecimal(27)
            If Not rdr.IsDBNull(28) Then objNew.T4IncomeTaxDeductions = rdr.GetDecimal(28)
            If Not rdr.IsDBNull(29) Then objNew.CapitalGainExemptionUsed = rdr.GetDecimal(29)
            If Not rdr.IsDBNull(30) Then objNew.RRSPIncome = rdr.GetDecimal(30)
            If Not rdr.IsDBNull(31) Then objNew.ForecastRRSPIncome = rdr.GetDecimal(31)
            If Not rdr.IsDBNull(32) Then objNew.PrepaidTaxes = rdr.GetDecimal(32)
            If Not rdr.IsDBNull(33) Then objNew.TotalCapitalGainLoss = rdr.GetDecimal(33)
            If Not rdr.IsDBNull(34) Then objNew.CapitalLossThisYear = rdr.GetDecimal(34)
            If Not rdr.IsDBNull(35) Then objNew.CapitalLossNextYear = rdr.GetDecimal(35)
            If Not rdr.IsDBNull(36) Then objNew.PensionIncomeQual = rdr.GetDecimal(36)
            If Not rdr.IsDBNull(37) Then objNew.PensionIncomeNonQual = rdr.GetDecimal(37)
            If Not rdr.IsDBNull(38) Then objNew.OtherIncome = rdr.GetDecimal(38)
            If Not rdr.IsDBNull(39) Then objNew.TotalIncome = rdr.GetDecimal(39)
            If Not rdr.IsDBNull(40) Then objNew.RRSPContributions = rdr.GetDecimal(40)
            If Not rdr.IsDBNull(41) Then objNew.ForecastRRSPContributions = rdr.GetDecimal(41)
            If Not rdr.IsDBNull(42) Then objNew.EarnedIncomeLastYear = rdr.GetDecimal(42)
            If Not rdr.IsDBNull(43) Then objNew.T4PensionAdjustment = rdr.GetDecimal(43)
            If Not rdr.IsDBNull(44) Then objNew.UnusedRRSPContributions = rdr.GetDecimal(44)
            If Not rdr.IsDBNull(45) Then objNew.RRSPContributionsUnclaimed = rdr.GetDecimal(45)
            If Not rdr.IsDBNull(46) Then objNew.RRSPContributionsClaimed = rdr.GetDecimal(46)
            If Not rdr.IsDBNull(47) Then objNew.UnionDues = rdr.GetDecimal(47)
            If Not rdr.IsDBNull(48) Then objNew.ChildCareExp = rdr.GetDecimal(48)
            If Not rdr.IsDBNull(49) Then objNew.CarryingCharges = rdr.GetDecimal(49)
            If Not rdr.IsDBNull(50) Then objNew.SocialBenefitsRepaidOAS = rdr.GetDecimal(50)
            If Not rdr.IsDBNull(51) Then objNew.SocialBenefitsRepaidCPP = rdr.GetDecimal(51)
            If Not rdr.IsDBNull(52) Then objNew.TotalSocialBenefitsRepaid = rdr.GetDecimal(52)
            If Not rdr.IsDBNull(53) Then objNew.OtherTaxDeductions = rdr.GetDecimal(53)
            If Not rdr.IsDBNull(54) Then objNew.TotalOtherDeductions = rdr.GetDecimal(54)
            If Not rdr.IsDBNull(55) Then objNew.NetIncome = rdr.GetDecimal(55)
            If Not rdr.IsDBNull(56) Then objNew.AvailableCGDeduction = rdr.GetDecimal(56)
            If Not rdr.IsDBNull(57) Then objNew.CGDeduction = rdr.GetDecimal(57)
            If Not rdr.IsDBNull(58) Then objNew.OtherRefundableDeductions = rdr.GetDecimal(58)
            If Not rdr.IsDBNull(59) Then objNew.TaxableIncome = rdr.GetDecimal(59)
            If Not rdr.IsDBNull(60) Then objNew.SpouseNetIncome = rdr.GetDecimal(60)
            If Not rdr.IsDBNull(61) Then objNew.TuitionFees = rdr.GetDecimal(61)
            If Not rdr.IsDBNull(62) Then objNew.MonthsAtSchool = rdr.GetInt16(62)
            If Not rdr.IsDBNull(63) Then objNew.MonthsFullTimeAtSchool = rdr.GetInt16(63)
            If Not rdr.IsDBNull(64) Then objNew.MonthsPartTimeAtSchool = rdr.GetInt16(64)
            If Not rdr.IsDBNull(65) Then objNew.OtherCharitableDonations = rdr.GetDecimal(65)
            If Not rdr.IsDBNull(66) Then objNew.TotalMedicalExpenses = rdr.GetDecimal(66)
            If Not rdr.IsDBNull(67) Then objNew.DisabilityAmount = rdr.GetDecimal(67)
            If Not rdr.IsDBNull(68) Then objNew.CalculatedSpousalAmt = rdr.GetDecimal(68)
            If Not rdr.IsDBNull(69) Then objNew.EarningsSubjectToCPP = rdr.GetDecimal(69)
            If Not rdr.IsDBNull(70) Then objNew.CPPMaxPossible = rdr.GetDecimal(70)
            If Not rdr.IsDBNull(71) Then objNew.TotalContributedCPP = rdr.GetDecimal(71)
            If Not rdr.IsDBNull(72) Then objNew.CPPOverpayment = rdr.GetDecimal(72)
            If Not rdr.IsDBNull(73) Then objNew.CPPPayable = rdr.GetDecimal(73)
            If Not rdr.IsDBNull(74) Then objNew.ClaimableTuitionFees = rdr.GetDecimal(74)
            If Not rdr.IsDBNull(75) Then objNew.ClaimableEducAmt = rdr.GetDecimal(75)
            If Not rdr.IsDBNull(76) Then objNew.AllowableMedicalExp = rdr.GetDecimal(76)
            If Not rdr.IsDBNull(77) Then objNew.OtherNonRefundableCredits = rdr.GetDecimal(77)
            If Not rdr.IsDBNull(78) Then objNew.AllowableCharitableDonations = rdr.GetDecimal(78)
            If Not rdr.IsDBNull(79) Then objNew.TotalNonRefundableCredits = rdr.GetDecimal(79)
            If Not rdr.IsDBNull(80) Then objNew.FederalTaxBracket = rdr.GetDecimal(80)
            If Not rdr.IsDBNull(81) Then objNew.FederalDividendTaxCredit = rdr.GetDecimal(81)
            If Not rdr.IsDBNull(82) Then objNew.BasicFederalTax = rdr.GetDecimal(82)
            If Not rdr.IsDBNull(83) Then objNew.FederalPoliticalContribution = rdr.GetDecimal(83)
            If Not rdr.IsDBNull(84) Then objNew.InvestmentTaxCredit = rdr.GetDecimal(84)
            If Not rdr.IsDBNull(85) Then objNew.OtherFederalCredits = rdr.GetDecimal(85)
            If Not rdr.IsDBNull(86) Then objNew.TotalLessOtherFederalCredits = rdr.GetDecimal(86)
            If Not rdr.IsDBNull(87) Then objNew.FederalIndividualSurtax = rdr.GetDecimal(87)
            If Not rdr.IsDBNull(88) Then objNew.ProvincialTaxCreditsRebates = rdr.GetDecimal(88)
            If Not rdr.IsDBNull(89) Then objNew.NetProvincialTaxPayable = rdr.GetDecimal(89)
            If Not rdr.IsDBNull(90) Then objNew.CPPPayableSocialBenefitsRepayment = rdr.GetDecimal(90)
            If Not rdr.IsDBNull(91) Then objNew.TotalTaxesPayable = rdr.GetDecimal(91)
            If Not rdr.IsDBNull(92) Then objNew.TotalPrepaidTaxes = rdr.GetDecimal(92)
            If Not rdr.IsDBNull(93) Then objNew.TotalOverpayments = rdr.GetDecimal(93)
            If Not rdr.IsDBNull(94) Then objNew.TotalOtherCredits = rdr.GetDecimal(94)
            If Not rdr.IsDBNull(95) Then objNew.BalanceDue = rdr.GetDecimal(95)
            If Not rdr.IsDBNull(96) Then objNew.EIBenefits = rdr.GetDecimal(96)
            If Not rdr.IsDBNull(97) Then objNew.T4EIContributions = rdr.GetDecimal(97)
            If Not rdr.IsDBNull(98) Then objNew.SocialBenefitsRepaidEI = rdr.GetDecimal(98)
            If Not rdr.IsDBNull(99) Then objNew.EICalculatedOverpayment = rdr.GetDecimal(99)
            If Not rdr.IsDBNull(100) Then objNew.TotalFedNonRefundableCredits = rdr.GetDecimal(100)
            If Not rdr.IsDBNull(101) Then objNew.TotalProvNonRefundableCredits = rdr.GetDecimal(101)
            If Not rdr.IsDBNull(102) Then objNew.QuebecAbatement = rdr.GetDecimal(102)
            If Not rdr.IsDBNull(103) Then objNew.NumberOfDependants = rdr.GetInt16(103)
            If Not rdr.IsDBNull(104) Then objNew.DependantCredit = rdr.GetDecimal(104)
            If Not rdr.IsDBNull(105) Then objNew.HealthServicesFundDue = rdr.GetDecimal(105)
            If Not rdr.IsDBNull(106) Then objNew.PrescriptionDrugPlanPremium = rdr.GetDecimal(106)

            Return objNew
        End Function
        ''' <summary>
        ''' Runs the full SELECT from GetSelectString and returns an open reader, which the caller
        ''' must close after reading.
        ''' </summary>
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function
        ''' <summary>
        ''' Runs the same query as GetDataReader and returns its result as a DataSet from the
        ''' helper's GetDataset.
        ''' </summary>
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function
        ''' <summary>
        ''' sWhere and sOrderBy are appended verbatim after WHERE and ORDER BY, so they must already
        ''' be valid SQL fragments with any literals formatted by the caller. An empty or Nothing
        ''' argument drops that clause, because Len returns 0 for both. Example: sWhere "" and
        ''' sOrderBy "Name" give "SELECT ... FROM Personal_Tax_Data ORDER BY Name".
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim strSQL As New StringBuilder(500)

            ' The order of this list is the ordinal order MapToObject reads, so adding, removing
            ' or moving a column here needs the same change there. [Year] is bracketed so the SQL
            ' parser takes it as a column name rather than a keyword or function. The trailing
            ' space keeps the last column apart from FROM.
            strSQL.Append("SELECT ")

            'Columns
            strSQL.Append("[Year], Name, ProvinceOfResidence, YearOfBirth, MaritalStatus, ForecastIncome, " & _
                "ForecastExpense, ForecastCAClass, ForecastCAPurchaseCost, ForecastCASaleProceeds, " & _
                "ForecastCAPurchaseDepExp, ForecastCASaleDepExp, DepreciationRate, ForecastDepreciationRate, " & _
                "AccountingMethod, NetSelfEmpIncome, T4GrossIncome, CPPIncome, OASIncome, OASIncomeTaxDeducted, " & _
                "Dividends, Interest, TaxableEligibleCapitalGains, NetRentalIncome, NetMiscTaxableIncome, " & _
                "T4CPPContributions, T4UnionDues, T4CharitableDonations, T4IncomeTaxDeductions, " & _
                "CapitalGainExemptionUsed, RRSPIncome, ForecastRRSPIncome, PrepaidTaxes, " & _
                "TotalCapitalGainLoss, CapitalLossThisYear, CapitalLossNextYear, PensionIncomeQual, " & _
                "PensionIncomeNonQual, OtherIncome, TotalIncome, RRSPContributions, " & _
                "ForecastRRSPContributions, EarnedIncomeLastYear, T4PensionAdjustment, " & _
                "UnusedRRSPContributions, RRSPContributionsUnclaimed, RRSPContributionsClaimed, " & _
                "UnionDues, ChildCareExp, CarryingCharges, SocialBenefitsRepaidOAS, " & _
                "SocialBenefitsRepaidCPP, TotalSocialBenefitsRepaid, OtherTaxDeductions, " & _
                "TotalOtherDeductions, NetIncome, AvailableCGDeduction, CGDeduction, " & _
                "OtherRefundableDeductions, TaxableIncome, SpouseNetIncome, TuitionFees, " & _
                "MonthsAtSchool, MonthsFullTimeAtSchool, MonthsPartTimeAtSchool, " & _
                "OtherCharitableDonations, TotalMedicalExpenses, DisabilityAmount, " & _
                "CalculatedSpousalAmt, EarningsSubjectToCPP, CPPMaxPossible, TotalContributedCPP, " & _
                "CPPOverpayment, CPPPayable, ClaimableTuitionFees, ClaimableEducAmt, " & _
                "AllowableMedicalExp, OtherNonRefundableCredits, AllowableCharitableDonations, " & _
                "TotalNonRefundableCredits, FederalTaxBracket, FederalDividendTaxCredit, " & _
                "BasicFederalTax, FederalPoliticalContribution, InvestmentTaxCredit, " & _
                "OtherFederalCredits, TotalLessOtherFederalCredits, FederalIndividualSurtax, " & _
                "ProvincialTaxCreditsRebates, NetProvincialTaxPayable, " & _
                "CPPPayableSocialBenefitsRepayment, TotalTaxesPayable, TotalPrepaidTaxes, " & _
                "TotalOverpayments, TotalOtherCredits, BalanceDue, EIBenefits, " & _
                "T4EIContributions, SocialBenefitsRepaidEI, EICalculatedOverpayment, " & _
                "TotalFedNonRefundableCredits, TotalProvNonRefundableCredits, QuebecAbatement, " & _
                "NumberOfDependants, DependantCredit, HealthServicesFundDue, " & _
                "PrescriptionDrugPlanPremium ")

            strSQL.Append("FROM Personal_Tax_Data")

            'Where
            If Len(sWhere) > 0 Then
                ' The leading space is needed because the FROM text ends directly after the table
                ' name.
                strSQL.Append(" WHERE " & sWhere)
            End If

            'Order By
            If Len(sOrderBy) > 0 Then
                strSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return strSQL.ToString
        End Function
    End Class
    Private Class iprvPreferenceInfo
        ''' <summary>
        ''' Takes no key: it selects every row of Preference_Info and maps only the first, returning
        ''' Nothing when the table is empty. Because this query uses SELECT * rather than
        ''' GetSelectString, MapToObject's ordinals follow the table's own column order. The first
        ''' 25 columns of the table must therefore be in the order MapToObject expects.
        ''' </summary>
        Public Shared Function GetByKey() As iclsPreferenceInfo
            Dim rdr As OleDbDataReader
            Dim objNew As iclsPreferenceInfo
            Dim strSQL As New StringBuilder(500)

            objNew = Nothing

            strSQL.Append("SELECT * FROM Preference_Info")

            rdr = mobjImportDatahelper.GetDataReader(strSQL.ToString)
            ' Any rows after the first are ignored, and the reader is closed before returning.
            If rdr.Read Then
                objNew = MapToObject(rdr)
            End If
            rdr.Close()
            Return objNew
        End Function

        ''' <summary>
        ''' Same as GetHashTable with no filter and no ordering.
        ''' </summary>
        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim objdr As OleDbDataReader
            Dim objKey As iclsPreferenceInfo
            Dim objHashTable As New Hashtable

            objdr = GetDataReader(sWhere, sOrderBy)


            Do While objdr.Read
                objKey = MapToObject(objdr)
                ' Every row is stored under the key "0", so the result holds at most one row. If
                ' the query returns a second row, Hashtable.Add throws ArgumentException for the
                ' repeated key.
                objHashTable.Add("0", objKey)
            Loop
            objdr.Close()

            Return objHashTable
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' Returns one iclsPreferenceInfo per row in reader order, which is the sOrderBy order when
        ''' one is given. An empty result gives an empty list, not Nothing.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim objdr As OleDbDataReader
            Dim objItem As iclsPreferenceInfo
            Dim objArrayList As ArrayList

            objdr = GetDataReader(sWhere, sOrderBy)

            objArrayList = New ArrayList()
            Do While objdr.Read
                objItem = MapToObject(objdr)
                objArrayList.Add(objItem)
            Loop
            objdr.Close()

            Return objArrayList
        End Function
        ''' <summary>
        ''' Ordinals 0 through 24 match the column list in GetSelectString below. The card and
        ''' account numbers, PrefMailTo and BackupReminderDays are read as Int32 and DefaultDate as
        ''' a DateTime. Every other column is read as text with GetString, and a NULL column leaves
        ''' its property at its starting value.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsPreferenceInfo
            Dim objNew As New iclsPreferenceInfo
            If Not rdr.IsDBNull(0) Then objNew.PrefBankAcctNo = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then objNew.PrefGSTRecvCardNo = rdr.GetInt32(1)
            If Not rdr.IsDBNull(2) Then objNew.PrefGSTPaybCardNo = rdr.GetInt32(2)
            If Not rdr.IsDBNull(3) Then objNew.PrefPSTPaybCardNo = rdr.GetInt32(3)
            If Not rdr.IsDBNull(4) Then objNew.PrefPOSCashCardNo = rdr.GetInt32(4)
            If Not rdr.IsDBNull(5) Then objNew.PrefPOSBankAcctNo = rdr.GetInt32(5)
            If Not rdr.IsDBNull(6) Then objNew.PrefIncSearch = rdr.GetString(6)
            If Not rdr.IsDBNull(7) Then objNew.PrefCFShowInv = rdr.GetString(7)
            If Not rdr.IsDBNull(8) Then objNew.PrefCFShowLast = rdr.GetString(8)
            If Not rdr.IsDBNull(9) Then objNew.PrefMailTo = rdr.GetInt32(9)
            If Not rdr.IsDBNull(10) Then objNew.PrefUsePsa = rdr.GetString(10)
            If Not rdr.IsDBNull(11) Then objNew.PrefShowPrintDate = rdr.GetString(11)
            If Not rdr.IsDBNull(12) Then objNew.SubtractGSTFromTotal = rdr.GetString(12)
            If Not rdr.IsDBNull(13) Then objNew.EnableDocUsedWarning = rdr.GetString(13)
            If Not rdr.IsDBNull(14) Then objNew.ShowReversed = rdr.GetString(14)
            If Not rdr.IsDBNull(15) Then objNew.DefaultDate = rdr.GetDateTime(15)
            If Not rdr.IsDBNull(16) Then objNew.CAISProvince = rdr.GetString(16)
            If Not rdr.IsDBNull(17) Then objNew.PrefPSTRecvCardNo = rdr.GetInt32(17)
            If Not rdr.IsDBNull(18) Then objNew.ShowNextTransactionNumber = rdr.GetString(18)
            If Not rdr.IsDBNull(19) Then objNew.ShowStartupScreen = rdr.GetString(19)
            If Not rdr.IsDBNull(20) Then objNew.ShowCCA = rdr.GetString(20)
            If Not rdr.IsDBNull(21) Then objNew.ShowDetailedInventory = rdr.GetString(21)
            If Not rdr.IsDBNull(22) Then objNew.ShowPayroll = rdr.GetString(22)
            If Not rdr.IsDBNull(23) Then objNew.BackupReminderDays = rdr.GetInt32(23)
            If Not rdr.IsDBNull(24) Then objNew.ShowTransactionsCommodities = rdr.GetString(24)

            Return objNew
        End Function
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function
        ''' <summary>
        ''' Follows the same rules as the Personal_Tax_Data builder: this column order is
        ''' MapToObject's ordinal order, the fragments are appended verbatim, and an empty fragment
        ''' omits its clause.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim strSQL As New StringBuilder(500)

            strSQL.Append("SELECT ")

            'Columns
            strSQL.Append("PrefBankAcctNo, PrefGSTRecvCardNo, PrefGSTPaybCardNo, PrefPSTPaybCardNo, " & _
                "PrefPOSCashCardNo, PrefPOSBankAcctNo, PrefIncSearch, PrefCFShowInv, PrefCFShowLast, " & _
                "PrefMailTo, PrefUsePsa, PrefShowPrintDate, SubtractGSTFromTotal, EnableDocUsedWarning, " & _
                "ShowReversed, DefaultDate, CAISProvince, PrefPSTRecvCardNo, ShowNextTransactionNumber, " & _
                "ShowStartupScreen, ShowCCA, ShowDetailedInventory, ShowPayroll, BackupReminderDays, " & _
                "ShowTransactionsCommodities ")

            strSQL.Append("FROM Preference_Info")

            'Where
            If Len(sWhere) > 0 Then
                strSQL.Append(" WHERE " & sWhere)
            End If

            'Order By
            If Len(sOrderBy) > 0 Then
                strSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return strSQL.ToString
        End Function
    End Class

    Partial Private Class iprvRecordDetails
        ''' <summary>
        ''' Looks up one detail line by the pair RecordNo and DetailNo. It maps only the first
        ''' matching row and returns Nothing when none match. Because it uses SELECT *, the table's
        ''' own columns must begin in the order MapToObject reads: RecordNo, DetailNo, Type and so
        ''' on.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iRecordNo As Integer, ByVal iDetailNo As Integer) As iclsRecordDetails
            Dim rdr As OleDbDataReader
            Dim objNew As iclsRecordDetails
            Dim strSQL As New StringBuilder(500)

            objNew = Nothing

            strSQL.Append("SELECT * FROM Record_Details")

            strSQL.Append(" WHERE ")
            ' The integers are formatted with glbCulture.AppNeutral rather than the current
            ' culture. Example: iRecordNo 12 and iDetailNo 3 give "WHERE RecordNo = 12 AND
            ' DetailNo = 3". The " AND " carries its own spaces because the parts are joined
            ' directly.
            strSQL.Append("RecordNo = " & iRecordNo.ToString(glbCulture.AppNeutral) & " AND ")
            strSQL.Append("DetailNo = " & iDetailNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(strSQL.ToString)
            If rdr.Read Then
                objNew = MapToObject(rdr)
            End If
            rdr.Close()
            Return objNew
        End Function

        ''' <summary>
        ''' Same as GetHashTable with no filter and no ordering.
        ''' </summary>
        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim objdr As OleDbDataReader
            Dim objKey As iclsRecordDetails
            Dim objHashTable As New Hashtable

            objdr = GetDataReader(sWhere, sOrderBy)


            Do While objdr.Read
                objKey = MapToObject(objdr)
                ' The key is "RecordNo,DetailNo"; for example, RecordNo 12 and DetailNo 3 give
                ' "12,3". Ordinals 0 and 1 are read directly here, so those columns must not be
                ' NULL: GetInt32 throws on NULL even though MapToObject skips it. A repeated pair
                ' makes Hashtable.Add throw ArgumentException.
                objHashTable.Add(objdr.GetInt32(0).ToString & "," & objdr.GetInt32(1).ToString, objKey)
            Loop
            objdr.Close()

            Return objHashTable
        End Function

        ''' <summary>
        ''' Same as GetArrayList with no filter and no ordering.
        ''' </summary>
        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' Returns one iclsRecordDetails per row, in sOrderBy order when one is given. An empty
        ''' result gives an empty list.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim objdr As OleDbDataReader
            Dim objItem As iclsRecordDetails
            Dim objArrayList As ArrayList

            objdr = GetDataReader(sWhere, sOrderBy)

            objArrayList = New ArrayList()
            Do While objdr.Read
                objItem = MapToObject(objdr)
                objArrayList.Add(objItem)
            Loop
            objdr.Close()

            Return objArrayList
        End Function
        ''' <summary>
        ''' Ordinals 0 through 12 match the column list in GetSelectString. A NULL column leaves its
        ''' property at the new object's starting value.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsRecordDetails
            Dim objNew As New iclsRecordDetails
            If Not rdr.IsDBNull(0) Then objNew.RecordNo = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then objNew.DetailNo = rdr.GetInt32(1)
            If Not rdr.IsDBNull(2) Then objNew.Type = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then objNew.PayTypeNo = rdr.GetInt32(3)
            If Not rdr.IsDBNull(4) Then objNew.BenefitNo = rdr.GetInt32(4)
            If Not rdr.IsDBNull(5) Then objNew.DeductionNo = rdr.GetInt32(5)
            If Not rdr.IsDBNull(6) Then objNew.NonCash = rdr.GetString(6)
            ' Quantity is read as a Double and converted with CDec. A value outside Decimal's
            ' range, or NaN, makes the conversion throw OverflowException. The Decimal keeps at
            ' most 15 significant digits of the Double.
            If Not rdr.IsDBNull(7) Then objNew.Quantity = CDec(rdr.GetDouble(7))
            If Not rdr.IsDBNull(8) Then objNew.Amount = rdr.GetDecimal(8)
            If Not rdr.IsDBNull(9) Then objNew.EmployerAmount = rdr.GetDecimal(9)
            ' Rate follows the same Double-to-Decimal conversion, with the same overflow and
            ' precision limits as Quantity.
            If Not rdr.IsDBNull(10) Then objNew.Rate = CDec(rdr.GetDouble(10))
            If Not rdr.IsDBNull(11) Then objNew.HSF = rdr.GetString(11)
            ' Remitted is read with GetBoolean. GetRemitWhereHSFImport compares this column with
            ' blnRemitted.
            If Not rdr.IsDBNull(12) Then objNew.Remitted = rdr.GetBoolean(12)
            Return objNew
        End Function
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function
        ''' <summary>
        ''' Follows the same rules as the other builders: this column order is MapToObject's ordinal
        ''' order, fragments are appended verbatim, and an empty fragment omits its clause.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim strSQL As New StringBuilder(500)

            strSQL.Append("SELECT ")

            'Columns
            strSQL.Append("RecordNo, DetailNo, Type, PayTypeNo, BenefitNo, DeductionNo, NonCash, " & _
            "Quantity, Amount, EmployerAmount, Rate, HSF, Remitted ")

            strSQL.Append("FROM Record_Details")

            'Where
            If Len(sWhere) > 0 Then
                strSQL.Append(" WHERE " & sWhere)
            End If

            'Order By
            If Len(sOrderBy) > 0 Then
                strSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return strSQL.ToString
        End Function

        ''' <summary>
        ''' Unlike the Shared members above, this is an instance method, so callers need an
        ''' iprvRecordDetails instance. It lists the ChequeDate of each record that joins to at
        ''' least one detail line passing the filter that GetRemitWhere builds from the remittance
        ''' type, the date range, strTag and blnRemitted.
        ''' </summary>
        Public Function GetRemitDates(ByVal intRemitType As mgrGXStatic.genmPayrollRemittanceType, _
                                       ByVal dtmFrom As Date, ByVal dtmTo As Date, _
                                       Optional ByVal strTag As String = "", _
                                       Optional ByVal blnRemitted As Boolean = False) As ArrayList
            Dim strSQL As String

            ' The inner join gives one row per matching detail line, so a record with several
            ' lines repeats its date. DISTINCT collapses those repeats to one date each.
            strSQL = "SELECT DISTINCT [ChequeDate] FROM [Records] INNER JOIN "
            strSQL = strSQL & "[Record_Details] ON [Records].[RecordNo] = [Record_Details].[RecordNo] WHERE "
            strSQL = strSQL & GetRemitWhere(intRemitType, dtmFrom, dtmTo, strTag, blnRemitted)
            ' Dates come back in ascending order. GetRemitWhere's text must end without its own
            ' ORDER BY, because this clause is appended after it.
            strSQL = strSQL & " ORDER BY [ChequeDate]"
            GetRemitDates = mobjImportDatahelper.GetArrayListDateTime(strSQL)

        End Function

        ''' <summary>
        ''' Uses the same query shape as GetRemitDates, with the filter from GetRemitWhereHSFImport.
        ''' With the default blnRemitted False, it lists dates of records that have detail lines
        ''' whose Remitted is False.
        ''' </summary>
        Public Function GetRemitDatesHSF(ByVal dtmFrom As Date, ByVal dtmTo As Date, _
                                         Optional blnRemitted As Boolean = False) As ArrayList
            Dim strSQL As String

            strSQL = "SELECT DISTINCT [ChequeDate] FROM [Records] INNER JOIN "
            strSQL = strSQL & "[Record_Details] ON [Records].[RecordNo] = [Record_Details].[RecordNo] WHERE "
            strSQL = strSQL & GetRemitWhereHSFImport(dtmFrom, dtmTo, blnRemitted)
            strSQL = strSQL & " ORDER BY [ChequeDate]"
            GetRemitDatesHSF = mobjImportDatahelper.GetArrayListDateTime(strSQL)

        End Function

        ''' <summary>
        ''' Returns a WHERE fragment without the WHERE keyword. A detail line passes only if all
        ''' four tests hold: Type is "D", Remitted equals blnRemitted, its record is posted with a
        ''' ChequeDate in range, and its deduction has a nonzero LiabilityAcctNo and one of four
        ''' SourceDeduction codes. Columns inside the subqueries resolve against their own tables.
        ''' </summary>
        Private Function GetRemitWhereHSFImport(ByVal dtmFrom As Date, ByVal dtmTo As Date, _
                                                Optional blnRemitted As Boolean = False) As String

            ' Records are matched only when their Posted column equals this "Y".
            Dim strPosted As String = "Y"
            Dim strSQL As String

            strSQL = "[Record_Details].[Type] = " & DbString("D") & " AND "
            strSQL = strSQL & "[Record_Details].[Remitted] = " & DbString(blnRemitted) & " AND "
            strSQL = strSQL & "[Record_Details].[RecordNo] IN "
            ' The date range is checked through a subquery on Records by RecordNo, so it does not
            ' depend on the join in the calling query.
            strSQL = strSQL & "    (SELECT [RecordNo] FROM [Records] WHERE [Posted] = " & DbString(strPosted) & " AND "
            ' BETWEEN includes both ends of the range.
            strSQL = strSQL & "        [ChequeDate] BETWEEN "
            ' The format "yyyy\/MM\/dd" escapes the slash so it is written literally instead of as
            ' the culture's date separator, and the # signs mark a date literal. Only the date
            ' part is written, so any time in dtmFrom or dtmTo is dropped and the upper bound is
            ' the start of dtmTo's day.
            strSQL = strSQL & "             #" & Format(dtmFrom, "yyyy\/MM\/dd") & "# AND "
            strSQL = strSQL & "             #" & Format(dtmTo, "yyyy\/MM\/dd") & "#) AND "
            strSQL = strSQL & "[Record_Details].[DeductionNo] IN "
            ' A deduction qualifies only if its LiabilityAcctNo is not 0 and its SourceDeduction
            ' is one of the four codes listed below. Each code is passed through DbString before
            ' it is added.
            strSQL = strSQL & "    (SELECT [DeductionNo] FROM [Deductions] WHERE [LiabilityAcctNo] <> 0 AND "
            strSQL = strSQL & "        [SourceDeduction] IN ("
            strSQL = strSQL & DbString("D") & ", "
            strSQL = strSQL & DbString("G") & ", "
            strSQL = strSQL & DbString("Q") & ", "
            strSQL = strSQL & DbString("B")
            strSQL = strSQL & "))"
            ' The closing "))" ends both the IN list and the Deductions subquery. The callers then
            ' append ORDER BY directly after it.
            GetRemitWhereHSFImport = strSQL

        End Function

    End Class
End Class
End Namespace
