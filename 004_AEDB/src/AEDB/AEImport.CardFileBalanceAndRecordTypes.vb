' Looks up card-file balance rows for a card number and date range, and declares the plain record
' classes that hold rows of many other tables during an import. A single lookup runs from
' GetByCardNoAndDate into GetByKey. GetByKey picks one of three SQL builders from a one-letter
' type code, runs the text through the shared mobjImportDatahelper to get an OleDbDataReader, maps
' at most the first row and closes the reader. GetSortedListByTypeAndDate passes the same type and
' range to GetSortedList unchanged. The remaining classes have no methods: each is a set of public
' fields whose Strings start as empty text, Dates as Date.MinValue and numbers as zero, so a fresh
' instance can be filled field by field.
Imports System.Data.OleDb
Imports System.Data.SqlServerCe
Imports System.Windows.Forms

Namespace AEDB
Partial Public Class AEImport

#Region "Code written By The Engine"

#Region "clsCardFileBalance"

    Partial Private Class iprvCardFileBalance

        ''' <summary>
        ''' Passes the type code and both range bounds to GetSortedList as they are, so its result
        ''' depends only on what GetSortedList builds for that code and range.
        ''' </summary>
        Public Shared Function GetSortedListByTypeAndDate(ByVal sType As String, ByVal dtMinDate As Date, ByVal dtMaxDate As Date) As SortedList
            Return GetSortedList(sType, dtMinDate, dtMaxDate)
        End Function


        ''' <summary>
        ''' Alias for GetByKey with the same argument order, so both names return the same object
        ''' for the same card, type and range.
        ''' </summary>
        Public Shared Function GetByCardNoAndDate(ByVal iCardNo As Integer, ByVal sType As String, ByVal dtMinDate As Date, ByVal dtMaxDate As Date) As iclsCardFileBalance
            Return GetByKey(iCardNo, sType, dtMinDate, dtMaxDate)
        End Function


        ''' <summary>
        ''' Returns the first matching row as an iclsCardFileBalance, or Nothing when the query
        ''' yields no rows; for example GetByKey(42, "S", dtMin, dtMax) builds its text with
        ''' GetSqlSupplier(42, dtMin, dtMax) and maps only the row that Read reaches first.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iCardNo As Integer, ByVal sType As String, ByVal dtMinDate As Date, ByVal dtMaxDate As Date) As iclsCardFileBalance
            ' Starts as Nothing so an empty result set reaches the Return unchanged, with no
            ' separate flag needed.
            Dim iclsData As iclsCardFileBalance = Nothing
            Dim mdrData As OleDbDataReader
            Dim sSQL As String

            ' Set before the Select so the variable holds a defined value even when sType matches
            ' none of the three cases.
            sSQL = String.Empty

            ' The match is an exact, case-sensitive string compare, so "u" or "U " select no
            ' builder. Only "U", "S" and "R" reach a builder, and each builder receives the same
            ' card number and date bounds.
            Select Case sType
                Case "U" : sSQL = GetSqlCustomer(iCardNo, dtMinDate, dtMaxDate)
                Case "S" : sSQL = GetSqlSupplier(iCardNo, dtMinDate, dtMaxDate)
                Case "R" : sSQL = GetSqlPersonal(iCardNo, dtMinDate, dtMaxDate)
            End Select

            ' The reader is opened on the text chosen above; the card number and dates reach the
            ' query only through the builder that produced that text.
            mdrData = mobjImportDatahelper.GetDataReader(sSQL)

            ' Read is called once: a True result maps the current row and a False result leaves
            ' iclsData as Nothing. Any rows after the first are never read, so a query that
            ' matches several rows returns only whichever one the reader yields first.
            If mdrData.Read Then iclsData = (MapToObject(mdrData))
            ' The reader is closed before returning, so callers receive only the mapped object and
            ' never hold the reader open.
            mdrData.Close()

            Return iclsData

        End Function

    End Class

#End Region


#Region "NewRecalculateFIFO"



    ''' <summary>
    ''' Pairs a category number with an enterprise number; both are Integers that default to zero,
    ''' so an unset pair reads as category 0 and enterprise 0.
    ''' </summary>
    Private Class iclsEnterpriseListItemsEfficiency
        Public CategoryId As Integer
        Public EnterpriseNo As Integer
    End Class



#End Region

