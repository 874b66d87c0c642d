' Registers fixed integer-coded lookup lists in the shared dictionary mdicILists, then declares
' the string codes and integer enums that the rest of the class compares values against. Each Init
' routine checks for its key, creates an empty List(Of GARDENIA.AEListItemInteger), adds that list
' to the dictionary and only then fills it. Because the list is a reference, the items added later
' are the ones stored under the key. The code classes hold only Public Const fields, so their
' values are compiled into every place that uses them. The enums at the end supply numeric values,
' such as the FairMarketValueView periods, that the lists repeat as item codes.
Option Explicit On
Option Strict On

Imports GARDENIA.DB.clsDBList
Imports GARDENIA.DB.Common.clsDBConnectionStatic
Partial Friend Class mgrGXStatic

    ''' <summary>
    ''' The ContainsKey guard makes a repeated call leave the stored list alone rather than calling
    ''' Add again with a key that is already present. Every Init routine below uses the same guard.
    ''' Unlike the other lists, this one starts at code 0.
    ''' </summary>
    Private Shared Sub InitSpecialErrorFlags()
        If Not mdicILists.ContainsKey(genmIStatic.SpecialErrorFlags) Then
            Dim lclsList As List(Of GARDENIA.AEListItemInteger) = New List(Of GARDENIA.AEListItemInteger)
            ' The list is registered while still empty and filled afterwards. The dictionary entry
            ' and lclsList are the same object, so the Add calls that follow fill the stored list.
            mdicILists.Add(genmIStatic.SpecialErrorFlags, lclsList)

            ' Code 0 is paired with two empty texts, so looking up 0 gives an item with no
            ' caption. Code 1 is the only flag that has a text.
            lclsList.Add(New GARDENIA.AEListItemInteger(0, "", ""))
            lclsList.Add(New GARDENIA.AEListItemInteger(1, "Inventory adjustment required error flag", ""))
        End If
    End Sub

    ''' <summary>
    ''' Codes 1 to 3 are added in order with no gaps, so an item's position in the list equals its
    ''' code minus one. Any caller that indexes by position depends on that order.
    ''' </summary>
    Private Shared Sub InitStatementReportSection()
        If Not mdicILists.ContainsKey(genmIStatic.StatementReportSection) Then
            Dim lclsList As List(Of GARDENIA.AEListItemInteger) = New List(Of GARDENIA.AEListItemInteger)
            mdicILists.Add(genmIStatic.StatementReportSection, lclsList)

            lclsList.Add(New GARDENIA.AEListItemInteger(1, "Charge", ""))
            lclsList.Add(New GARDENIA.AEListItemInteger(2, "ChargeDetail", ""))
            lclsList.Add(New GARDENIA.AEListItemInteger(3, "Payment", ""))
        End If
    End Sub
    ''' <summary>
    ''' The codes run from 1 to 10 with no gaps. Every entry passes an empty third argument, unlike
    ''' FairMarketValueView, which supplies a French text in that position.
    ''' </summary>
    Private Shared Sub InitSyncResult()
        If Not mdicILists.ContainsKey(genmIStatic.SyncResult) Then
            Dim lclsList As List(Of GARDENIA.AEListItemInteger) = New List(Of GARDENIA.AEListItemInteger)
            mdicILists.Add(genmIStatic.SyncResult, lclsList)

            lclsList.Add(New GARDENIA.AEListItemInteger(1, "Skipped", ""))
            lclsList.Add(New GARDENIA.AEListItemInteger(2, "Inserted", ""))
            lclsList.Add(New GARDENIA.AEListItemInteger(3, "Updated", ""))
            lclsList.Add(New GARDENIA.AEListItemInteger(4, "Deleted", ""))
            lclsList.Add(New GARDENIA.AEListItemInteger(5, "Deleted by parent", ""))
            lclsList.Add(New GARDENIA.AEListItemInteger(6, "Was deleted on client", ""))
            lclsList.Add(New GARDENIA.AEListItemInteger(7, "Insert Validation Error", ""))
            lclsList.Add(New GARDENIA.AEListItemInteger(8, "Update Validation Error", ""))
            lclsList.Add(New GARDENIA.AEListItemInteger(9, "Delete Validation Error", ""))
            lclsList.Add(New GARDENIA.AEListItemInteger(10, "Insert Already Exists", ""))
        End If
    End Sub

    Private Shared Sub InitSyncTransactionType()
        If Not mdicILists.ContainsKey(genmIStatic.SyncTransactionType) Then
            Dim lclsList As List(Of GARDENIA.AEListItemInteger) = New List(Of GARDENIA.AEListItemInteger)
            mdicILists.Add(genmIStatic.SyncTransactionType, lclsList)

            ' Each text is a composite format string with two placeholders. Passing it to
            ' String.Format with fewer than two arguments throws FormatException. For example,
            ' formatting code 1 with X and Y gives Added to X: Y.
            lclsList.Add(New GARDENIA.AEListItemInteger(1, "Added to {0}: {1}.", ""))
            lclsList.Add(New GARDENIA.AEListItemInteger(2, "Updated {0}: {1}.", ""))
            lclsList.Add(New GARDENIA.AEListItemInteger(3, "Deleted from {0}: {1}.", ""))
        End If
    End Sub
    ''' <summary>
    ''' These integer codes 1 and 2 cover the same two taxes that genmRemittanceType codes as the
    ''' strings G and S. A value from one set cannot be compared with a value from the other without
    ''' an explicit mapping.
    ''' </summary>
    Private Shared Sub InitTaxRemittanceType()
        If Not mdicILists.ContainsKey(genmIStatic.TaxRemittanceType) Then
            Dim lclsList As List(Of GARDENIA.AEListItemInteger) = New List(Of GARDENIA.AEListItemInteger)
            mdicILists.Add(genmIStatic.TaxRemittanceType, lclsList)

            lclsList.Add(New GARDENIA.AEListItemInteger(1, "GST", ""))
            lclsList.Add(New GARDENIA.AEListItemInteger(2, "PST", ""))
        End If
    End Sub

    ''' <summary>
    ''' Codes 1 to 3 equal the members of genmFairMarketValueView at the end of the file, so
    ''' CInt(genmFairMarketValueView.Quarterly) finds the Quarterly item. This is the only list here
    ''' that fills the third argument, and it does so with French texts. Changing a code here
    ''' without changing the enum, or the other way round, breaks that match.
    ''' </summary>
    Private Shared Sub InitFairMarketValueView()
        If Not mdicILists.ContainsKey(genmIStatic.FairMarketValueView) Then
            Dim lclsList As List(Of GARDENIA.AEListItemInteger) = New List(Of GARDENIA.AEListItemInteger)
            mdicILists.Add(genmIStatic.FairMarketValueView, lclsList)

            lclsList.Add(New GARDENIA.AEListItemInteger(1, "Monthly", "Mensuelle"))
            lclsList.Add(New GARDENIA.AEListItemInteger(2, "Quarterly", "Trimestrielle"))
            lclsList.Add(New GARDENIA.AEListItemInteger(3, "Annually", "Annuelle"))
        End If
    End Sub


