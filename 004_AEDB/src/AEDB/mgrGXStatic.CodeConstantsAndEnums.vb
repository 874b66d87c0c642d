' Defines the fixed codes that mgrGXStatic and its callers share. Nested classes of String
' constants hold values stored or compared as short text codes, and Integer enums hold numeric
' settings. Const members are implicitly Shared and nothing here holds state, so no order of calls
' matters. Under the default Option Compare Binary, comparing a value against these codes is
' case-sensitive, so "y" does not equal genmYesNo.Yes. genmIStatic and genmSStatic give a gap-free
' index starting at 0 to many of the enum and constant groups declared alongside them.
Option Explicit On 
Option Strict On

Namespace AEDB
    Partial Friend Class mgrGXStatic

        ''' <summary>
        ''' Both codes are single upper-case letters. The explicit empty constructor does the same
        ''' as the one the compiler would supply, so an instance carries nothing beyond the
        ''' constants.
        ''' </summary>
        Friend Class genmCashflowMode
            Public Const Actual As String = "A"
            Public Const Projection As String = "P"

            Public Sub New()
            End Sub
        End Class

        ''' <summary>
        ''' Sections use the consecutive letters A to X in declaration order, so a binary sort on
        ''' the stored code gives the same order as the declarations. For example, "B" sorts after
        ''' "A" and before "C", placing BEGINNINGCASHONHAND between CASHINFLOW and INCOME. A new
        ''' section given an out-of-sequence letter would not sort into place.
        ''' </summary>
        Friend Class genmCashflowSection
            Public Const CASHINFLOW As String = "A"
            Public Const BEGINNINGCASHONHAND As String = "B"
            Public Const INCOME As String = "C"
            Public Const GENERALASSETSALES As String = "D"
            Public Const CAPITALASSETSALES As String = "E"
            Public Const LOANADDITIONS As String = "F"
            Public Const DEBTLIABILITYINCREASE As String = "G"
            Public Const EQUITYINFLOW As String = "H"
            Public Const PERSONALADVANCES As String = "I"
            Public Const JCASHINFLOW As String = "J"
            Public Const K As String = "K"
            Public Const CASHOUTFLOW As String = "L"
            Public Const EXPENSES As String = "M"
            Public Const GENERALASSETPURCHASES As String = "N"
            Public Const CAPITALASSETPURCHASES As String = "O"
            Public Const LOANPAYMENTS As String = "P"
            Public Const DEBTLIABILITYDECREASES As String = "Q"
            Public Const EQUITYOUTFLOW As String = "R"
            Public Const PERSONALDRAWINGS As String = "S"
            Public Const TCASHOUTFLOW As String = "T"
            Public Const U As String = "U"
            Public Const ENDINGCASHONHAND As String = "V"
            Public Const W As String = "W"
            Public Const INVENTORY As String = "X"
        End Class

        ''' <summary>
        ''' Chart choices are the digit strings "1" and "2". These do not line up with
        ''' genmIncExpReportType, where LineChart is 2 and BarChart is 3, so convert between the two
        ''' groups by name, not by number.
        ''' </summary>
        Friend Class genmChartTypeOption
            Public Const LineChart As String = "1"
            Public Const BarChart As String = "2"
        End Class

        ''' <summary>
        ''' RL-1 general codes are single letters, each distinct within the group. The same letter
        ''' can mean something else in genmDeductionRL1Rev or genmPayTypeRL1, so a code only has
        ''' meaning together with its group.
        ''' </summary>
        Friend Class genmDeductionRL1Gen
            Public Const None As String = ""
            Public Const D As String = "D" 'RCAP
            Public Const F As String = "F" 'Child Support
            Public Const N As String = "N" 'Child Care
        End Class

        Friend Class genmDeductionRL1Rev
            Public Const None As String = ""
            Public Const B As String = "B" 'PPIP premiums
            Public Const C As String = "C" 'PPIP overpayment
            Public Const E As String = "E" 'Pension Adjustment Buy Back
            Public Const H As String = "H" 'Employee organization
        End Class

        ''' <summary>
        ''' T4 codes are digit strings compared as text, so &lt; and &gt; order them lexically. That
        ''' matches numeric order here only because every non-empty code has exactly two digits.
        ''' </summary>
        Friend Class genmDeductionT4Gen
            Public Const None As String = ""
            Public Const RPPContributions As String = "20" 'RPP contributions
            Public Const UnionDues As String = "44" 'Union dues
            Public Const CharitableDonations As String = "46" 'Charitable donations
        End Class

        ''' <summary>
        ''' This group and genmDeductionT4Gen both define None as the same empty value. A stored
        ''' empty code therefore cannot show which of the two groups it was chosen from.
        ''' </summary>
        Friend Class genmDeductionT4Rev
            Public Const None As String = ""
            Public Const EmployeesCPPcontributions As String = "16" 'Employees CPP contributions
            Public Const EmployeesQPPcontributions As String = "17" 'Employees QPP Contributions
            Public Const EmployeesEIpremiums As String = "18" 'Employees EI premiums
            Public Const Incometaxdeducted As String = "22" 'Income tax deducted
            Public Const EmployeesPPIPpremiums As String = "55" 'Employees PPIP premiums
        End Class

        ''' <summary>
        ''' Six cheque date layouts are keyed by the letters A to F. The letter is not itself a
        ''' format pattern, so whatever formats the date has to map each letter to its own pattern.
        ''' </summary>
        Friend Class genmChequeDateFormat
            Public Const MMDDYYYY As String = "A"
            Public Const DDMMYYYY As String = "B"
            Public Const YYYYMMDD As String = "C"
            Public Const DDMMYYYYSlash As String = "D"
            Public Const MMDDYYYYSlash As String = "E"
            Public Const MMMMDDYYYY As String = "F"
        End Class

        ''' <summary>
        ''' Codes are three or two characters long. A test on the first two characters cannot tell
        ''' them apart: Left("SCS", 2) is "SC", the same as Continuousfeedstubcheque.
        ''' </summary>
        Friend Class genmChequePaperType
            Public Const Sheetfeedstubchequestub As String = "SCS"
            Public Const Sheetfeedchequestubstub As String = "CSS"
            Public Const Continuousfeedchequestub As String = "CS"
            Public Const Continuousfeedstubcheque As String = "SC"
        End Class

        ''' <summary>
        ''' C means Credit here but other things in genmCRASource and genmTransactionDetailType, so
        ''' a code has to be read together with its group.
        ''' </summary>
        Friend Class genmColumn
            Public Const Debit As String = "D"
            Public Const Credit As String = "C"
        End Class

        ''' <summary>
        ''' Letters run A to G, then N, P and Q. Every source code is unique within the group, so
        ''' each one can serve as a lookup key.
        ''' </summary>
        Friend Class genmCRASource
            Public Const AdditionalTaxFederal As String = "A"
            Public Const AdditionalTaxQuebec As String = "B"
            Public Const CPP As String = "C"
            Public Const QPP As String = "D"
            Public Const EI As String = "E"
            Public Const FederalTax As String = "F"
            Public Const ProvincialParentalInsurancePlan As String = "G"
            Public Const CustomDeduction As String = "N"
            Public Const ProvincialTax As String = "P"
            Public Const ProvincialTaxQuebec As String = "Q"
        End Class


        ''' <summary>
        ''' None is its own letter N here, not the empty string that the deduction and pay-type
        ''' groups use for None.
        ''' </summary>
        Friend Class genmDepreciationRate
            Public Const Maximum As String = "M" 'IT473R2
            Public Const None As String = "N"
            Public Const User As String = "U"
        End Class

        ''' <summary>
        ''' The letters do not always match the names' initials: UserDefined is A and
        ''' DecliningBalance is C. Go by the constant, never by the first letter of the name.
        ''' </summary>
        Friend Class genmDepreciationType
            Public Const UserDefined As String = "A"
            Public Const StraightLine As String = "S"
            Public Const DecliningBalance As String = "C" 'canada
            Public Const DoubleDecliningBalance As String = "D" 'us
            Public Const SumofYearsDigits As String = "Y"
        End Class

        ''' <summary>
        ''' PointOfSale is two letters, "PS", the same value genmTransactionScreen and
        ''' genmTransactionHistory use for their point-of-sale screen entries.
        ''' </summary>
        Friend Class genmDocumentTypeFMPRO
            Public Const Deposit As String = "D"
            Public Const ReceivableCharge As String = "R"
            Public Const PointOfSale As String = "PS" 'AE21
        End Class

        ''' <summary>
        ''' Holds the same three codes as genmEmployeeStatus plus Unknown (U). Any
        ''' genmEmployeeStatus value is also valid here, but U has no counterpart there.
        ''' </summary>
        Friend Class genmEmployeePayrollType
            Public Const Active As String = "A"
            Public Const Leave As String = "L"
            Public Const Terminated As String = "T"
            Public Const Unknown As String = "U" 'should never be set to this value, so it is intended as a default
        End Class

        Friend Class genmEmployeeStatus
            Public Const Active As String = "A"
            Public Const Leave As String = "L"
            Public Const Terminated As String = "T"
        End Class

        ''' <summary>
        ''' Fourteen single-letter categories, none sharing a letter. Several letters are not the
        ''' name's initial, for example N for Insurance, D for FeedSupplements and Z for
        ''' FertilizerLime.
        ''' </summary>
        Friend Class genmExpenseCategory
            Public Const Chemical As String = "C"
            Public Const FeedSupplements As String = "D"
            Public Const Fuel As String = "F"
            Public Const Interest As String = "I"
            Public Const Labour As String = "L"
            Public Const Machinery As String = "M"
            Public Const Insurance As String = "N"
            Public Const Other As String = "O"
            Public Const LivestockPurchases As String = "P"
            Public Const Seed As String = "S"
            Public Const FreightTrucking As String = "T"
            Public Const Utilities As String = "U"
            Public Const VeterinarianMedicine As String = "V"
            Public Const FertilizerLime As String = "Z"
        End Class

        ''' <summary>
        ''' Codes are upper-case strings of three or four letters. Under binary comparison "pdf"
        ''' does not equal PDFFormat.
        ''' </summary>
        Friend Class genmExportFormat
            Public Const HTMLFormat As String = "HTML"
            Public Const PDFFormat As String = "PDF"
            Public Const RTFFormat As String = "RTF"
            Public Const TextFormat As String = "TXT"
            Public Const ExcelFormat As String = "XLS"
        End Class

        Friend Class genmFMProRecordType
            Public Const Harvest As String = "H"
            Public Const Sale As String = "S"
            Public Const Adjustment As String = "A"
        End Class

        ''' <summary>
        ''' Commodity kinds here are the letters C, I, L and P. genmAgriStabilityCommodityType names
        ''' the same four kinds as Integers 1 to 4, so map between the two groups by name.
        ''' </summary>
        Friend Class genmInventoryCommodityType
            Public Const Crop As String = "C"
            Public Const Inputs As String = "I"
            Public Const Livestock As String = "L"
            Public Const Perishable As String = "P"
        End Class

        Friend Class genmInventoryReportSortOption
            Public Const Audit As String = "A"
            Public Const ByDate As String = "D"
        End Class

        ''' <summary>
        ''' All fifteen letters are distinct, including InputUse and ValueChange after the gap, so a
        ''' stored letter identifies one transaction kind. Several letters are not initials, such as
        ''' U for Dumped, H for Production and G for Seed.
        ''' </summary>
        Friend Class genmInventoryTransactionType
            Public Const Births As String = "B"
            Public Const CropShare As String = "C"
            Public Const Deaths As String = "D"
            Public Const Dumped As String = "U" 'valueChange with QtyChange
            Public Const Feed As String = "F"
            Public Const OpeningInventory As String = "O"
            Public Const PastYearSales As String = "L" 'added in 12.0
            Public Const Production As String = "H"
            Public Const Purchases As String = "P"
            Public Const Sales As String = "S"
            Public Const Seed As String = "G"
            Public Const TransferIn As String = "N"
            Public Const TransferOut As String = "T"

            Public Const InputUse As String = "I"
            Public Const ValueChange As String = "V"
        End Class

        Friend Class genmInventoryDetailScreen
            'this applies to the inventory DETAIL screen (which is different than the inventory detail report)
            Public Const ValueChange As String = "V"
            Public Const QuantityChange As String = "Q"
            Public Const GradeTransfer As String = "T"
            Public Const Sale As String = "S"
            Public Const OpeningBalance As String = "O"
        End Class


        ''' <summary>
        ''' Letters A to C do not match genmChequeDateFormat: A is DDMMYYYYSlash here but MMDDYYYY
        ''' there. A stored letter must be read with the group it came from.
        ''' </summary>
        Friend Class genmInvoiceDateFormat
            Public Const DDMMYYYYSlash As String = "A"
            Public Const MMDDYYYYSlash As String = "B"
            Public Const MMMDDYYYY As String = "C"
        End Class

        ''' <summary>
        ''' Every paper code here is two characters, unlike genmChequePaperType, which mixes two-
        ''' and three-character codes.
        ''' </summary>
        Friend Class genmInvoicePaperType
            Public Const Sheetfeedblank85x11 As String = "SB"
            Public Const Sheetfeeduniversal85x11 As String = "SU"
            Public Const Continuousfeeduniversal857 As String = "CU"
        End Class

        ''' <summary>
        ''' Only two language codes exist, matching the two text arguments, English and French, that
        ''' clsGXAccountType passes to its base constructor.
        ''' </summary>
        Friend Class genmLanguage
            Public Const English As String = "E"
            Public Const French As String = "F"
        End Class

        ''' <summary>
        ''' Months are the digit strings "1" to "12" with no leading zero, so a text sort puts "10",
        ''' "11" and "12" between "1" and "2". Convert with CInt before ordering or range tests.
        ''' </summary>
        Friend Class genmMonth
            Public Const January As String = "1"
            Public Const February As String = "2"
            Public Const March As String = "3"
            Public Const April As String = "4"
            Public Const May As String = "5"
            Public Const June As String = "6"
            Public Const July As String = "7"
            Public Const August As String = "8"
            Public Const September As String = "9"
            Public Const October As String = "10"
            Public Const November As String = "11"
            Public Const December As String = "12"
        End Class

        ' for retrieving payroll values from vmPayrollAnalysis
        Friend Class genmPayChequeDetailType
            ''' <summary>
            ''' Seven detail codes, all distinct single letters. R and W are not the initials of
            ''' AdvanceRepay and VacationRetained.
            ''' </summary>
            Public Const Pay As String = "P"
            Public Const Advance As String = "A"
            Public Const Benefit As String = "B"
            Public Const Deduction As String = "D"
            Public Const VacationPay As String = "V"
            Public Const AdvanceRepay As String = "R"
            Public Const VacationRetained As String = "W"
        End Class

        Friend Class genmPayChequeType
            ''' <summary>
            ''' A and V are the same letters genmPayChequeDetailType uses for Advance and
            ''' VacationPay, but the two groups are separate and carry different sets.
            ''' </summary>
            Public Const Regular As String = "R"
            Public Const Advance As String = "A"
            Public Const Vacation As String = "V"
        End Class

        ''' <summary>
        ''' Each value is the count of periods a year implied by the cycle name. For example,
        ''' CInt(genmPayCycle.BiWeekly) is 26, so spreading 52,000 over that cycle gives 52000 / 26
        ''' = 2,000 per period.
        ''' </summary>
        Friend Class genmPayCycle
            Public Const Annual As String = "1"
            Public Const Monthly As String = "12"
            Public Const SemiMonthly As String = "24"
            Public Const BiWeekly As String = "26"
            Public Const Weekly As String = "52"
        End Class

        Friend Class genmPayTypeT4
            Public Const None As String = ""
            ''' <summary>
            ''' Commissions is the only non-empty code. Like the T4 deduction groups, it is a digit
            ''' string compared as text.
            ''' </summary>
            Public Const Commissions As String = "42"
        End Class

        Friend Class genmPayTypeRL1
            Public Const None As String = ""
            ''' <summary>
            ''' Single-letter RL-1 pay codes: M, O, R, S and T. R also appears in
            ''' genmPayChequeDetailType with another meaning.
            ''' </summary>
            Public Const M As String = "M" 'maternity and parental benefit
            Public Const O As String = "O" 'registered retirement plan
            Public Const R As String = "R" 'retiring allowance
            Public Const S As String = "S" 'registered retirement savings plan
            Public Const T As String = "T" 'pension or superannuation
        End Class

        ''' <summary>
        ''' Thirteen two-letter upper-case codes, all distinct, so each can key a per-jurisdiction
        ''' table.
        ''' </summary>
        Friend Class genmProvince
            Public Const Alberta As String = "AB" 'IT473R2
            Public Const BritishColumbia As String = "BC" 'IT473R2
            Public Const Manitoba As String = "MB" 'IT473R2
            Public Const NewBrunswick As String = "NB" 'IT473R2
            Public Const NewfoundlandAndLabrador As String = "NL" 'AE19
            Public Const NovaScotia As String = "NS" 'IT473R2
            Public Const NorthwestTerritories As String = "NT" 'IT520
            Public Const Nunavut As String = "NU" 'IT520
            Public Const Ontario As String = "ON" 'IT473R2
            Public Const PrinceEdwardIsland As String = "PE" 'IT473R2
            Public Const Quebec As String = "QC" 'IT473R2
            Public Const Saskatchewan As String = "SK" 'IT473R2
            Public Const Yukon As String = "YT" 'IT520
        End Class

        Friend Class genmPSTBasis
            ''' <summary>
            ''' Amount is A, but AmountplusGST is T rather than a letter drawn from its name.
            ''' </summary>
            Public Const Amount As String = "A"
            Public Const AmountplusGST As String = "T" 'totalincludes GST
        End Class

        Friend Class genmPSTDetail
            Public Const Combine As String = "C"
            Public Const Separate As String = "S"
        End Class

        'formerly genmRemitType
        Friend Class genmRemittanceType
            ''' <summary>
            ''' P means Payroll here while genmTaxesColumn uses P for PST, so a remittance code must
            ''' not be checked against the tax-column letters.
            ''' </summary>
            Public Const GST As String = "G"
            Public Const PST As String = "S" 'added in 12.0 to distinguish from payroll on reports
            Public Const Payroll As String = "P"
        End Class

        Friend Class genmReportOption
            'Report Option
            Public Const Summary As String = "S"
            Public Const ByAccount As String = "A"
            Public Const Byenterprise As String = "E"
        End Class

        Friend Class genmRetainVacation
            ''' <summary>
            ''' Dontpayvacationpay is the digit zero, not the letter O. The other two reuse the N
            ''' and Y letters of genmYesNo.
            ''' </summary>
            Public Const Dontpayvacationpay As String = "0"
            Public Const Payvacationpayoneverypaycheque As String = "N"
            Public Const Holdvacationpayforvacationpaycheque As String = "Y"
        End Class

        Friend Class genmRL1TransmitterType
            ''' <summary>
            ''' Transmitter types are the digit strings "1" to "3", stored and compared as text.
            ''' </summary>
            Public Const Foryourself As String = "1"
            Public Const Onbehalfofotherfilers As String = "2"
            Public Const Foryourselfandonbehalfofotherfilers As String = "3"
        End Class

        Friend Class genmStarterCategory
            ''' <summary>
            ''' Twenty-four categories, each a distinct upper-case letter. The letters are not in
            ''' name order, so sorting by code does not sort by name.
            ''' </summary>
            Public Const Grains As String = "A"
            Public Const Oilseeds As String = "B"
            Public Const Pulse As String = "L"
            Public Const Cattle As String = "C"
            Public Const Poultry As String = "D"
            Public Const Swine As String = "E"
            Public Const Potato As String = "G"
            Public Const Dairy As String = "I"
            Public Const Sheep As String = "Z"
            Public Const Trucking As String = "H"
            Public Const SpecialtyLivestock As String = "K"
            Public Const OtherPoultry As String = "M"
            Public Const Horse As String = "U"
            Public Const Greenhouse As String = "R"
            Public Const Vegetable As String = "V"
            Public Const Berry As String = "S"
            Public Const Woodlot As String = "T"
            Public Const Winery As String = "W"
            Public Const Orchard As String = "O"
            Public Const MarketGarden As String = "N"
            Public Const Vineyard As String = "Y"
            Public Const Tobacco As String = "J"
            Public Const Aquaculture As String = "F"
            Public Const FloralGreenhouse As String = "X"
        End Class

        Friend Class genmStatementFormat
            ''' <summary>
            ''' Statement formats are the digit strings "1" to "3", compared as text like the other
            ''' groups.
            ''' </summary>
            Public Const Blank As String = "1" 'don't care what the value is
            Public Const U11 As String = "2"
            Public Const U07 As String = "3"
        End Class

        Friend Class genmT1163SectionEdit
            ''' <summary>
            ''' CommoditySales and CommodityPurchases both hold "CM", so a stored "CM" only shows a
            ''' commodity section and cannot be mapped back to one of the two names.
            ''' </summary>
            Public Const CommoditySales As String = "CM"
            Public Const CommodityPurchases As String = "CM"

            Public Const OtherIncome As String = "OI"
            Public Const EligibleExpense As String = "EL"
            Public Const NonEligibleExpense As String = "NL" 'not in ag stability only in income averaging
        End Class

        Friend Class genmT1163SectionReport
            ''' <summary>
            ''' Each code is two letters, with Unknown as "XX". Every code in genmT1163SectionEdit
            ''' (CM, OI, EL, NL) also appears here, so an edit code can be used as a report code
            ''' without translation.
            ''' </summary>
            Public Const Unknown As String = "XX"
            Public Const CommodityPreliminary As String = "CM"
            Public Const QualifyingIncome As String = "QI"
            Public Const NonQualifyingIncome As String = "NI"
            Public Const QualifyingExpense As String = "QE"
            Public Const NonQualifyingExpense As String = "NE"
            Public Const OtherIncome As String = "OI"
            Public Const EligibleExpense As String = "EL"
            Public Const NonEligibleExpense As String = "NL"  'not in ag stability, only in income averaging
            Public Const FarmActivity As String = "FA"
            Public Const TaxReturn As String = "TX"
            Public Const ShareholderEquity As String = "SE"
            Public Const GrossMargin As String = "GM"
        End Class

        Friend Class genmT1163AccountType
            Public Const Income As String = "I"
            Public Const Expense As String = "E"
            ''' <summary>
            ''' IncomeExpense is the two-letter "IE", so an = test against "I" or "E" does not match
            ''' it. A contains-style test such as InStr would match it for both.
            ''' </summary>
            Public Const IncomeExpense As String = "IE"
        End Class

        Friend Class genmT2042AccountType
            Public Const Income As String = "I"
            Public Const Expense As String = "E"
        End Class

        Friend Class genmTaxesColumn
            Public Const None As String = "N"
            ''' <summary>
            ''' The brackets are only identifier escapes; the members are read as
            ''' genmTaxesColumn.GST and genmTaxesColumn.PST. Both (B) is its own code rather than a
            ''' combination of G and P.
            ''' </summary>
            Public Const [GST] As String = "G"
            Public Const [PST] As String = "P"
            Public Const Both As String = "B"
        End Class

        Friend Class genmTaxesColumnTrans
            ''' <summary>
            ''' B, G and P recur from genmTaxesColumn, but N here is NoTaxesaddGSTPST while N there
            ''' is None, so values from the two groups must not be mixed.
            ''' </summary>
            Public Const Bothtaxesinamount As String = "B"
            Public Const NoTaxesaddGSTPST As String = "N"
            Public Const GSTinamountPSTexempt As String = "G"
            Public Const PSTinamountaddGST As String = "P"
            Public Const GSTinamountaddPST As String = "T"
            Public Const AddGSTPSTexempt As String = "A"
            Public Const User As String = "U"

        End Class


        Friend Class genmTaxUse
            ''' <summary>
            ''' Zerorated (Z) is a third state besides Y and N, so treating every value other than Y
            ''' as No would fold zero-rated into No.
            ''' </summary>
            Public Const No As String = "N"
            Public Const Yes As String = "Y"
            Public Const Zerorated As String = "Z"
        End Class

        Friend Class genmTransactionDetailType
            ''' <summary>
            ''' Twenty-nine codes, all distinct. They are mostly letters, and many do not follow the
            ''' names: GSTPaid is T, PSTPaid is P and GeneralJournal is J.
            ''' </summary>
            Public Const OpeningBalance As String = "O"
            Public Const Expense As String = "E"
            Public Const Income As String = "I"
            Public Const Bank As String = "B"
            Public Const Inventory As String = "V"


            Public Const CapitalAssetPurchase As String = "C"
            Public Const CapitalAssetSale As String = "F"
            Public Const LoanPayment As String = "N"
            Public Const LoanAddition As String = "L"

            Public Const AssetPurchase As String = "A"
            Public Const AssetSale As String = "K"
            Public Const Equity As String = "Q"
            Public Const PersonalDraw As String = "D"
            Public Const PersonalAdvance As String = "S"

            Public Const ReceivableCharge As String = "G"
            Public Const ReceivablePayment As String = "H"
            Public Const PayableCharge As String = "X"
            Public Const PayablePayment As String = "Y"
            Public Const GSTPaid As String = "T"
            Public Const GSTCollected As String = "U"
            Public Const PSTCollected As String = "Z"
            Public Const GeneralJournal As String = "J" 'added in 12.0
            Public Const DebtLiabilityAddition As String = "M" 'added in 13.0
            Public Const DebtLiabilityPayment As String = "W" 'added in 13.0
            Public Const RetainedEarnings As String = "R" 'r changed 13.0
            Public Const PSTPaid As String = "P" 'added in 12.0 t changed to "P" in 13.0
            ''' <summary>
            ''' The three credit-card kinds use the digits "1" to "3", which cannot collide with any
            ''' letter code in the group.
            ''' </summary>
            Public Const CreditCardPayment As String = "1" ' +20041500
            Public Const CreditCardAdvance As String = "2" ' +20041500
            Public Const CreditCard As String = "3" ' +20041500

            Public Sub New()
            End Sub
        End Class

        Friend Class genmTransactionEditType
            ''' <summary>
            ''' Old uses X rather than O, so each of the five edit types keeps a distinct letter.
            ''' </summary>
            Public Const Header As String = "H"
            Public Const Main As String = "M"
            Public Const Derived As String = "D"
            Public Const Total As String = "T"
            Public Const Old As String = "X"
        End Class

        Friend Class genmTransactionHistory
            ''' <summary>
            ''' Mixes three sets of values. The history filters are whole words ("Recent", "All",
            ''' "Audit"). The screen codes equal genmTransactionScreen's GJ and PS. The
            ''' transaction-type letters equal genmTransactionType's W, D, I, B, P, R and E. Those
            ''' repeated values have to change together with the other groups, or matching against
            ''' them stops working.
            ''' </summary>
            Public Const Recent As String = "Recent"
            Public Const All As String = "All"
            Public Const AuditNumber As String = "Audit"

            Public Const ScreenGeneralJournal As String = "GJ"
            Public Const ScreenPointOfSale As String = "PS"

            Public Const TransactionTypeWithdrawal As String = "W"
            Public Const TransactionTypeDeposit As String = "D"
            Public Const TransactionTypeInventoryAdjustment As String = "I"
            Public Const TransactionTypeBankTransfer As String = "B"
            Public Const TransactionTypePayableCharge As String = "P"
            Public Const TransactionTypeReceivableCharge As String = "R"
            Public Const TransactionTypePaycheque As String = "E"
        End Class

        Friend Class genmTransactionScreen
            ''' <summary>
            ''' Seven distinct two-letter screen codes. GJ and PS are also copied into
            ''' genmTransactionHistory.
            ''' </summary>
            Public Const Transaction As String = "EN"
            Public Const System As String = "SY"
            Public Const GeneralJournal As String = "GJ"
            Public Const PointOfSale As String = "PS"
            Public Const InventoryAdjustment As String = "IN" '+20042200
            Public Const Payroll As String = "PR"
            Public Const RemitPayroll As String = "RP" '-20110209
        End Class

        Friend Class genmTransactionType
            ''' <summary>
            ''' GeneralJournal is G here but J in genmTransactionDetailType, and D is Deposit here
            ''' but PersonalDraw there, so type and detail codes are not interchangeable.
            ''' </summary>
            Public Const OpeningBalance As String = "O"
            Public Const Withdrawal As String = "W"
            Public Const Deposit As String = "D"
            Public Const InventoryAdjustment As String = "I" '+20042200
            Public Const BankTransfer As String = "B"
            Public Const PayableCharge As String = "P"
            Public Const ReceivableCharge As String = "R"
            Public Const GeneralJournal As String = "G"

            Public Const Paycheque As String = "E"


        End Class

        Friend Class genmVacationType
            Public Const Weeks As String = "W"
            Public Const Percent As String = "P"

        End Class

        Friend Class genmYesNo
            Public Const Yes As String = "Y"
            Public Const No As String = "N"
        End Class

        ''' <summary>
        ''' Starts at 1, so a variable of this type left unset holds 0, which is none of these
        ''' members.
        ''' </summary>
        Friend Enum genmAccountCategory As Integer
            Assets = 1
            Liabilities = 2
            Equity = 3
            Income = 4
            Expense = 5
        End Enum

        Friend Enum genmAccountListType As Integer
            FinancialRatiosCurrentAssets = 1
            FinancialRatiosCurrentLiabilities = 2
            FinancialRatiosCashEquivalents = 3
            ProductionUnitCostingIncome = 4
            ProductionUnitCostingExpense = 5
            AverageSalePriceIncome = 6
        End Enum

        ''' <summary>
        ''' ActivationMode runs 1 to 3 while genmActivationTheme uses 100 and 200, so a theme value
        ''' cast to a mode matches no member.
        ''' </summary>
        Friend Enum genmActivationMode As Integer
            NotActivated = 1
            ActivatedClientMode = 2
            ActivatedAccountantMode = 3
        End Enum

        Friend Enum genmActivationTheme As Integer
            Client = 100
            Accountant = 200
        End Enum

        Friend Enum genmActiveStatus As Integer
            Active = 1
            Inactive = 2
        End Enum

        ''' <summary>
        ''' These are the Integer counterparts of the letters in genmInventoryCommodityType,
        ''' numbered 1 to 4.
        ''' </summary>
        Friend Enum genmAgriStabilityCommodityType As Integer
            Crops = 1
            Inputs = 2
            Livestock = 3
            Perishable = 4
        End Enum

        ''' <summary>
        ''' Both ApplicationMode and ActivationMode run 1 to 3 with different meanings. Option
        ''' Strict On rejects an implicit conversion between them, but CType would still convert by
        ''' number.
        ''' </summary>
        Friend Enum genmApplicationMode As Integer
            ClientDividingDateIsNotSet = 1
            ClientDividingDateIsSet = 2
            Accountant = 3
        End Enum

        Friend Enum genmCapitalAssetReportType As Integer
            ''' <summary>
            ''' All is 0, the value of an unset variable, so a report type never assigned reads as
            ''' All.
            ''' </summary>
            All = 0
            Current = 1
            Purchases = 2
            Sales = 3
        End Enum

        Friend Enum genmContactStatus As Integer
            Active = 1
            Inactive = 2
            HasNonZeroBalance = 3
        End Enum

        Friend Enum genmContactType As Integer
            ''' <summary>
            ''' None is 0, so a new genmContactType variable starts as None.
            ''' </summary>
            None = 0
            Customer = 1
            Supplier = 2
            Personal = 3
        End Enum

        Friend Enum genmDefaultDate As Integer
            UseTodaysDate = 1
            UseLastEnteredDate = 2
        End Enum

        Friend Enum genmDropDownOptions As Integer
            ''' <summary>
            ''' The None-adding options are 1 and 2, the All-adding options 3 and 4, and 0 adds
            ''' nothing, which is also the default of an unset variable.
            ''' </summary>
            NoOptions = 0
            AddNoneTop = 1
            AddNoneBottom = 2
            AddAllTop = 3
            AddAllBotton = 4
        End Enum

        Friend Enum genmDropDownResult As Integer
            ''' <summary>
            ''' All is -1 and None is 0. Since 0 is also an unset Integer, a result that was never
            ''' assigned reads as None.
            ''' </summary>
            All = -1
            None = 0
        End Enum

        Friend Enum genmEnterpriseListType As Integer
            ''' <summary>
            ''' Value 2 is unused. A loop from 1 to 3 over this enum meets a value that is not a
            ''' member.
            ''' </summary>
            ProductionUnitCosting = 1
            EfficiencyMeasures = 3
        End Enum

        Friend Enum genmFMPROFarmPlanSection As Integer
            ''' <summary>
            ''' Sections are numbered 0 to 22 with no gaps and NoCategory at 0. An array of 23 slots
            ''' indexed by CInt(section) therefore covers every member, and an unset section lands
            ''' on NoCategory.
            ''' </summary>
            NoCategory = 0
            EquipmentRepairsMaintenance = 1
            GeneralFarmInsurance = 2
            AccountingLegalFees = 3
            Utilities = 4
            PropertyTaxes = 5
            InterestOperatingCredit = 6
            InterestCapitalCredit = 7
            PrincipalPayments = 8
            DepreciationEquipment = 9
            DepreciationBuildings = 10
            MiscExpense1 = 11
            EquipmentLicensingInsurance = 12
            MiscExpense2 = 13
            MiscExpense3 = 14
            MiscExpense4 = 15
            BuildingRepairsMaintenance = 16
            RentEquipment = 17
            RentLand = 18
            FuelLubricants = 19
            FreightTrucking = 20
            ToolsSupplies = 21
            WagesBenefits = 22
        End Enum

        Friend Enum genmFinancialRatio As Integer
            AcidTestorQuickRatio = 1
            CurrentRatio = 2
            DebtStructureRatio = 3
            DebttoAssetRatio = 4
            EquityRatio = 5
            DebttoEquityRatio = 6
            CapitalTurnoverRatio = 7
        End Enum

        Friend Enum genmGSTName As Integer
            ''' <summary>
            ''' GSTName and genmPSTName are numbered separately: 1 is GST in one and PST in the
            ''' other.
            ''' </summary>
            GST = 1
            HST = 2
        End Enum

        Friend Enum genmIStatic As Integer
            ''' <summary>
            ''' Indexes run 0 to 23 with no gaps, and each of the 24 names matches an enum in this
            ''' class once the genm prefix is dropped, such as AccountCategory for
            ''' genmAccountCategory. Every value is set explicitly, so inserting a name mid-list
            ''' means renumbering every later entry. ActivationTheme sits at 23, outside
            ''' alphabetical order.
            ''' </summary>
            AccountCategory = 0
            AccountListType = 1
            ActiveStatus = 2
            AgriStabilityCommodityType = 3
            ApplicationMode = 4
            ActivationMode = 5
            ContactStatus = 6
            ContactType = 7
            DefaultDate = 8
            DropDownResult = 9
            EnterpriseListType = 10
            FinancialRatio = 11
            FMPROFarmPlanSection = 12
            GSTName = 13
            PayrollRemittanceType = 14
            Postable = 15
            PSTName = 16
            RemittanceCRA = 17
            RemittanceWCB = 18
            Report = 19
            SyncResult = 20
            SyncTransactionType = 21
            TaxRemittanceType = 22
            ActivationTheme = 23
        End Enum

        Friend Enum genmIncExpReportStyle As Integer
            ''' <summary>
            ''' Styles run 0 to 6, and General is 0, the value of an unset variable.
            ''' </summary>
            General = 0
            FiveYear = 1
            Budget = 2
            Enterprise = 3
            FiveYearIncome = 4
            FiveYearExpense = 5
            PersonalBudget = 6
        End Enum

        Friend Enum genmIncExpReportType As Integer
            ''' <summary>
            ''' Summary is 0 and Detail is 1, and the chart styles follow at 2 and 3. Those chart
            ''' numbers differ from the "1" and "2" strings in genmChartTypeOption.
            ''' </summary>
            Summary = 0
            Detail = 1
            LineChart = 2
            BarChart = 3
        End Enum

        Friend Enum genmPSTName As Integer
            PST = 1
            QST = 2
            RST = 3
            SST = 4
        End Enum

        Friend Enum genmPayrollRemittanceType As Integer
            ''' <summary>
            ''' Separate from genmRemittanceCRA, where 1 is Never rather than CRA, so the two enums
            ''' must not be cast into each other.
            ''' </summary>
            CRA = 1
            WCB = 2
            Quebec = 3
            Custom = 4
        End Enum

        Friend Enum genmPostable As Integer
            All = 1
            Postable = 2
            UserPostable = 3
        End Enum

        Friend Enum genmRemittanceCRA As Integer
            ''' <summary>
            ''' Values 1 to 5 share names and numbers with genmRemittanceWCB, so CType of a WCB
            ''' value to this enum keeps its meaning. Weekly (6) and BiMonthly (7) exist only here,
            ''' so converting them the other way gives a value that is not a WCB member.
            ''' </summary>
            Never = 1
            Monthly = 2
            Annually = 3
            Quarterly = 4
            SemiAnnually = 5
            Weekly = 6
            BiMonthly = 7
        End Enum

        Friend Enum genmRemittanceWCB As Integer
            Never = 1
            Monthly = 2
            Annually = 3
            Quarterly = 4
            SemiAnnually = 5
        End Enum

        Friend Enum genmReport As Integer
            ''' <summary>
            ''' Numbered 0 to 45 with no gaps, and the nine Header entries take 0 to 8. A test such
            ''' as value &gt; HeaderRecentReports therefore separates report entries from headers.
            ''' </summary>
            HeaderInventory = 0
            HeaderContacts = 1
            HeaderFinancial = 2
            HeaderTransactionAccountInformation = 3
            HeaderBanking = 4
            HeaderTaxInformation = 5
            HeaderReceivablesandPayables = 6
            HeaderPayroll = 7
            HeaderRecentReports = 8
            GSTReport = 9
            Inventory = 10
            Bank = 11
            PayrollSetupDetails = 12
            Receivables = 13
            Transactions = 14
            IncomeExpense = 15
            GeneralLedgerAccountSummary = 16
            BalanceSheet = 17
            PSTReport = 18
            ContactsLabels = 19
            AdvancedInventoryDetail = 20
            BankRecHistory = 21
            EmployeeListing = 22
            TrialBalance = 23
            ChartofAccounts = 24
            EmployeeEarningsDeductions = 25
            AgriStabilityT1163 = 26
            EmployeeYearToDate = 27
            NetWorth = 28
            AccountReferences = 29
            T2042 = 30
            Payables = 31
            CCASchedule = 32
            CashFlow = 33
            CapitalAssetSchedule = 34
            Remittance = 35
            T4 = 36
            Purchases = 37
            Sales = 38
            CoverPage = 39
            RL1 = 40
            CashReconciliation = 41
            Loan = 42
            RetainedEarnings = 43
            IncomeExpenseTemp = 44
            AccountantsChanges = 45
        End Enum

        Friend Enum genmSStatic As Integer
            ''' <summary>
            ''' Indexes run 0 to 69 with no gaps. Entries such as CashflowSection (13) name the
            ''' matching constant class here, genmCashflowSection. As in genmIStatic, inserting a
            ''' name mid-list means renumbering every later entry.
            ''' </summary>
            AccountClass = 0
            AccountMapType = 1
            AccountingMethod = 2
            AccountType = 3
            AddRemove = 4
            BalanceSource = 5
            BenefitsRL1 = 6
            BenefitT4 = 7
            BankRecCleared = 8
            BudgetSection = 9
            BusinessType = 10
            CapitalAssetKey = 11
            CashflowMode = 12
            CashflowSection = 13
            ChartTypeOption = 14
            ChequeDateFormat = 15
            ChequePaperType = 16
            Column = 17
            CRASource = 18
            DeductionRL1Gen = 19
            DeductionRL1Rev = 20
            DeductionT4Gen = 21
            DeductionT4Rev = 22
            DepreciationRate = 23
            DepreciationType = 24
            DocumentTypeFMPRO = 25
            EmployeePayrollType = 26
            EmployeeStatus = 27
            ExpenseCategory = 28
            ExportFormat = 29
            FMPRORecordType = 30
            InventoryCommodityType = 31
            InventoryReportSortOption = 32
            InventoryTransactionType = 33
            InvoiceDateFormat = 34
            InvoicePaperType = 35
            Language = 36
            Month = 37
            MonthShort = 38
            PayChequeDetailType = 39
            PayChequeType = 40
            PayCycle = 41
            PayTypeRL1 = 42
            PayTypeT4 = 43
            Province = 44
            ProvinceCode = 45
            PSTBasis = 46
            PSTDetail = 47
            RemittanceType = 48
            ReportOption = 49
            RetainVacation = 50
            RL1BoxOSource = 51
            RL1TransmitterType = 52
            StarterCategory = 53
            StatementFormat = 54
            T1163SectionEdit = 55
            T1163SectionReport = 56
            T1163AccountType = 57
            T2042AccountType = 58
            TaxesColumn = 59
            TaxesColumnTrans = 60
            TaxUse = 61
            TransactionDetailType = 62
            TransactionEditType = 63
            TransactionHistory = 64
            TransactionScreen = 65
            TransactionType = 66
            VacationType = 67
            WCBName = 68
            YesNo = 69
        End Enum

        ''' <summary>
        ''' Public, but nested in the Friend class mgrGXStatic, so it is reachable only where
        ''' mgrGXStatic is. Values 7 to 9 are the three IsValidError results, in the same order as
        ''' genmSyncTransactionType.
        ''' </summary>
        Public Enum genmSyncResult As Integer
            Skipped = 1
            Inserted = 2
            Updated = 3
            Deleted = 4
            DeletedByParent = 5
            WasDeletedOnClient = 6
            InsertIsValidError = 7
            UpdateIsValidError = 8
            DeleteIsValidError = 9
            InsertAlreadyExists = 10
        End Enum

        Friend Enum genmSyncTransactionType As Integer
            ''' <summary>
            ''' Insert, Update and Delete are 1 to 3 in the same order as the IsValidError results 7
            ''' to 9, so each operation's error result is its value plus 6. For example, Update is 2
            ''' and 2 + 6 = 8, which is UpdateIsValidError.
            ''' </summary>
            Insert = 1
            Update = 2
            Delete = 3
        End Enum

        Friend Enum genmTaxRemittanceType As Integer
            ''' <summary>
            ''' Both is 3, which equals GST Or PST (1 Or 2), so (value And GST) &lt;&gt; 0 is true
            ''' for GST and Both alike.
            ''' </summary>
            GST = 1
            PST = 2
            Both = 3
        End Enum

    End Class


End Namespace