#Region "AllOldAclssForc2011WithNewConstOne"
    ''' <summary>
    ''' Holds one line of a statement. StatementNo has the same name and type as the field in
    ''' iclsStatementQueue, and LineNo orders the lines within a statement. DateFld is a String
    ''' here, unlike the Date-typed DateFld fields elsewhere in this file, so its text must be
    ''' parsed before any date arithmetic.
    ''' </summary>
    Private Class iclsStatementDetail
        Public StatementNo As Integer
        Public LineNo As Integer
        Public DateFld As String = ""
        Public Description As String = ""
        Public InvoiceNumber As String = ""
        ''' <summary>
        ''' Charges, Payments and Balance are Decimal, so sums of money keep exact base-10 cents
        ''' without binary rounding.
        ''' </summary>
        Public Charges As Decimal
        Public Payments As Decimal
        Public Balance As Decimal

    End Class

    ''' <summary>
    ''' Statement settings: every field except the Integer StatementNumToPrint is text, including
    ''' values that read as yes/no switches, so comparisons against them are string comparisons.
    ''' </summary>
    Private Class iclsStatementInfo
        Public ComputerStatements As String = ""
        Public StatementFormUsed As String = ""
        Public StatementNumToPrint As Integer
        Public StatementPrintCoName As String = ""
        Public StatementPrintMessage As String = ""
        Public StatementMessage As String = ""
        Public StatementPrinterName As String = ""
        Public StatementDeleteAfterPrint As String = ""
        Public StatementsQueued As String = ""
    End Class

    ''' <summary>
    ''' Queued statement header. StatementDate starts as Date.MinValue rather than Nothing, because
    ''' assigning Nothing to a Date value type gives its default. PrevBal and CurBal are Decimal
    ''' amounts that default to zero.
    ''' </summary>
    Private Class iclsStatementQueue
        Public StatementNo As Integer
        Public StatementDate As Date = Nothing
        Public CompanyInfo As String = ""
        Public CustomerInfo As String = ""
        Public PrevBal As Decimal
        Public CurBal As Decimal
        Public Message As String = ""
        Public Printed As String = ""
        Public RefTransNo As Integer
        Public Deleted As String = ""

    End Class

    ''' <summary>
    ''' One invoice line keyed by InvoiceNo plus LineNo. Quantity, UnitPrice, Amount, GST and PST
    ''' are all Decimal, so a value such as a quantity of 2.5 at 10.00 keeps exact decimal digits.
    ''' </summary>
    Private Class iclsInvoiceDetail
        Public InvoiceNo As Integer
        Public LineNo As Integer
        Public Description As String = ""
        Public Quantity As Decimal
        Public QuantityLabel As String = ""
        Public UnitPrice As Decimal
        Public Amount As Decimal
        Public GST As Decimal
        Public PST As Decimal
    End Class

    ''' <summary>
    ''' Invoice settings. InvoiceTemplateId has the same name and type as the identifier in
    ''' iclsInvoiceTemplate, and the two counters default to zero when unset.
    ''' </summary>
    Private Class iclsInvoiceInfo
        Public ComputerInvoices As String = ""
        Public InvoiceNumToPrint As Integer
        Public InvoiceNextNumber As Integer
        Public InvoicePrinterName As String = ""
        Public InvoiceDeleteAfterPrint As String = ""
        Public InvoicesQueued As String = ""
        Public InvoiceTemplateId As Integer
    End Class

    ''' <summary>
    ''' Queued invoice header that carries an Integer InvoiceNo and a String InvoiceNumber side by
    ''' side, so the numeric key and the printed text are kept as separate values.
    ''' </summary>
    Private Class iclsInvoiceQueue
        Public InvoiceNo As Integer
        Public InvoiceDate As Date = Nothing
        Public InvoiceNumber As String = ""
        Public CompanyInfo As String = ""
        Public CustomerInfo As String = ""
        Public SubTotal As Decimal
        Public TotalGST As Decimal
        Public TotalPST As Decimal
        Public InvoiceTotal As Decimal
        Public Message As String = ""
        Public Printed As String = ""
        Public RefTransNo As Integer
        Public PaymentMethod As String = ""
        Public Comments As String = ""
        Public Deleted As String = ""
    End Class

    ''' <summary>
    ''' Header for historical entries, holding a card number, a text Number and a single Decimal
    ''' Amount.
    ''' </summary>
    Private Class iclsHistoricals
        Public HistoricalNo As Integer
        Public HistoricalType As String = ""
        Public CardNo As Integer
        Public Number As String = ""
        Public ChgDate As Date = Nothing
        Public Amount As Decimal
        Public RefTransNo As Integer
    End Class

    ''' <summary>
    ''' Detail row that repeats its header's HistoricalNo next to its own HistoricalDetailNo, and
    ''' splits tax into separate GSTAmount and PSTAmount Decimals.
    ''' </summary>
    Private Class iclsHistoricalsDetails
        Public HistoricalNo As Integer
        Public HistoricalDetailNo As Integer
        Public Type As String = ""
        Public AcctNo As Integer
        Public Amount As Decimal
        Public GSTAmount As Decimal
        Public PSTAmount As Decimal
    End Class

    ''' <summary>
    ''' Memorized transaction header. DateFld is a real Date here, starting at Date.MinValue, while
    ''' PrintInvoice and QueueInvoice are text values.
    ''' </summary>
    Private Class iclsMemorizedTrans
        Public MemNo As Integer
        Public Name As String = ""
        Public Type As String = ""
        Public DateFld As Date = Nothing
        Public Number As String = ""
        Public AcctNo As Integer
        Public Description As String = ""
        Public Amount As Decimal
        Public CardNo As Integer
        Public NameAddress As String = ""
        Public Source As String = ""
        Public PaymentMethod As String = ""
        Public PrintInvoice As String = ""
        Public QueueInvoice As String = ""
        Public PSACardNo As Integer
    End Class

    ''' <summary>
    ''' Memorized transaction detail that shares MemNo with iclsMemorizedTrans. It keeps Amount,
    ''' GST, PST and Total as separate Decimals; nothing in the class derives Total from the others.
    ''' </summary>
    Private Class iclsMemorizedDetails
        Public MemNo As Integer
        Public DetailNo As Integer
        Public TransDetailType As String = ""
        Public AcctNo As Integer
        Public Description As String = ""
        Public Quantity As Decimal
        Public Amount As Decimal
        Public AddPST As String = ""
        Public Total As Decimal
        Public GSTCode As String = ""
        Public GST As Decimal
        Public GSTUsed As String = ""
        Public AssetNo As Integer
        Public TaxCode As String = ""
        Public PST As Decimal
        Public PSTUsed As String = ""
    End Class

    ''' <summary>
    ''' Transaction header. Its field names and types match iclsTransactionsUnrec one for one, so a
    ''' value can be moved field by field between the two without conversion.
    ''' </summary>
    Private Class iclsTransactions
        Public TransactionNo As Integer
        Public DateFld As Date = Nothing
        Public Type As String = ""
        Public OpenBal As String = ""
        Public Number As String = ""
        Public Description As String = ""
        Public Amount As Decimal
        Public PeriodNo As Integer
        ''' <summary>
        ''' RevTransNo, GSTRefNo, PSTRefNo, HistoricalTransNo and OriginalNo are plain Integers that
        ''' default to zero; code must decide for itself what a zero reference means.
        ''' </summary>
        Public RevTransNo As Integer
        Public GSTRefNo As Integer
        Public PSTRefNo As Integer
        Public Source As String = ""
        Public PaymentMethod As String = ""
        Public NonReversable As String = ""
        Public HistoricalTransNo As Integer
        Public RowID As String = ""
        Public OriginalNo As Integer
        Public NameAddress As String = ""
        Public CardNo As Integer
        Public PrintInvoice As String = ""
        Public QueueInvoice As String = ""
        Public PSACardNo As Integer
        ''' <summary>
        ''' GSTRate and PSTRate are Decimal, so a rate such as 0.05 is held exactly.
        ''' </summary>
        Public GSTRate As Decimal
        Public PSTRate As Decimal
        Public PSTBasis As String = ""
        Public PSTDetail As String = ""
        Public Version As Integer
        ''' <summary>
        ''' OriginalDate is kept apart from DateFld, and both start at Date.MinValue until assigned.
        ''' </summary>
        Public OriginalDate As Date = Nothing
    End Class

    ''' <summary>
    ''' Transaction detail row whose fields match iclsTransactionsUnrecDetails one for one. It holds
    ''' entered Screen* values next to the posted Amount, GSTAmount and PSTAmount, so both sets can
    ''' be carried at once.
    ''' </summary>
    Private Class iclsTransactionsDetails
        Public TransactionNo As Integer
        Public TransactionDetailNo As Integer
        Public Type As String = ""
        Public OpenBal As String = ""
        Public Description As String = ""
        Public AcctNo As Integer
        Public Column As String = ""
        Public Amount As Decimal
        Public Quantity As Decimal
        Public QuantityLabel As String = ""
        Public GSTUsed As String = ""
        Public GSTReturnNo As Integer
        Public GSTAmount As Decimal
        Public AssetNo As Integer
        Public RefTransNo As Integer
        Public ItemCleared As String = ""
        Public RevTransDetailNo As Integer
        Public PSTAmount As Decimal
        Public PSTReturnNo As Integer
        Public InventoryGradeId As Integer
        Public InventoryTransactionType As String = ""
        Public PSTUsed As String = ""
        Public RowID As String = ""
        Public DetailNo As Integer
        Public DetailGroup As Integer
        Public DetailType As String = ""
        Public ScreenAmount As Decimal
        Public ScreenTaxCode As String = ""
        Public ScreenGSTAmount As Decimal
        Public ScreenPSTAmount As Decimal
        Public ScreenPSTUsed As String = ""
        Public ScreenPSTChecked As String = ""
    End Class

    ''' <summary>
    ''' Same field list and types as iclsTransactions, kept as a separate class so the two sets of
    ''' rows cannot be mixed in one typed collection.
    ''' </summary>
    Private Class iclsTransactionsUnrec
        Public TransactionNo As Integer
        Public DateFld As Date = Nothing
        Public Type As String = ""
        Public OpenBal As String = ""
        Public Number As String = ""
        Public Description As String = ""
        Public Amount As Decimal
        Public PeriodNo As Integer
        Public RevTransNo As Integer
        Public GSTRefNo As Integer
        Public PSTRefNo As Integer
        Public Source As String = ""
        Public PaymentMethod As String = ""
        Public NonReversable As String = ""
        Public HistoricalTransNo As Integer
        Public RowID As String = ""
        Public OriginalNo As Integer
        Public NameAddress As String = ""
        Public CardNo As Integer
        Public PrintInvoice As String = ""
        Public QueueInvoice As String = ""
        Public PSACardNo As Integer
        Public GSTRate As Decimal
        Public PSTRate As Decimal
        Public PSTBasis As String = ""
        Public PSTDetail As String = ""
        Public Version As Integer
        Public OriginalDate As Date = Nothing
    End Class

    ''' <summary>
    ''' Same field list and types as iclsTransactionsDetails; the same field-by-field copy rule
    ''' applies between the two.
    ''' </summary>
    Private Class iclsTransactionsUnrecDetails
        Public TransactionNo As Integer
        Public TransactionDetailNo As Integer
        Public Type As String = ""
        Public OpenBal As String = ""
        Public Description As String = ""
        Public AcctNo As Integer
        Public Column As String = ""
        Public Amount As Decimal
        Public Quantity As Decimal
        Public QuantityLabel As String = ""
        Public GSTUsed As String = ""
        Public GSTReturnNo As Integer
        Public GSTAmount As Decimal
        Public AssetNo As Integer
        Public RefTransNo As Integer
        Public ItemCleared As String = ""
        Public RevTransDetailNo As Integer
        Public PSTAmount As Decimal
        Public PSTReturnNo As Integer
        Public InventoryGradeId As Integer
        Public InventoryTransactionType As String = ""
        Public PSTUsed As String = ""
        Public RowID As String = ""
        Public DetailNo As Integer
        Public DetailGroup As Integer
        Public DetailType As String = ""
        Public ScreenAmount As Decimal
        Public ScreenTaxCode As String = ""
        Public ScreenGSTAmount As Decimal
        Public ScreenPSTAmount As Decimal
        Public ScreenPSTUsed As String = ""
        Public ScreenPSTChecked As String = ""
    End Class

    ''' <summary>
    ''' Commodity row tied to a TransactionDetailNo. It carries its own Integer RowId, unlike the
    ''' String RowID fields of the transaction classes.
    ''' </summary>
    Private Class iclsTransactionsCommodities
        Public RowId As Integer
        Public TransactionDetailNo As Integer
        Public CommodityId As Integer
        Public Amount As Decimal
        Public Quantity As Decimal
        Public CropYear As Integer
        Public AcctNo As Integer
    End Class

    ''' <summary>
    ''' Personal tax figures for one Year: mostly Decimal amounts, with Integer year, month and
    ''' dependant counts and a few text fields.
    ''' </summary>
    Private Class iclsPersonalTaxData
        Public Year As Integer
        Public Name As String = ""
        Public ProvinceOfResidence As String = ""
        Public YearOfBirth As Integer
        Public MaritalStatus As String = ""
        Public ForecastIncome As Decimal
        Public ForecastExpense As Decimal
        Public ForecastCAClass As String = ""
        Public ForecastCAPurchaseCost As Decimal
        Public ForecastCASaleProceeds As Decimal
        Public ForecastCAPurchaseDepExp As Decimal
        Public ForecastCASaleDepExp As Decimal
        ''' <summary>
        ''' DepreciationRate and ForecastDepreciationRate are Strings rather than Decimals, so they
        ''' must be parsed before use in any calculation.
        ''' </summary>
        Public DepreciationRate As String = ""
        Public ForecastDepreciationRate As String = ""
        Public AccountingMethod As String = ""
        Public NetSelfEmpIncome As Decimal
        Public T4GrossIncome As Decimal
        Public CPPIncome As Decimal
        Public OASIncome As Decimal
        Public OASIncomeTaxDeducted As Decimal
        Public Dividends As Decimal
        Public Interest As Decimal
        Public TaxableEligibleCapitalGains As Decimal
        Public NetRentalIncome As Decimal
        Public NetMiscTaxableIncome As Decimal
        Public T4CPPContributions As Decimal
        Public T4UnionDues As Decimal
        Public T4CharitableDonations As Decimal
        Public T4IncomeTaxDeductions As Decimal
        Public CapitalGainExemptionUsed As Decimal
        Public RRSPIncome As Decimal
        Public ForecastRRSPIncome As Decimal
        Public PrepaidTaxes As Decimal
        Public TotalCapitalGainLoss As Decimal
        Public CapitalLossThisYear As Decimal
        Public CapitalLossNextYear As Decimal
        Public PensionIncomeQual As Decimal
        Public PensionIncomeNonQual As Decimal
        Public OtherIncome As Decimal
        Public TotalIncome As Decimal
        Public RRSPContributions As Decimal
        Public ForecastRRSPContributions As Decimal
        Public EarnedIncomeLastYear As Decimal
        Public T4PensionAdjustment As Decimal
        Public UnusedRRSPContributions As Decimal
        Public RRSPContributionsUnclaimed As Decimal
        Public RRSPContributionsClaimed As Decimal
        Public UnionDues As Decimal
        Public ChildCareExp As Decimal
        Public CarryingCharges As Decimal
        Public SocialBenefitsRepaidOAS As Decimal
        Public SocialBenefitsRepaidCPP As Decimal
        Public TotalSocialBenefitsRepaid As Decimal
        Public OtherTaxDeductions As Decimal
        Public TotalOtherDeductions As Decimal
        Public NetIncome As Decimal
        Public AvailableCGDeduction As Decimal
        Public CGDeduction As Decimal
        Public OtherRefundableDeductions As Decimal
        Public TaxableIncome As Decimal
        Public SpouseNetIncome As Decimal
        Public TuitionFees As Decimal
        ''' <summary>
        ''' The three month counts are separate Integers; nothing in this class ties MonthsAtSchool
        ''' to the sum of the full-time and part-time counts.
        ''' </summary>
        Public MonthsAtSchool As Integer
        Public MonthsFullTimeAtSchool As Integer
        Public MonthsPartTimeAtSchool As Integer
        Public OtherCharitableDonations As Decimal
        Public TotalMedicalExpenses As Decimal
        Public DisabilityAmount As Decimal
        Public CalculatedSpousalAmt As Decimal
        Public EarningsSubjectToCPP As Decimal
        Public CPPMaxPossible As Decimal
        Public TotalContributedCPP As Decimal
        Public CPPOverpayment As Decimal
        Public CPPPayable As Decimal
        Public ClaimableTuitionFees As Decimal
        Public ClaimableEducAmt As Decimal
        Public AllowableMedicalExp As Decimal
        Public OtherNonRefundableCredits As Decimal
        Public AllowableCharitableDonations As Decimal
        Public TotalNonRefundableCredits As Decimal
        Public FederalTaxBracket As Decimal
        Public FederalDividendTaxCredit As Decimal
        Public BasicFederalTax As Decimal
        Public FederalPoliticalContribution As Decimal
        Public InvestmentTaxCredit As Decimal
        Public OtherFederalCredits As Decimal
        Public TotalLessOtherFederalCredits As Decimal
        Public FederalIndividualSurtax As Decimal
        Public ProvincialTaxCreditsRebates As Decimal
        Public NetProvincialTaxPayable As Decimal
        Public CPPPayableSocialBenefitsRepayment As Decimal
        Public TotalTaxesPayable As Decimal
        Public TotalPrepaidTaxes As Decimal
        Public TotalOverpayments As Decimal
        Public TotalOtherCredits As Decimal
        Public BalanceDue As Decimal
        Public EIBenefits As Decimal
        Public T4EIContributions As Decimal
        Public SocialBenefitsRepaidEI As Decimal
        Public EICalculatedOverpayment As Decimal
        Public TotalFedNonRefundableCredits As Decimal
        Public TotalProvNonRefundableCredits As Decimal
        Public QuebecAbatement As Decimal
        Public NumberOfDependants As Integer
        Public DependantCredit As Decimal
        Public HealthServicesFundDue As Decimal
        Public PrescriptionDrugPlanPremium As Decimal
    End Class