#Region " SIC - Do not modify "

    ''' <summary>
    ''' All five letters are distinct, so any of these codes can be told apart from the others,
    ''' including Primary, which is declared apart from the other four.
    ''' </summary>
    Friend Class genmAccountClass
        Public Const Detail As String = "D"
        Public Const Header As String = "H"
        Public Const SubAccount As String = "S"
        Public Const Total As String = "T"

        Public Const Primary As String = "P"
    End Class
    Friend Class genmAccountMapType
        Public Const General As String = "G"
    End Class
    Friend Class genmAccountingMethod
        Public Const Accrual As String = "A"
        Public Const Cash As String = "C"
    End Class
    ''' <summary>
    ''' Thirteen distinct one-letter codes. Several letters do not follow the member name: Inventory
    ''' is V, Loan is N, CreditCard is R and Equity is Q. Always map through the constant, never by
    ''' taking the first letter of a name.
    ''' </summary>
    Friend Class genmAccountType
        Public Const Asset As String = "A"
        Public Const BankAccount As String = "B"
        Public Const CapitalAsset As String = "C"
        Public Const Inventory As String = "V"
        Public Const Liability As String = "L"
        Public Const Loan As String = "N"
        Public Const CreditCard As String = "R"
        Public Const PersonalDrawing As String = "D"
        Public Const PersonalAdvance As String = "P"
        Public Const Equity As String = "Q"
        Public Const Income As String = "I"
        Public Const InventoryAdjustment As String = "J"
        Public Const Expense As String = "E"
    End Class
    Friend Class genmAddRemove
        Public Const Add As String = "A"
        Public Const Remove As String = "R"
    End Class
    Friend Class genmBalanceSource
        Public Const FMV As String = "F"
        Public Const Book As String = "B"
    End Class
    ''' <summary>
    ''' The underscore in _201 exists because a Visual Basic identifier cannot begin with a digit;
    ''' the value itself is 201 with no underscore. Values mix digits, single letters and
    ''' letter-hyphen-digit forms such as G-1, so the hyphen is part of the stored code.
    ''' </summary>
    Friend Class genmBenefitsRL1
        Public Const None As String = ""
        Public Const _201 As String = "201"
        Public Const G1 As String = "G-1"
        Public Const J As String = "J"
        Public Const K As String = "K"
        Public Const K1 As String = "K-1"
        Public Const L As String = "L"
        Public Const L3 As String = "L-3"
        Public Const P As String = "P"
        Public Const V As String = "V"
        Public Const V1 As String = "V-1"
        Public Const W As String = "W"
    End Class
    ''' <summary>
    ''' Every code except None is a two-digit string. Text comparison therefore orders these codes
    ''' the same way as numeric comparison, for example 30 before 90. That holds only while every
    ''' code keeps exactly two digits.
    ''' </summary>
    Friend Class genmBenefitT4
        Public Const None As String = ""
        Public Const Boardandlodging As String = "30"
        Public Const Travelinaprescribedzone As String = "32"
        Public Const Personaluseofemployersautomobileormotorvehicle As String = "34"
        Public Const Interestfreeandlowinterestloans As String = "36"
        Public Const Securityoptionsbenefits As String = "38"
        Public Const Othertaxableallowancesandbenefits As String = "40"
        Public Const Securityoptionsbenefitsonorafterjune2024 As String = "90"
    End Class
    ''' <summary>
    ''' This is a three-state code, not a Boolean. A test written only against Yes or No misses the
    ''' Temp value T.
    ''' </summary>
    Friend Class genmBankRecCleared
        Public Const Yes As String = "Y"
        Public Const No As String = "N"
        Public Const Temp As String = "T"
    End Class
    Friend Class genmBudgetSection
        Public Const Income As String = "A"
        Public Const PersonalAdvance As String = "B"
        Public Const Expense As String = "C"
        Public Const PersonalDrawing As String = "D"
    End Class
    Friend Class genmBusinessType
        Public Const Corporation As String = "C"
        Public Const Partner As String = "P"
        Public Const SoleProprietor As String = "S"
    End Class
    ''' <summary>
    ''' Two codes, A and T, are both named for no transactions. A check for that state has to accept
    ''' both values.
    ''' </summary>
    Friend Class genmCapitalAssetKey
        Public Const ANotransactions As String = "A"
        Public Const PurchasedSold As String = "B"
        Public Const Purchased As String = "P"
        Public Const Sold As String = "S"
        Public Const TNotransactions As String = "T"
    End Class
    Friend Class genmCashflowMode
        Public Const Actual As String = "A"
        Public Const Projection As String = "P"
    End Class
    ''' <summary>
    ''' The 24 codes run from A to X with no gaps and in declaration order, so sorting rows by code
    ''' reproduces the declared section order. Adding a section between two existing ones would mean
    ''' re-lettering every later member. K, U and W have no descriptive names and are used as they
    ''' stand.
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
    Friend Class genmChartTypeOption
        Public Const LineChart As String = "1"
        Public Const BarChart As String = "2"
    End Class
    ''' <summary>
    ''' The same letter means a different layout in genmInvoiceDateFormat. There, A is
    ''' day/month/year with slashes, while in this class that layout is D. Codes must not be passed
    ''' from one of these classes to the other.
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
    ''' Each three-letter code spells the parts in the order the member name lists them, with S for
    ''' stub and C for cheque. For example, Sheetfeedstubchequestub gives SCS.
    ''' </summary>
    Friend Class genmChequePaperType
        Public Const Sheetfeedstubchequestub As String = "SCS"
        Public Const Sheetfeedchequestubstub As String = "CSS"
    End Class
    Friend Class genmColumn
        Public Const Debit As String = "D"
        Public Const Credit As String = "C"
    End Class
    ''' <summary>
    ''' The codes run from A to G, then jump to N, P and Q. CustomDeduction is N because C is
    ''' already used by CPP.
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
    ''' _235 follows the same underscore rule as _201 above. Values such as A-3 and O-4 keep their
    ''' hyphen as part of the code.
    ''' </summary>
    Friend Class genmDeductionRL1Gen
        Public Const None As String = ""
        Public Const _235 As String = "235"
        Public Const A3 As String = "A-3"
        Public Const D As String = "D"
        Public Const D1 As String = "D-1"
        Public Const D2 As String = "D-2"
        Public Const D3 As String = "D-3"
        Public Const F As String = "F"
        Public Const N As String = "N"
        Public Const O4 As String = "O-4"
    End Class
    Friend Class genmDeductionRL1Rev
        Public Const None As String = ""
        Public Const B As String = "B"
        Public Const C As String = "C"
        Public Const E As String = "E"
        Public Const H As String = "H"
    End Class
    ''' <summary>
    ''' Every code except None is a two-digit string. The two security option deduction members have
    ''' near-identical names and differ only in their values, 91 and 92, so choose between them by
    ''' value.
    ''' </summary>
    Friend Class genmDeductionT4Gen
        Public Const None As String = ""
        Public Const RPPContributions As String = "20"
        Public Const UnionDues As String = "44"
        Public Const CharitableDonations As String = "46"
        Public Const Workerscompensationbenefitesrepaidtotheemployer As String = "77"
        Public Const Employeepaidpremiumsforprivatehealthservicesplans As String = "85"
        Public Const Securityoptionsdeductions1101donorafterjune2024 As String = "91"
        Public Const Securityoptionsdeductions1101d1onorafterjune2024 As String = "92"
        Public Const Indianactexemptincomerppcontributions As String = "94"
        Public Const Indianactexemptincomeuniondues As String = "95"
    End Class
    Friend Class genmDeductionT4Rev
        Public Const None As String = ""
        Public Const EmployeesCPPcontributions As String = "16"
        Public Const EmployeesQPPcontributions As String = "17"
        Public Const EmployeesEIpremiums As String = "18"
        Public Const Incometaxdeducted As String = "22"
        Public Const EmployeesPPIPpremiums As String = "55"
    End Class
    Friend Class genmDepreciationRate
        Public Const Maximum As String = "M"
        Public Const None As String = "N"
        Public Const User As String = "U"
    End Class
    ''' <summary>
    ''' The letters do not all come from the names: UserDefined is A and DecliningBalance is C,
    ''' while DoubleDecliningBalance takes D.
    ''' </summary>
    Friend Class genmDepreciationType
        Public Const UserDefined As String = "A"
        Public Const StraightLine As String = "S"
        Public Const DecliningBalance As String = "C"
        Public Const DoubleDecliningBalance As String = "D"
        Public Const SumofYearsDigits As String = "Y"
    End Class
    ''' <summary>
    ''' Codes here are one or two characters long. PointOfSale, PS, is the same string as
    ''' genmTransactionScreen.PointOfSale and genmTransactionHistory.ScreenPointOfSale.
    ''' </summary>
    Friend Class genmDocumentTypeFMPRO
        Public Const Deposit As String = "D"
        Public Const ReceivableCharge As String = "R"
        Public Const PointOfSale As String = "PS"
    End Class
    ''' <summary>
    ''' This class uses the same A, L and T codes as genmEmployeeStatus, plus U for Unknown. Every
    ''' genmEmployeeStatus value is therefore also a valid value here, but U is not valid as an
    ''' employee status.
    ''' </summary>
    Friend Class genmEmployeePayrollType
        Public Const Active As String = "A"
        Public Const Leave As String = "L"
        Public Const Terminated As String = "T"
        Public Const Unknown As String = "U"
    End Class
    Friend Class genmEmployeeStatus
        Public Const Active As String = "A"
        Public Const Leave As String = "L"
        Public Const Terminated As String = "T"
    End Class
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
    Friend Class genmGSTName
        Public Const GST As String = "GST"
        Public Const HST As String = "HST"
    End Class
    ''' <summary>
    ''' These are the same four categories as the genmAgriStabilityCommodityType enum, coded C, I, L
    ''' and P here against 1 to 4 there. This class has no member matching the enum's None = 0.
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
    ''' Fifteen distinct letters. Dumped is U, PastYearSales is L, Production is H, Seed is G and
    ''' TransferIn is N, because D, P, S and T are already used by Deaths, Purchases, Sales and
    ''' TransferOut.
    ''' </summary>
    Friend Class genmInventoryTransactionType
        Public Const Births As String = "B"
        Public Const CropShare As String = "C"
        Public Const Deaths As String = "D"
        Public Const Dumped As String = "U"
        Public Const Feed As String = "F"
        Public Const OpeningInventory As String = "O"
        Public Const PastYearSales As String = "L"
        Public Const Production As String = "H"
        Public Const Purchases As String = "P"
        Public Const Sales As String = "S"
        Public Const Seed As String = "G"
        Public Const TransferIn As String = "N"
        Public Const TransferOut As String = "T"
        Public Const InputUse As String = "I"
        Public Const ValueChange As String = "V"
    End Class

    ''' <summary>
    ''' ValueChange shares the code V with genmInventoryTransactionType.ValueChange, and
    ''' OpeningBalance shares O with OpeningInventory there. However, GradeTransfer here is T, which
    ''' that class uses for TransferOut.
    ''' </summary>
    Friend Class genmInventoryDetailScreen
        Public Const ValueChange As String = "V"
        Public Const QuantityChange As String = "Q"
        Public Const GradeTransfer As String = "T"
        Public Const Sale As String = "S"
        Public Const OpeningBalance As String = "O"
    End Class
    ''' <summary>
    ''' This class uses only three letters, and each means a different layout from the same letter
    ''' in genmChequeDateFormat.
    ''' </summary>
    Friend Class genmInvoiceDateFormat
        Public Const DDMMYYYYSlash As String = "A"
        Public Const MMDDYYYYSlash As String = "B"
        Public Const MMMDDYYYY As String = "C"
    End Class
    Friend Class genmLanguage
        Public Const English As String = "E"
        Public Const French As String = "F"
    End Class
    ''' <summary>
    ''' Single is written in brackets because it is a Visual Basic keyword; the value is still S.
    ''' </summary>
    Friend Class genmMarriageStatus
        Public Const Married As String = "M"
        Public Const Divorced As String = "D"
        Public Const [Single] As String = "S"
    End Class
    ''' <summary>
    ''' The values are unpadded month numbers stored as strings. Ordinal string comparison therefore
    ''' puts October (10) before February (2). Convert first, for example CInt(genmMonth.October)
    ''' gives 10, before sorting or range checks.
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
    ''' <summary>
    ''' Codes vary from two to six digits. Agriculture, 11, is a prefix of CropProduction,
    ''' AnimalProductionAquaculture, ForestryAndLogging and Fishing, but not of Sawmills or
    ''' Pulpmills. So StartsWith(genmNAICSCode.Agriculture) is true for 1141 and false for 321111.
    ''' </summary>
    Friend Class genmNAICSCode
        Public Const None As String = ""
        Public Const CropProduction As String = "111"
        Public Const AnimalProductionAquaculture As String = "112"
        Public Const ForestryAndLogging As String = "113"
        Public Const Fishing As String = "1141"
        Public Const Sawmills As String = "321111"
        Public Const Pulpmills As String = "32211"
        Public Const Agriculture As String = "11"
    End Class
    Friend Class genmPayChequeDetailType
        Public Const Pay As String = "P"
        Public Const Advance As String = "A"
        Public Const Benefit As String = "B"
        Public Const Deduction As String = "D"
        Public Const VacationPay As String = "V"
        Public Const AdvanceRepay As String = "R"
        Public Const VacationRetained As String = "W"
    End Class
    Friend Class genmPayChequeType
        Public Const Regular As String = "R"
        Public Const Advance As String = "A"
        Public Const Vacation As String = "V"
    End Class
    ''' <summary>
    ''' Each value equals the number of periods of that kind in a year, for example Weekly is 52 and
    ''' SemiMonthly is 24. Because the values are strings, arithmetic needs a conversion;
    ''' CInt(genmPayCycle.BiWeekly) gives 26.
    ''' </summary>
    Friend Class genmPayCycle
        Public Const Annual As String = "1"
        Public Const Monthly As String = "12"
        Public Const SemiMonthly As String = "24"
        Public Const BiWeekly As String = "26"
        Public Const Weekly As String = "52"
    End Class
    Friend Class genmPayTypeRL1
        Public Const None As String = ""
        Public Const A1 As String = "A-1"
        Public Const A2 As String = "A-2"
        Public Const M As String = "M"
        Public Const O As String = "O"
        Public Const Q As String = "Q"
        Public Const R As String = "R"
        Public Const R1 As String = "R-1"
        Public Const S As String = "S"
        Public Const T As String = "T"
    End Class
    Friend Class genmPayTypeT4
        Public Const None As String = ""
        Public Const Commissions As String = "42"
        Public Const EligibleRetiringAllowance As String = "66"
        Public Const NonEligibleRetiringAllowance As String = "67"
        Public Const IndianActExemptIncomenonEligibleRetiringAllowances As String = "69"
        Public Const IndianActExemptIncome As String = "71"
        Public Const IndianActExemptIncomeSelfEmployment As String = "88"
    End Class
    ''' <summary>
    ''' There are thirteen two-letter codes, one for each Canadian province and territory, in the
    ''' standard postal abbreviation form.
    ''' </summary>
    Friend Class genmProvince
        Public Const Alberta As String = "AB"
        Public Const BritishColumbia As String = "BC"
        Public Const Manitoba As String = "MB"
        Public Const NewBrunswick As String = "NB"
        Public Const NewfoundlandAndLabrador As String = "NL"
        Public Const NovaScotia As String = "NS"
        Public Const NorthwestTerritories As String = "NT"
        Public Const Nunavut As String = "NU"
        Public Const Ontario As String = "ON"
        Public Const PrinceEdwardIsland As String = "PE"
        Public Const Quebec As String = "QC"
        Public Const Saskatchewan As String = "SK"
        Public Const Yukon As String = "YT"
    End Class
    Friend Class genmPSTBasis
        Public Const Amount As String = "A"
        Public Const AmountplusGST As String = "T"
    End Class
    Friend Class genmPSTDetail
        Public Const Combine As String = "C"
        Public Const Separate As String = "S"
    End Class
    Friend Class genmPSTName
        Public Const PST As String = "PST"
        Public Const QST As String = "QST"
        Public Const RST As String = "RST"
        Public Const SST As String = "SST"
    End Class
    ''' <summary>
    ''' PST is coded S here, while genmTaxesColumn codes PST as P and Payroll here takes P. The same
    ''' letter therefore means different taxes in the two classes.
    ''' </summary>
    Friend Class genmRemittanceType
        Public Const GST As String = "G"
        Public Const PST As String = "S"
        Public Const Payroll As String = "P"
    End Class
    Friend Class genmReportOption
        Public Const Summary As String = "S"
        Public Const ByAccount As String = "A"
        Public Const Byenterprise As String = "E"
    End Class
    ''' <summary>
    ''' The codes mix a digit, 0, with the letters N and Y. A Yes/No test against genmYesNo sees
    ''' only two of the three states.
    ''' </summary>
    Friend Class genmRetainVacation
        Public Const Dontpayvacationpay As String = "0"
        Public Const Payvacationpayoneverypaycheque As String = "N"
        Public Const Holdvacationpayforvacationpaycheque As String = "Y"
    End Class
    ''' <summary>
    ''' By its name, code 3 is the combination of codes 1 and 2. It is a separate value, not a sum
    ''' that code would build from the other two.
    ''' </summary>
    Friend Class genmRL1TransmitterType
        Public Const Foryourself As String = "1"
        Public Const Onbehalfofotherfilers As String = "2"
        Public Const Foryourselfandonbehalfofotherfilers As String = "3"
    End Class
    ''' <summary>
    ''' These cover the same periods as genmPayCycle except Annual, but use letters instead of
    ''' period counts. Moving a value between the classes needs an explicit mapping, for example
    ''' BiWeekly is B here and 26 there.
    ''' </summary>
    Friend Class genmROEPayPeriod
        Public Const BiWeekly As String = "B"
        Public Const Monthly As String = "M"
        Public Const SemiMonthly As String = "S"
        Public Const Weekly As String = "W"
    End Class
    ''' <summary>
    ''' Twenty-four distinct letters, declared out of alphabetical order. P and Q are unused, so
    ''' sorting by code does not follow declaration order.
    ''' </summary>
    Friend Class genmStarterCategory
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
        Public Const Blank As String = "1"
        Public Const U11 As String = "2"
    End Class
    ''' <summary>
    ''' OtherIncome, EligibleExpense and NonEligibleExpense use the same codes, OI, EL and NL, as
    ''' genmT1163SectionReport. CM appears in both classes, under CommoditySalesPurchases here and
    ''' CommodityPreliminary there.
    ''' </summary>
    Friend Class genmT1163SectionEdit
        Public Const CommoditySalesPurchases As String = "CM"
        Public Const OtherIncome As String = "OI"
        Public Const EligibleExpense As String = "EL"
        Public Const NonEligibleExpense As String = "NL"
    End Class
    ''' <summary>
    ''' Unknown is XX, a two-character code like every other member, so code that checks length
    ''' still accepts it.
    ''' </summary>
    Friend Class genmT1163SectionReport
        Public Const Unknown As String = "XX"
        Public Const CommodityPreliminary As String = "CM"
        Public Const QualifyingIncome As String = "QI"
        Public Const NonQualifyingIncome As String = "NI"
        Public Const QualifyingExpense As String = "QE"
        Public Const NonQualifyingExpense As String = "NE"
        Public Const OtherIncome As String = "OI"
        Public Const EligibleExpense As String = "EL"
        Public Const NonEligibleExpense As String = "NL"
        Public Const FarmActivity As String = "FA"
        Public Const TaxReturn As String = "TX"
        Public Const ShareholderEquity As String = "SE"
        Public Const GrossMargin As String = "GM"
    End Class
    Friend Class genmT1163AccountType
        Public Const Income As String = "I"
        Public Const Expense As String = "E"
        Public Const IncomeExpense As String = "IE"
    End Class
    Friend Class genmT2042AccountType
        Public Const Income As String = "I"
        Public Const Expense As String = "E"
    End Class
    ''' <summary>
    ''' N means None here, but in genmTaxesColumnTrans it means NoTaxesAddGSTPST, and B means Both
    ''' here but BothTaxesInAmount there.
    ''' </summary>
    Friend Class genmTaxesColumn
        Public Const None As String = "N"
        Public Const GST As String = "G"
        Public Const PST As String = "P"
        Public Const Both As String = "B"
    End Class
    Friend Class genmTaxesColumnTrans
        Public Const BothTaxesInAmount As String = "B"
        Public Const NoTaxesAddGSTPST As String = "N"
        Public Const GSTInAmountPSTExempt As String = "G"
        Public Const PSTInAmountAddGST As String = "P"
        Public Const GSTInAmountAddPST As String = "T"
        Public Const AddGSTPSTExempt As String = "A"
        Public Const User As String = "U"
    End Class
    ''' <summary>
    ''' Zerorated, Z, exists only in this class. genmTaxUsePST accepts only N and Y, so Z is not
    ''' valid where a PST usage code is expected.
    ''' </summary>
    Friend Class genmTaxUse
        Public Const No As String = "N"
        Public Const Yes As String = "Y"
        Public Const Zerorated As String = "Z"
    End Class
    Friend Class genmTaxUsePST
        Public Const No As String = "N"
        Public Const Yes As String = "Y"
    End Class
    ''' <summary>
    ''' The 26 letter codes use every letter from A to Z exactly once. The last five members
    ''' therefore use the digits 1 to 5, which makes the codes a mix of letters and digits.
    ''' </summary>
    Friend Class genmTransactionDetailType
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
        Public Const GeneralJournal As String = "J"
        Public Const DebtLiabilityAddition As String = "M"
        Public Const DebtLiabilityPayment As String = "W"
        Public Const RetainedEarnings As String = "R"
        Public Const PSTPaid As String = "P"
        Public Const CreditCardPayment As String = "1"
        Public Const CreditCardAdvance As String = "2"
        Public Const CreditCard As String = "3"
        Public Const CreditNoteCreate As String = "4"
        Public Const CreditNoteApply As String = "5"
    End Class
    ''' <summary>
    ''' Old is X and CreditNote is C. Every other letter follows the member name.
    ''' </summary>
    Friend Class genmTransactionEditType
        Public Const Header As String = "H"
        Public Const Main As String = "M"
        Public Const Derived As String = "D"
        Public Const Total As String = "T"
        Public Const Old As String = "X"
        Public Const CreditNote As String = "C"
    End Class
    ''' <summary>
    ''' This class mixes history filter values (All, Recent, Audit) with codes from other classes.
    ''' ScreenGeneralJournal and ScreenPointOfSale match genmTransactionScreen. Each TransactionType
    ''' member matches the genmTransactionType member of the same name, for example Withdrawal W and
    ''' Paycheque E.
    ''' </summary>
    Friend Class genmTransactionHistory
        Public Const All As String = "All"
        Public Const Recent As String = "Recent"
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
    ''' <summary>
    ''' Every code is two letters. GeneralJournal is GJ here but G in genmTransactionType, so screen
    ''' codes and transaction type codes cannot be compared with each other.
    ''' </summary>
    Friend Class genmTransactionScreen
        Public Const Transaction As String = "EN"
        Public Const System As String = "SY"
        Public Const GeneralJournal As String = "GJ"
        Public Const PointOfSale As String = "PS"
        Public Const InventoryAdjustment As String = "IN"
        Public Const Payroll As String = "PR"
        Public Const RemitPayroll As String = "RP"
    End Class
    ''' <summary>
    ''' OpeningBalance, O, and GeneralJournal, G, have no TransactionType counterpart in
    ''' genmTransactionHistory. Every other member has one there with the same value.
    ''' </summary>
    Friend Class genmTransactionType
        Public Const OpeningBalance As String = "O"
        Public Const Withdrawal As String = "W"
        Public Const Deposit As String = "D"
        Public Const InventoryAdjustment As String = "I"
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
    Friend Class genmBox45
        Public Const Option1 As String = "1"
        Public Const Option2 As String = "2"
        Public Const Option3 As String = "3"
        Public Const Option4 As String = "4"
        Public Const Option5 As String = "5"

    End Class

    Friend Class genmBox29
        Public Const Option15 As String = "15"
    End Class

#End Region

#Region " Enums - Do not modify "

    ''' <summary>
    ''' Enum members default to Integer. A variable of an enum type starts at 0, which names no
    ''' member here because the values begin at 1. The same holds for every enum in this file that
    ''' does not declare a 0 member.
    ''' </summary>
    Friend Enum genmARAPType
        AR = 1
        AP = 2
    End Enum
    Friend Enum genmAccountCategory
        Assets = 1
        Liabilities = 2
        Equity = 3
        Income = 4
        Expense = 5
    End Enum
    Friend Enum genmAccountListType
        FinancialRatiosCurrentAssets = 1
        FinancialRatiosCurrentLiabilities = 2
        FinancialRatiosCashEquivalents = 3
        ProductionUnitCostingIncome = 4
        ProductionUnitCostingExpense = 5
        AverageSalePriceIncome = 6
    End Enum
    ''' <summary>
    ''' None is 0, so an enum variable that has not been assigned reads as None. The other members
    ''' run from 1 to 16 with no gaps.
    ''' </summary>
    Friend Enum genmAccountSearchType
        None = 0
        IncomeExpense = 1
        OpeningBalanceOffSet = 2
        OpeningBalanceOffSetMidYear = 3
        Postable = 4
        PostableInventory = 5
        PostableLoan = 6
        UserPostableAsset = 7
        UserPostableBankAndCreditCard = 8
        UserPostableCapitalAsset = 9
        UserPostableExpense = 10
        UserPostableIncome = 11
        UserPostableInventory = 12
        UserPostableInventoryAdjustment = 13
        UserPostableLiability = 14
        UserPostablePersonalAdvance = 15
        UserPostablePersonalDrawing = 16
    End Enum
    Friend Enum genmActivationMode
        NotActivated = 1
        ActivatedClientMode = 2
        ActivatedAccountantMode = 3
    End Enum
    ''' <summary>
    ''' The values 100 and 200 do not overlap genmActivationMode's 1 to 3. Converting a mode number
    ''' straight to this enum gives a value with no name.
    ''' </summary>
    Friend Enum genmActivationTheme
        Client = 100
        Accountant = 200
    End Enum
    Friend Enum genmActiveStatus
        Active = 1
        Inactive = 2
    End Enum
    Friend Enum genmAgriStabilityCommodityType
        None = 0
        Crops = 1
        Inputs = 2
        Livestock = 3
        Perishable = 4
    End Enum
    ''' <summary>
    ''' This enum and genmActivationMode both use 1 to 3 with different meanings. Accountant is 3
    ''' here, while 3 is ActivatedAccountantMode there, so values should not be moved between the
    ''' two enums by number.
    ''' </summary>
    Friend Enum genmApplicationMode
        ClientDividingDateIsNotSet = 1
        ClientDividingDateIsSet = 2
        Accountant = 3
    End Enum
    Friend Enum genmBudgetShowColumn
        Difference = 1
        Progress = 2
    End Enum
    Friend Enum genmBudgetType
        Monthly = 1
        MonthlyVariable = 2
        Yearly = 3
    End Enum
    ''' <summary>
    ''' All is 0, so an unassigned variable of this enum type selects All.
    ''' </summary>
    Friend Enum genmCapitalAssetReportType
        All = 0
        Current = 1
        Purchases = 2
        Sales = 3
    End Enum
    ''' <summary>
    ''' InPossession is 0, so an unassigned state variable reads as InPossession rather than
    ''' Purchased.
    ''' </summary>
    Friend Enum genmCapitalAssetState
        InPossession = 0
        Purchased = 1
        Sold = 2
        Reversed = 3
    End Enum
    ''' <summary>
    ''' Members run from 0 to 19 with no gaps, and None is the default value.
    ''' </summary>
    Friend Enum genmCeresLinks
        None = 0
        Home = 1
        Search = 2
        Community = 3
        Support = 4
        CapitalCostAllowance = 5
        HealthCheckCode4HeaderTotal = 6
        LoanCalculators = 7
        MobileAppleStore = 8
        MobileGoogleStore = 9
        MobileSync = 10
        PayrollTD1 = 11
        PayrollRL1 = 12
        PayrollT4 = 13
        PayrollROE = 14
        PurchaseCheques = 15
        WhatsNew = 16
        RenewNow = 17
        PartnerProgramResourceCentre = 18
        PayrollRL1WorkChartB = 19
    End Enum
    ''' <summary>
    ''' Active and Inactive have the same numbers as in genmActiveStatus. HasNonZeroBalance, 3,
    ''' exists only here.
    ''' </summary>
    Friend Enum genmContactStatus
        Active = 1
        Inactive = 2
        HasNonZeroBalance = 3
    End Enum
    Friend Enum genmContactType
        None = 0
        Customer = 1
        Supplier = 2
        Personal = 3
    End Enum
    Friend Enum genmDateType
        Range = 1
        AsAt = 2
    End Enum
    Friend Enum genmDeductionCalculationType
        Amount = 1
        Percent = 2
    End Enum
    Friend Enum genmDefaultDate
        UseTodaysDate = 1
        UseLastEnteredDate = 2
    End Enum
    ''' <summary>
    ''' Apart from NoOptions, odd values place the extra entry at the top and even values place it
    ''' at the bottom. For example, AddAllBottom is 4 and 4 Mod 2 = 0, so it is a bottom option.
    ''' </summary>
    Friend Enum genmDropDownOptions
        NoOptions = 0
        AddNoneTop = 1
        AddNoneBottom = 2
        AddAllTop = 3
        AddAllBottom = 4
        AddBlankTop = 5
        AddBlankBottom = 6
    End Enum
    ''' <summary>
    ''' All is -1 and None is 0. None therefore equals the default value of an unassigned Integer or
    ''' enum variable.
    ''' </summary>
    Friend Enum genmDropDownResult
        All = -1
        None = 0
    End Enum
    ''' <summary>
    ''' Value 2 is skipped, so CType(2, genmEnterpriseListType) produces a value with no name, and
    ''' [Enum].IsDefined returns False for it.
    ''' </summary>
    Friend Enum genmEnterpriseListType
        ProductionUnitCosting = 1
        EfficiencyMeasures = 3
    End Enum
    ''' <summary>
    ''' Values run from 0 to 22 with no gaps, and NoCategory is the default.
    ''' EquipmentLicensingInsurance, 12, sits between MiscExpense1 and MiscExpense2, so the
    ''' MiscExpense members are not consecutive.
    ''' </summary>
    Friend Enum genmFMPROFarmPlanSection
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
    ''' <summary>
    ''' These values are the item codes that InitFairMarketValueView adds, 1 to 3. Renumbering this
    ''' enum would stop CInt lookups from finding the matching list item.
    ''' </summary>
    Friend Enum genmFairMarketValueView
        Monthly = 1
        Quarterly = 2
        Annually = 3
    End Enum

#End Region

End Class