#End Region

#Region "20110113"
    ''' <summary>
    ''' Layout of an invoice template. The *Show fields are text switches, and each printed element
    ''' has a Decimal X and Y pair, so positions can hold fractional values.
    ''' </summary>
    Private Class iclsInvoiceTemplate
        Public InvoiceTemplateId As Integer
        Public InvoiceTemplateName As String = ""
        Public InvoicePaperType As String = ""
        Public InvoiceDateFormat As String = ""
        Public CompanyLogoShow As String = ""
        Public BusinessInformationShow As String = ""
        Public GSTNumberShow As String = ""
        Public InvoiceNumberShow As String = ""
        Public BorderShow As String = ""
        Public UnitPriceShow As String = ""
        Public MessageShow As String = ""
        Public CompanyLogoX As Decimal
        Public CompanyLogoY As Decimal
        Public BusinessInformationX As Decimal
        Public BusinessInformationY As Decimal
        Public GSTNumberX As Decimal
        Public GSTNumberY As Decimal
        Public InvoiceNumberX As Decimal
        Public InvoiceNumberY As Decimal
        Public InvoiceLabelX As Decimal
        Public InvoiceLabelY As Decimal
        Public DateX As Decimal
        Public DateY As Decimal
        Public CustomerInformationX As Decimal
        Public CustomerInformationY As Decimal
        Public InvoiceMessage1 As String = ""
        Public InvoiceMessage2 As String = ""
        Public InvoiceMessage3 As String = ""
        ''' <summary>
        ''' CompanyLogoScale is a Decimal that defaults to zero when unset.
        ''' </summary>
        Public CompanyLogoScale As Decimal
        ''' <summary>
        ''' Unlike the other fields, the logo bytes have no initializer and start as Nothing, so any
        ''' reader must test for Nothing before taking its Length.
        ''' </summary>
        Public CompanyLogo() As Byte
    End Class
#End Region


#Region "AllEmployeeBasecHrsForc2011WithNewConstOne"

#Region "EmployeeBaseSupport"
    Partial Private Class iclsEmployees
        ''' <summary>
        ''' Every employee field is a String, including SIN, PostalCode and Phone, so leading zeros
        ''' and formatting characters survive as entered.
        ''' </summary>
        Public EmployeeNumber As String = ""
        Public LastName As String = ""
        Public FirstName As String = ""
        Public Address1 As String = ""
        Public Address2 As String = ""
        Public Town As String = ""
        Public Province As String = ""
        Public PostalCode As String = ""
        Public Phone As String = ""
        Public Fax As String = ""
        Public SIN As String = ""
        Public TaxTable As String = ""
        Public Status As String = ""
        Public RetainVacationPay As String = ""
        Public Tag As String = ""
        Public UseDefDedAmts As String = ""
        Public RL1Number As String = ""
        Public VacationOnVacationPay As String = ""
        Public RPPRegistrationNumber As String = ""
        Public MiddleInitial As String = ""
        Public RL1BoxOSource As String = ""
    End Class

    ''' <summary>
    ''' Payroll settings. The three VacationRate/VacationStart pairs are numbered 1 to 3, with
    ''' Decimal rates and Integer starts that all default to zero.
    ''' </summary>
    Private Class iclsPayrollInfo
        Public PayrollBankAcctNo As Integer
        Public AdvancesAcctNo As Integer
        Public VacationLiabAcctNo As Integer
        Public VacationRate1 As Decimal
        Public VacationStart1 As Integer
        Public VacationRate2 As Decimal
        Public VacationStart2 As Integer
        Public VacationRate3 As Decimal
        Public VacationStart3 As Integer
        Public PrefPayCycle As Integer
        ''' <summary>
        ''' RemitCardNo, QuebecRemitCardNo and WCBRemitCardNo are separate Integer card references,
        ''' each paired with its own period-length or account field where one exists.
        ''' </summary>
        Public RemitCardNo As Integer
        Public RemitPeriodLength As Integer
        Public ShowPayPeriodOnCheque As String = ""
        Public VacationDisplayType As String = ""
        Public HSFAcctNo As Integer
        Public IndexComplete As String = ""
        Public ShowEmployeeNumberOnCheque As String = ""
        Public PayrollInfoID As Integer
        Public QuebecRemitCardNo As Integer
        Public WCBRemitCardNo As Integer
        Public WCBAcctNo As Integer
        Public WCBRemitPeriodLength As Integer
    End Class

    ''' <summary>
    ''' Pay type definition. HSF and Vacationable are text while WCB is a Boolean that starts False,
    ''' so the three are tested in different ways.
    ''' </summary>
    Private Class iclsPayTypes
        Public PayTypeNo As Integer
        Public Name As String = ""
        Public ExpenseAcctNo As Integer
        Public T4BoxNo As String = ""
        Public RL1BoxNo As String = ""
        Public HSF As String = ""
        Public Vacationable As String = ""
        Public WCB As Boolean
    End Class
#End Region
#End Region

#End Region

#Region "Code written Manually"

#Region "YearEndClones"


#Region "YearEndControl"
    ''' <summary>
    ''' Year-end control values. In Visual Basic each variable in a multi-variable declaration needs
    ''' its own As clause to take an initializer, which is why every String here repeats As String =
    ''' "".
    ''' </summary>
    Private Class iclsYearEndControl
        Public Mode As String = "", BackupName As String = "", DBLink As String = ""
        Public DepTransNo As Integer, TermLossTransNo As Integer
    End Class
#End Region

#Region "YearEndLog"
    ''' <summary>
    ''' One year-end log line with two titled Decimal columns. SortDateTime is text, so any ordering
    ''' on it compares characters, not date values.
    ''' </summary>
    Private Class iclsYearEndLog
        Public SectionNo As Integer
        Public HdrStr As String = ""
        Public Col1Title As String = "", Col2Title As String = "", Description As String = ""
        Public Col1Val As Decimal, Col2Val As Decimal
        Public SortDateTime As String = ""
    End Class
#End Region

#Region "YearEndMergeLog"
    ''' <summary>
    ''' Merge log entry: an Integer LogNo followed by text fields, including a String RowID.
    ''' </summary>
    Private Class iclsYearEndMergeLog
        Public LogNo As Integer, Pass As String = "", Category As String = "", Change As String = "", RowID As String = "", Action As String = ""
        Public Description As String = ""
    End Class
#End Region

#Region "YearEndUserChanges"
    ''' <summary>
    ''' User change entry with the same Category, Change, RowID and Action text fields as
    ''' iclsYearEndMergeLog, but numbered by ChangeNo.
    ''' </summary>
    Private Class iclsYearEndUserChanges
        Public ChangeNo As Integer, Category As String = "", Change As String = "", RowID As String = "", Action As String = ""
    End Class
#End Region

#End Region

#Region "Others"

#Region "MandatoryInformation"
    ''' <summary>
    ''' Account numbers for fixed ledger roles. The line continuation keeps all eleven Integers in
    ''' one declaration, and each starts at zero until assigned.
    ''' </summary>
    Private Class iclsMandatoryInfo
        Public RetainedEarningsAcct As Integer, CurrentEarningsAcct As Integer, CapitalGainsAcct As Integer, CapitalLossAcct As Integer, GstReceivedAcct As Integer, _
                       GstPaidAcct As Integer, PSTReceivedAcct As Integer, AccountsReceivableAcct As Integer, AccountsPayableAcct As Integer, DepreciationExpenseAcct As Integer, PSTPaidAcct As Integer

    End Class
#End Region

#Region "PreferenceInfo"
    ''' <summary>
    ''' User preferences: Integer card and account numbers, text switches, a DefaultDate that starts
    ''' at Date.MinValue, and an Integer BackupReminderDays that starts at zero.
    ''' </summary>
    Private Class iclsPreferenceInfo
        Public PrefBankAcctNo As Integer
        Public PrefGSTRecvCardNo As Integer
        Public PrefGSTPaybCardNo As Integer
        Public PrefPSTPaybCardNo As Integer
        Public PrefPOSCashCardNo As Integer
        Public PrefPOSBankAcctNo As Integer
        Public PrefIncSearch As String = ""
        Public PrefCFShowInv As String = ""
        Public PrefCFShowLast As String = ""
        Public PrefMailTo As Integer
        Public PrefUsePsa As String = ""
        Public PrefShowPrintDate As String = ""
        Public SubtractGSTFromTotal As String = ""
        Public EnableDocUsedWarning As String = ""
        Public ShowReversed As String = ""
        Public DefaultDate As Date = Nothing
        Public CAISProvince As String = ""
        Public PrefPSTRecvCardNo As Integer
        Public ShowNextTransactionNumber As String = ""
        Public ShowStartupScreen As String = ""
        Public ShowCCA As String = ""
        Public ShowDetailedInventory As String = ""
        Public ShowPayroll As String = ""
        Public BackupReminderDays As Integer
        Public ShowTransactionsCommodities As String = ""
    End Class
#End Region


#Region "PastYearsOpening"

    ''' <summary>
    ''' Past-year opening figures per account and Year. Cash and accrual balances are held
    ''' separately, along with a Decimal Quantity and an Integer Month.
    ''' </summary>
    Private Class iclsPastYears
        Public AcctNo As Integer
        Public Year As Integer
        Public CashBalance As Decimal
        Public AccrualBalance As Decimal
        Public Quantity As Decimal
        Public Month As Integer
    End Class

#End Region

#Region "PastYearsBalance"
    ''' <summary>
    ''' Past-year balance per account and Year, holding one Balance and a separate FairMarketValue,
    ''' both Decimal.
    ''' </summary>
    Private Class iclsPastYearsBalance
        Public AcctNo As Integer
        Public Year As Integer
        Public Balance As Decimal
        Public FairMarketValue As Decimal
    End Class
#End Region


#Region "OptMandInventory"

    ''' <summary>
    ''' Two CCA class limits plus optional and mandatory inventory amounts for the current year and
    ''' five past years, all Decimal and all zero when unset.
    ''' </summary>
    Private Class iclsOptMandInventory
        Public CCAClass101MaxCost As Decimal
        Public CCAClass101MaxRate As Decimal
        Public OptionalInventoryCurYear As Decimal
        Public OptionalInventoryPastYear1 As Decimal
        Public OptionalInventoryPastYear2 As Decimal
        Public OptionalInventoryPastYear3 As Decimal
        Public OptionalInventoryPastYear4 As Decimal
        Public OptionalInventoryPastYear5 As Decimal
        Public MandatoryInventoryCurYear As Decimal
        Public MandatoryInventoryPastYear1 As Decimal
        Public MandatoryInventoryPastYear2 As Decimal
        Public MandatoryInventoryPastYear3 As Decimal
        Public MandatoryInventoryPastYear4 As Decimal
        Public MandatoryInventoryPastYear5 As Decimal

    End Class

#End Region

#Region "RecordDetails"
    ''' <summary>
    ''' Payroll record line keyed by RecordNo plus DetailNo. PayTypeNo, BenefitNo and DeductionNo
    ''' are separate Integers, and Remitted is a Boolean that starts False.
    ''' </summary>
    Private Class iclsRecordDetails
        Public RecordNo As Integer
        Public DetailNo As Integer
        Public Type As String = ""
        Public PayTypeNo As Integer
        Public BenefitNo As Integer
        Public DeductionNo As Integer
        Public NonCash As String = ""
        Public Quantity As Decimal
        Public Amount As Decimal
        Public EmployerAmount As Decimal
        Public Rate As Decimal
        Public HSF As String = ""
        Public Remitted As Boolean
    End Class
#End Region

#Region "Records"
    ''' <summary>
    ''' Payroll record header. Posted is text while WCBRemitted is Boolean, and the WCB wage, rate
    ''' and amount fields are Decimal and default to zero.
    ''' </summary>
    Private Class iclsRecords
        Public RecordNo As Integer
        Public PayPeriodEndDate As Date = Nothing
        Public ChequeType As String = ""
        Public EmployeeNo As Integer
        Public ChequeDate As Date = Nothing
        Public ChequeNumber As String = ""
        Public NetAmt As Decimal
        Public GrossAmt As Decimal
        Public Posted As String = ""
        Public RefTransNo As Integer
        Public RevRecNo As Integer
        Public WCBRemitted As Boolean
        Public WCBTaxTable As String = ""
        Public WCBEligibleWages As Decimal
        Public WCBRate As Decimal
        Public WCBAmount As Decimal
    End Class
#End Region

#Region "RepairLog"
    ''' <summary>
    ''' Repair log entry. RepairedDate starts at Date.MinValue, and the tracking number is stored as
    ''' text.
    ''' </summary>
    Private Class iclsRepairLog
        Public TrackingNumber As String = ""
        Public RepairedBy As String = ""
        Public RepairedDate As Date = Nothing
        Public Notes As String = ""
    End Class
#End Region

#Region "ReportColumnSettings"
    ''' <summary>
    ''' Per-report column setting. IsVisible is a Boolean that starts False, so a new instance
    ''' counts as hidden until it is set.
    ''' </summary>
    Private Class iclsReportColumnSettings
        Public ReportColumnSettingID As Integer
        Public ReportType As Integer
        Public ColumnName As String = ""
        Public IsVisible As Boolean
    End Class
#End Region

#Region "T4Info"
    ''' <summary>
    ''' T4 filing details. The contact telephone is split into area code, number and extension, and
    ''' each part is a String so leading zeros are kept.
    ''' </summary>
    Private Class iclsT4Info
        Public T4InfoID As Integer
        Public SubmissionReferenceID As String = ""
        Public TransmitterNumber As String = ""
        Public LanguageOfCommunication As String = ""
        Public ContactName As String = ""
        Public ContactAreaCode As String = ""
        Public ContactTelephoneNumber As String = ""
        Public ContactExtensionNumber As String = ""
        Public ContactEmailAddress As String = ""
        Public Proprietor1SIN As String = ""
        Public Proprietor2SIN As String = ""
        Public AccountNumber As String = ""
    End Class

#End Region

#Region "RL1Info"
    ''' <summary>
    ''' RL-1 filing details. CurrentRL1Number is text while CurrentRL1NumberXML and
    ''' CurrentFileNumber are Integers that default to zero.
    ''' </summary>
    Private Class iclsRL1Info
        Public RL1InfoID As Integer
        Public TransmitterNumber As String = ""
        Public LanguageOfCommunication As String = ""
        Public ContactName As String = ""
        Public ContactAreaCode As String = ""
        Public ContactTelephoneNumber As String = ""
        Public ContactExtensionNumber As String = ""
        Public ContactEmailAddress As String = ""
        Public CurrentRL1Number As String = ""
        Public CurrentRL1NumberXML As Integer
        Public CurrentFileNumber As Integer
        Public TypeOfTransmitter As String = ""
        Public AccountNumber As String = ""
    End Class
#End Region

#End Region

#Region "EmployeeEnterpriseConstant"

#Region "Old"

    ''' <summary>
    ''' Enterprise with an Integer number and two text fields.
    ''' </summary>
    Private Class iclsEnterprises
        Public EnterpriseNo As Integer
        Public Name As String = ""
        Public Comments As String = ""
    End Class
#End Region

    ''' <summary>
    ''' Links a list id to an enterprise number, both Integers.
    ''' </summary>
    Private Class iclsEnterpriseListItems
        Public ListId As Integer
        Public EnterpriseNo As Integer
    End Class

    ''' <summary>
    ''' Account share for an enterprise. Percent is Decimal, so a fractional share such as 33.33 is
    ''' held exactly.
    ''' </summary>
    Private Class iclsEnterpriseSplit
        Public AcctNo As Integer
        Public EnterpriseNo As Integer
        Public Percent As Decimal
    End Class

#End Region

#Region "FieldManagerConstant"

    ''' <summary>
    ''' Maps a DatabaseID, CropID and RecordType, all text, to an Integer account number.
    ''' </summary>
    Private Class iclsFieldManagerAccounts
        Public DatabaseID As String = ""
        Public CropID As String = ""
        Public RecordType As String = ""
        Public AcctNo As Integer
    End Class

    ''' <summary>
    ''' Sale mapping for one crop. It holds six numbered deduction accounts, two rebate accounts and
    ''' an adjustment account, all Integers that default to zero.
    ''' </summary>
    Private Class iclsFieldManagerSale
        Public DatabaseID As String = ""
        Public CropID As String = ""
        Public Type As String = ""
        Public AcctNo As Integer
        Public CardNo As Integer
        Public UsePSA As String = ""
        Public SaleDeduction1AcctNo As Integer
        Public SaleDeduction2AcctNo As Integer
        Public SaleDeduction3AcctNo As Integer
        Public SaleDeduction4AcctNo As Integer
        Public SaleDeduction5AcctNo As Integer
        Public SaleDeduction6AcctNo As Integer
        Public SaleRebate1AcctNo As Integer
        Public SaleRebate2AcctNo As Integer
        Public AdjustmentAcctNo As Integer
    End Class

    ''' <summary>
    ''' Links a DatabaseID, RecordType and text RowID to an Integer TransactionNo.
    ''' </summary>
    Private Class iclsFieldManagerRecords
        Public DatabaseID As String = ""
        Public RecordType As String = ""
        Public RowID As String = ""
        Public TransactionNo As Integer
    End Class

    ''' <summary>
    ''' One HSF rate per Year and Month, with the rate as a Decimal.
    ''' </summary>
    Private Class iclsHSFHistory
        Public Year As Integer
        Public Month As Integer
        Public Rate As Decimal
    End Class

#End Region

#End Region

End Class
End Namespace
